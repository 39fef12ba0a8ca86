' Keeps a bindable in-memory list of V_InventoryTransferActivity items and moves them to and from
' a data service as DTOs. Each load clears the list and rebuilds it from the DTOs returned for the
' query helper or for an Id. Update sends changed, inserted and deleted items, and MergeDtos folds
' the reply back in by GUID. Every service call goes through the DataManager, which uses
' EmitterDataService when set and otherwise a DataService client.
Imports GalriVik

Imports PosCommon
Imports PosBeData.PosBeServiceReference


Public Class V_InventoryTransferActivityCollection
  Inherits GalriVik.BindingListView(Of V_InventoryTransferActivity)
 
  ''' <summary>
  ''' Conditions set on this helper before LoadDataUsingQuery become the DataQuery sent to the
  ''' service.
  ''' </summary>
  Private m_QueryHelper As New PosCommon.V_InventoryTransferActivityQueryHelper
  Private m_OrderByField As String = ""
  ''' <summary>
  ''' Stays Nothing after the parameterless constructor, so the load and Update methods throw unless
  ''' the DataManager constructor was used.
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
  ''' Routes the binding framework's add-new through NewV_InventoryTransferActivity, which already
  ''' adds the item, so a new row gets a fresh GUID and defaults.
  ''' </summary>
  Protected Overrides Function AddNewCore() As Object
    Return Me.NewV_InventoryTransferActivity
  End Function

  Public Function NewV_InventoryTransferActivity() As V_InventoryTransferActivity
    Return NewV_InventoryTransferActivity(True)
  End Function
  ''' <summary>
  ''' With LoadDefaults False no GUID or defaults are set because callers fill the item from a DTO
  ''' right after; both paths append the item before returning it.
  ''' </summary>
  Public Function NewV_InventoryTransferActivity(LoadDefaults As Boolean) As V_InventoryTransferActivity

    Dim newItem As New V_InventoryTransferActivity()
    newItem.ParentList = Me
    If LoadDefaults Then
      newItem.DtoGUID = System.Guid.NewGuid()
      newItem.LoadDefaults()
    End If
    Me.Add(newItem)
    Return newItem
  End Function
  

  Public ReadOnly Property Query() As V_InventoryTransferActivityQueryHelper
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
    MyBase.ClearItems()
    ' The emitter's result is turned into an array with ToArray, while the client returns one
    ' directly; Finally closes the client even when the call throws.
    Dim emitterService = m_DataManager.EmitterDataService
    Dim dtoItems As dtoV_InventoryTransferActivity()
    If emitterService IsNot Nothing Then
      dtoItems = emitterService.GetV_InventoryTransferActivitys(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray()
    Else
      Dim client = m_DataManager.DataService
      Try
          dtoItems = client.GetV_InventoryTransferActivitys(Me.Query.DataQuery, m_DataManager.UserAuth)
      Finally
          client.Close()
      End Try
    End If
    For Each dtoItem In dtoItems
      NewV_InventoryTransferActivity(False).LoadDataFromDto(dtoItem)
    Next
  End Sub

  Public Overrides Sub LoadDataWithDetails(Id As Decimal)
    MyBase.ClearItems()
    Dim emitterService = m_DataManager.EmitterDataService
    Dim dtoItems As dtoV_InventoryTransferActivity()
    If emitterService IsNot Nothing Then
      dtoItems = emitterService.GetV_InventoryTransferActivityWithDetails(Id, m_DataManager.UserAuth).ToArray()
    Else
      Dim client = m_DataManager.DataService
      Try
          ' CInt rounds the Decimal Id on this path only, so 7.5 becomes 8 and 8.5 also becomes 8,
          ' and an Id above Int32.MaxValue throws OverflowException.
          dtoItems = client.GetV_InventoryTransferActivityWithDetails(CInt(Id), m_DataManager.UserAuth)
      Finally
          client.Close()
      End Try
    End If
    For Each dtoItem In dtoItems
      NewV_InventoryTransferActivity(False).LoadDataFromDto(dtoItem)
    Next
  End Sub

  Public Overrides Sub Update()
    Dim dtoitemsToUpdate As New List(Of dtoV_InventoryTransferActivity)
    ' Unchanged, non-inserted items are left out, and deleted items join the same batch so
    ' removals reach the service together with edits.
    dtoitemsToUpdate.AddRange(From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto)
    dtoitemsToUpdate.AddRange(From dBo In MyBase.DeletedItems Select dBo.GetDto)
    Dim emitterService = m_DataManager.EmitterDataService
    Dim updatedItems As dtoV_InventoryTransferActivity()
    If emitterService IsNot Nothing Then
      updatedItems = emitterService.UpdateV_InventoryTransferActivitys(dtoitemsToUpdate.ToArray(), m_DataManager.UserAuth).ToArray()
    Else
      Dim client = m_DataManager.DataService
      Try
          updatedItems = client.UpdateV_InventoryTransferActivitys(dtoitemsToUpdate.ToArray(), m_DataManager.UserAuth)
      Finally
          client.Close()
      End Try
    End If
    MergeDtos(updatedItems)
  End Sub

  Public Sub MergeDtos(dtoList As dtoV_InventoryTransferActivity())
    For Each dto In dtoList
      With dto
        ' A DTO flagged deleted only drops its pending-deletion entry and is never re-added to the
        ' list.
        If .IsDeleted = True Then
          RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
          Continue For
        End If
        GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
      End With
    Next
  End Sub

  ''' <summary>
  ''' Returns the first item whose DtoGUID equals g; with no match it appends a blank item, so an
  ''' unknown GUID in a reply grows the list by one.
  ''' </summary>
  Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_InventoryTransferActivity
    Dim items = From s In Me Where s.DtoGUID = g
    Dim item As V_InventoryTransferActivity = Nothing
    If items IsNot Nothing AndAlso items.Count > 0 Then
      item = items(0)
    Else
      item = NewV_InventoryTransferActivity(False)
    End If
    Return item
  End Function

  Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
    ' Walks backward and stops at the first hit, so at most one entry is removed and an unknown
    ' GUID changes nothing.
    For i = MyBase.DeletedItems.Count - 1 To 0 Step -1
      Dim d As V_InventoryTransferActivity = MyBase.DeletedItems.Item(i)
      If d.DtoGUID = g Then
        MyBase.DeletedItems.RemoveAt(i)
        Exit Sub
      End If
    Next
  End Sub

  Public Function GetClone() As V_InventoryTransferActivityCollection
    ' The clone shares the DataManager but gets a fresh query helper and none of this list's
    ' deleted items.
    Dim clone As New V_InventoryTransferActivityCollection(m_DataManager)
    For Each item As V_InventoryTransferActivity In Me
      clone.Add(item.GetClone)
    Next
    Return clone
  End Function

End Class
