' Holds a list of open register balancing report records that can be filled from a data service
' and saved back to it. Loading clears the list and turns each returned DTO into a new item.
' Saving sends changed, inserted and deleted items as one batch and merges the returned DTOs back
' by GUID. Both paths go through the DataManager: they use its EmitterDataService when one is set,
' and otherwise open a DataService client that is closed afterwards. The DataManager must come
' from the constructor before loading or saving.
Imports GalriVik
Imports GalriVik.GalriVik.Converters
Imports PosCommon
Imports Newtonsoft.Json

Public Class V_OpenRegisterBalancingReportCollection
  Inherits GalriVik.BindingListView(Of PosBeData.V_OpenRegisterBalancingReport)

  ''' <summary>
  ''' Each collection owns its own query helper. LoadDataUsingQuery sends its DataQuery, so
  ''' configure it through Query before loading.
  ''' </summary>
  Private m_QueryHelper As New PosCommon.V_OpenRegisterBalancingReportQueryHelper
  Private m_OrderByField As String = ""

  Private m_DataManager As PosBeData.DataManager

  Public Sub New(ByVal dm As PosBeData.DataManager)
    m_DataManager = dm
  End Sub

  ''' <summary>
  ''' This constructor leaves m_DataManager as Nothing, so LoadDataUsingQuery and Update cannot be
  ''' used on a collection built this way.
  ''' </summary>
  Public Sub New()
  End Sub

  Public ReadOnly Property DataManager() As PosBeData.DataManager
    Get
      Return m_DataManager
    End Get
  End Property

  ''' <summary>
  ''' The binding list calls this when a bound control adds a row. The returned item is already in
  ''' the list and has a fresh GUID and defaults.
  ''' </summary>
  Protected Overrides Function AddNewCore() As Object
    Return NewV_OpenRegisterBalancingReport()
  End Function

  Public Function NewV_OpenRegisterBalancingReport() As V_OpenRegisterBalancingReport
    Return NewV_OpenRegisterBalancingReport(True)
  End Function

  ''' <summary>
  ''' Every item created here gets this collection as ParentList and is appended before it is
  ''' returned. Pass False when the item is about to be filled from a DTO, so that no new GUID or
  ''' defaults are applied first.
  ''' </summary>
  Public Function NewV_OpenRegisterBalancingReport(LoadDefaults As Boolean) As V_OpenRegisterBalancingReport
    Dim oV_OpenRegisterBalancingReport = New V_OpenRegisterBalancingReport
    oV_OpenRegisterBalancingReport.ParentList = Me
    If LoadDefaults Then
      oV_OpenRegisterBalancingReport.DtoGUID = Guid.NewGuid
      oV_OpenRegisterBalancingReport.LoadDefaults()
    End If
    Me.Add(oV_OpenRegisterBalancingReport)
    Return oV_OpenRegisterBalancingReport
  End Function

  'Query object
  Public ReadOnly Property Query() As V_OpenRegisterBalancingReportQueryHelper
    Get
      Return m_QueryHelper
    End Get
  End Property

  'OrderByField
  Public Property OrderbyField() As String
    Get
      Return m_OrderByField
    End Get
    Set(ByVal value As String)
      m_OrderByField = value
    End Set
  End Property

  ''' <summary>
  ''' Discards the current contents and replaces them with the records that match the query.
  ''' </summary>
  Public Sub LoadDataUsingQuery()
    Me.ClearItems()
    'Call to DataService.GetV_OpenRegisterBalancingReports()
    Dim oDtoList() As PosCommon.dtoV_OpenRegisterBalancingReport

    ' The emitter path returns a collection that needs ToArray, while the service client already
    ' returns an array.
    If m_DataManager.EmitterDataService IsNot Nothing Then
      Dim oClient As EmitterDataService = m_DataManager.EmitterDataService
      oDtoList = oClient.GetV_OpenRegisterBalancingReports(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
    Else
      Dim oClient As PosBeServiceClient = m_DataManager.DataService
      ' The Finally closes the client even when the call throws, so a failed load still releases
      ' it.
      Try
          oDtoList = oClient.GetV_OpenRegisterBalancingReports(Me.Query.DataQuery, m_DataManager.UserAuth)
      Finally
          oClient.Close()
      End Try
    End If

    'With returned data create record objects.
    For Each oDto As PosCommon.dtoV_OpenRegisterBalancingReport In oDtoList
      ' Passing False keeps a new GUID and defaults from being stamped onto records that already
      ' exist.
      NewV_OpenRegisterBalancingReport(False).LoadDataFromDto(oDto)
    Next
  End Sub

  ''' <summary>
  ''' Builds one batch from the items that have changes or are newly inserted, followed by every
  ''' entry in DeletedItems. For example, two edited items and one deleted item give three DTOs. The
  ''' service's answer is then merged so that the list matches what was stored.
  ''' </summary>
  Public Overrides Sub Update()
    Dim oDtoList As New List(Of PosCommon.dtoV_OpenRegisterBalancingReport)

    'Update all edited records
    oDtoList.AddRange((From s As V_OpenRegisterBalancingReport In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto()).ToList())

    'Add any deleted records
    oDtoList.AddRange((From dBo As V_OpenRegisterBalancingReport In DeletedItems Select dBo.GetDto).ToList())

    'Get the data service and call update
    Dim updatedDtoList() As PosCommon.dtoV_OpenRegisterBalancingReport
    If m_DataManager.EmitterDataService IsNot Nothing Then
      Dim oClient As EmitterDataService = m_DataManager.EmitterDataService
      updatedDtoList = oClient.UpdateV_OpenRegisterBalancingReports(oDtoList.ToArray, m_DataManager.UserAuth).ToArray
    Else
      Dim oClient As PosBeServiceClient = m_DataManager.DataService
      Try
          updatedDtoList = oClient.UpdateV_OpenRegisterBalancingReports(oDtoList.ToArray, m_DataManager.UserAuth)
      Finally
          oClient.Close()
      End Try
    End If
    MergeDtos(updatedDtoList)
  End Sub

  ''' <summary>
  ''' Expects a non-null array with non-null entries. A DTO flagged IsDeleted only drops its entry
  ''' from DeletedItems. Any other DTO is loaded into the item with the same GUID.
  ''' </summary>
  Public Sub MergeDtos(dtoList() As PosCommon.dtoV_OpenRegisterBalancingReport)
    'Update dBo with newly inserted Ids
    For Each dto As PosCommon.dtoV_OpenRegisterBalancingReport In dtoList
      Dim nullCheckTemp As PosCommon.dtoV_OpenRegisterBalancingReport = dto
      If nullCheckTemp.IsDeleted Then
        RemoveDeletedItemFromCollectionByGUID(nullCheckTemp.DtoGUID)
      Else
        GetMatchingOrNewMemberByGUID(nullCheckTemp.DtoGUID).LoadDataFromDto(dto)
      End If
    Next
  End Sub

  ''' <summary>
  ''' Returns the first item whose DtoGUID equals g. If none matches, a new item is appended without
  ''' defaults, so a returned DTO with an unknown GUID becomes a new member.
  ''' </summary>
  Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As V_OpenRegisterBalancingReport
    Dim oList = From s As V_OpenRegisterBalancingReport In Me Where s.DtoGUID = g Select s
    Dim oItem As V_OpenRegisterBalancingReport = Nothing
    If oList IsNot Nothing AndAlso oList.Count > 0 Then
      oItem = oList(0)
    Else
      oItem = NewV_OpenRegisterBalancingReport(False)
    End If

    Return oItem
  End Function

  Private Sub RemoveDeletedItemFromCollectionByGUID(g As System.Guid)
    ' Scans from the end and stops at the first hit, so if a GUID appears twice only the later
    ' entry is removed.
    For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
      If Me.DeletedItems(i).DtoGUID = g Then
        Me.DeletedItems.RemoveAt(i)
        Return
      End If
    Next
  End Sub

  ''' <summary>
  ''' The clone shares this DataManager and holds a copy of each current item, made by that item's
  ''' GetClone. It starts with its own new query helper and the default order field, not this
  ''' collection's.
  ''' </summary>
  Public Function GetClone() As V_OpenRegisterBalancingReportCollection
    Dim oClone = New V_OpenRegisterBalancingReportCollection(m_DataManager)
    For Each oItem As V_OpenRegisterBalancingReport In Me
      oClone.Add(oItem.GetClone)
    Next
    Return oClone
  End Function

End Class
