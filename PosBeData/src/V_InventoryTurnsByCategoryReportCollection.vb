' Holds V_InventoryTurnsByCategoryReport items in a bindable list, loads them from the service for
' the query helper's DataQuery, and writes edits back. Update collects changed, inserted and
' deleted items, sends them in one call, and merges the returned DTOs by GUID so pending deletions
' are cleared and the other entries are refreshed or appended. Calls prefer the DataManager's
' EmitterDataService and otherwise use a DataService client that is closed afterwards.
Imports GalriVik

Imports PosCommon
Imports PosBeData.PosBeServiceReference


Public Class V_InventoryTurnsByCategoryReportCollection
  Inherits GalriVik.BindingListView(Of V_InventoryTurnsByCategoryReport)
 
  Private m_QueryHelper As New PosCommon.V_InventoryTurnsByCategoryReportQueryHelper
  Private m_OrderByField As String = ""
  ''' <summary>
  ''' Nothing when the parameterless constructor is used, in which case LoadDataUsingQuery and
  ''' Update fail on their first member access.
  ''' </summary>
  Private m_DataManager As DataManager
  
  Public Sub New(ByVal dm As DataManager)
    m_DataManager = dm
  End Sub

  Public Sub New()
  End Sub


  Public ReadOnly Property DataManager As DataManager
    Get
      Return m_DataManager
    End Get
  End Property

  ''' <summary>
  ''' The item returned here has already been added by NewV_InventoryTurnsByCategoryReport, with a
  ''' new GUID and loaded defaults.
  ''' </summary>
  Protected Overrides Function AddNewCore() As Object
    Return Me.NewV_InventoryTurnsByCategoryReport
  End Function

  Public Function NewV_InventoryTurnsByCategoryReport() As V_InventoryTurnsByCategoryReport
    Return NewV_InventoryTurnsByCategoryReport(True)
  End Function
  ''' <summary>
  ''' Skipping defaults leaves DtoGUID unset, so the caller must load a DTO into the item before it
  ''' can be matched by GUID.
  ''' </summary>
  Public Function NewV_InventoryTurnsByCategoryReport(LoadDefaults As Boolean) As V_InventoryTurnsByCategoryReport

    Dim newItem As New V_InventoryTurnsByCategoryReport()
    newItem.ParentList = Me
    If LoadDefaults Then
      newItem.DtoGUID = System.Guid.NewGuid()
      newItem.LoadDefaults()
    End If
    Me.Add(newItem)
    Return newItem
  End Function
  

  Public ReadOnly Property Query() As V_InventoryTurnsByCategoryReportQueryHelper
    Get
      Return m_QueryHelper
    End Get
  End Property

  Public Property OrderbyField() As String
    Get
      Return m_OrderByField
    End Get
    Set(ByVal value As String)
      m_OrderByField = Value
    End Set
  End Property

  Public Sub LoadDataUsingQuery()
    ' Clearing first means repeated loads replace the contents instead of appending to them.
    MyBase.ClearItems()
    Dim emitterService = m_DataManager.EmitterDataService
    Dim dtoItems As dtoV_InventoryTurnsByCategoryReport()
    If emitterService IsNot Nothing Then
      dtoItems = emitterService.GetV_InventoryTurnsByCategoryReports(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray()
    Else
      Dim client = m_DataManager.DataService
      Try
          dtoItems = client.GetV_InventoryTurnsByCategoryReports(Me.Query.DataQuery, m_DataManager.UserAuth)
      Finally
          client.Close()
      End Try
    End If
    For Each dtoItem In dtoItems
      NewV_InventoryTurnsByCategoryReport(False).LoadDataFromDto(dtoItem)
    Next
  End Sub


  Public Overrides Sub Update()
    Dim dtoitemsToUpdate As New List(Of dtoV_InventoryTurnsByCategoryReport)
    ' Or evaluates both flags, so an item is sent when either is True.
    dtoitemsToUpdate.AddRange(From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto)
    dtoitemsToUpdate.AddRange(From dBo In MyBase.DeletedItems Select dBo.GetDto)
    Dim emitterService = m_DataManager.EmitterDataService
    Dim updatedItems As dtoV_InventoryTurnsByCategoryReport()
    If emitterService IsNot Nothing Then
      updatedItems = emitterService.UpdateV_InventoryTurnsByCategoryReports(dtoitemsToUpdate.ToArray(), m_DataManager.UserAuth).ToArray()
    Else
      Dim client = m_DataManager.DataService
      Try
          updatedItems = client.UpdateV_InventoryTurnsByCategoryReports(dtoitemsToUpdate.ToArray(), m_DataManager.UserAuth)
      Finally
          client.Close()
      End Try
    End If
    ' Items the service returns replace local values, so server-side changes overwrite what was
    ' sent.
    MergeDtos(updatedItems)
  End Sub

  Public Sub MergeDtos(dtoList As dtoV_InventoryTurnsByCategoryReport())
    For Each dto In dtoList
      With dto
        If .IsDeleted = True Then
          RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
          Continue For
        End If
        GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
      End With
    Next
  End Sub

  Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_InventoryTurnsByCategoryReport
    ' The query is enumerated by Count and again by items(0); when several items share g, the
    ' first is used.
    Dim items = From s In Me Where s.DtoGUID = g
    Dim item As V_InventoryTurnsByCategoryReport = Nothing
    If items IsNot Nothing AndAlso items.Count > 0 Then
      item = items(0)
    Else
      item = NewV_InventoryTurnsByCategoryReport(False)
    End If
    Return item
  End Function

  Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
    ' Iteration runs from the end so RemoveAt does not shift an index still to be visited.
    For i = MyBase.DeletedItems.Count - 1 To 0 Step -1
      Dim d As V_InventoryTurnsByCategoryReport = MyBase.DeletedItems.Item(i)
      If d.DtoGUID = g Then
        MyBase.DeletedItems.RemoveAt(i)
        Exit Sub
      End If
    Next
  End Sub

  Public Function GetClone() As V_InventoryTurnsByCategoryReportCollection
    ' Items are copied with their own GetClone, so edits to the clone do not reach this list
    ' through the item references.
    Dim clone As New V_InventoryTurnsByCategoryReportCollection(m_DataManager)
    For Each item As V_InventoryTurnsByCategoryReport In Me
      clone.Add(item.GetClone)
    Next
    Return clone
  End Function

End Class
