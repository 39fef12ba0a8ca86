' Manages a list of parts list records backed by a data service, with loading by query, loading by
' Id with details, and batched saving. Each load clears the list and creates one item per DTO
' without defaults. Update gathers modified, inserted and deleted items, sends them together, and
' folds the returned DTOs back in by GUID. The service comes from the DataManager:
' EmitterDataService when available, otherwise a DataService client that is closed in a Finally
' block.
Imports GalriVik
Imports GalriVik.GalriVik.Converters
Imports PosCommon
Imports Newtonsoft.Json

Public Class V_PartsListCollection
  Inherits GalriVik.BindingListView(Of PosBeData.V_PartsList)

  ''' <summary>
  ''' This collection owns the helper, and Query exposes it so that callers can set the DataQuery
  ''' used by LoadDataUsingQuery.
  ''' </summary>
  Private m_QueryHelper As New PosCommon.V_PartsListQueryHelper
  Private m_OrderByField As String = ""

  Private m_DataManager As PosBeData.DataManager

  Public Sub New(ByVal dm As PosBeData.DataManager)
    m_DataManager = dm
  End Sub

  ''' <summary>
  ''' m_DataManager stays Nothing here, so only in-memory use works. Loading and Update need the
  ''' other constructor.
  ''' </summary>
  Public Sub New()
  End Sub

  Public ReadOnly Property DataManager() As PosBeData.DataManager
    Get
      Return m_DataManager
    End Get
  End Property

  ''' <summary>
  ''' The binding list uses this for user-added rows, and returns an item already in the list with a
  ''' new GUID and defaults.
  ''' </summary>
  Protected Overrides Function AddNewCore() As Object
    Return NewV_PartsList()
  End Function

  Public Function NewV_PartsList() As V_PartsList
    Return NewV_PartsList(True)
  End Function

  ''' <summary>
  ''' The item is always linked through ParentList and appended. LoadDefaults = True also gives it a
  ''' new GUID, while False leaves it blank for LoadDataFromDto to fill.
  ''' </summary>
  Public Function NewV_PartsList(LoadDefaults As Boolean) As V_PartsList
    Dim oV_PartsList = New V_PartsList
    oV_PartsList.ParentList = Me
    If LoadDefaults Then
      oV_PartsList.DtoGUID = Guid.NewGuid
      oV_PartsList.LoadDefaults()
    End If
    Me.Add(oV_PartsList)
    Return oV_PartsList
  End Function

  'Query object
  Public ReadOnly Property Query() As V_PartsListQueryHelper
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
  ''' Clears everything, then rebuilds the list from the records returned for Query.DataQuery.
  ''' </summary>
  Public Sub LoadDataUsingQuery()
    Me.ClearItems()
    'Call to DataService.GetV_PartsLists()
    Dim oDtoList() As PosCommon.dtoV_PartsList

    ' The emitter returns a collection converted with ToArray, while the service client hands back
    ' an array directly.
    If m_DataManager.EmitterDataService IsNot Nothing Then
      Dim oClient As EmitterDataService = m_DataManager.EmitterDataService
      oDtoList = oClient.GetV_PartsLists(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
    Else
      Dim oClient As PosBeServiceClient = m_DataManager.DataService
      Try
          oDtoList = oClient.GetV_PartsLists(Me.Query.DataQuery, m_DataManager.UserAuth)
      Finally
          oClient.Close()
      End Try
    End If

    'With returned data create record objects.
    For Each oDto As PosCommon.dtoV_PartsList In oDtoList
      ' Loaded rows keep their stored data because no new GUID or defaults are applied.
      NewV_PartsList(False).LoadDataFromDto(oDto)
    Next
  End Sub

  ''' <summary>
  ''' Replaces the contents with the records that the details call returns for Id. The backend
  ''' choice and client closing match LoadDataUsingQuery.
  ''' </summary>
  Public Overloads Overrides Sub LoadDataWithDetails(Id As Decimal)
    Me.ClearItems()
    'Call to DataService.GetV_PartsListWithDetails()
    Dim oDtoList() As PosCommon.dtoV_PartsList

    If m_DataManager.EmitterDataService IsNot Nothing Then
      Dim oClient As EmitterDataService = m_DataManager.EmitterDataService
      oDtoList = oClient.GetV_PartsListWithDetails(Id, m_DataManager.UserAuth).ToArray
    Else
      Dim oClient As PosBeServiceClient = m_DataManager.DataService
      Try
          oDtoList = oClient.GetV_PartsListWithDetails(Id, m_DataManager.UserAuth)
      Finally
          oClient.Close()
      End Try
    End If

    'With returned data create record objects.
    For Each oDto As PosCommon.dtoV_PartsList In oDtoList
      NewV_PartsList(False).LoadDataFromDto(oDto)
    Next
  End Sub

  ''' <summary>
  ''' The batch holds changed or inserted items, then all deleted ones. For example, three edited
  ''' items and no deletions send three DTOs, and an unchanged list sends an empty array. MergeDtos
  ''' then applies the reply.
  ''' </summary>
  Public Overrides Sub Update()
    Dim oDtoList As New List(Of PosCommon.dtoV_PartsList)

    'Update all edited records
    oDtoList.AddRange((From s As V_PartsList In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto()).ToList())

    'Add any deleted records
    oDtoList.AddRange((From dBo As V_PartsList In DeletedItems Select dBo.GetDto).ToList())

    'Get the data service and call update
    Dim updatedDtoList() As PosCommon.dtoV_PartsList
    If m_DataManager.EmitterDataService IsNot Nothing Then
      Dim oClient As EmitterDataService = m_DataManager.EmitterDataService
      updatedDtoList = oClient.UpdateV_PartsLists(oDtoList.ToArray, m_DataManager.UserAuth).ToArray
    Else
      Dim oClient As PosBeServiceClient = m_DataManager.DataService
      Try
          updatedDtoList = oClient.UpdateV_PartsLists(oDtoList.ToArray, m_DataManager.UserAuth)
      Finally
          oClient.Close()
      End Try
    End If
    MergeDtos(updatedDtoList)
  End Sub

  ''' <summary>
  ''' Deleted DTOs only clear their pending entry in DeletedItems. Every other DTO reloads the item
  ''' with its GUID, or a newly appended item when no item matches. The array and its entries must
  ''' not be null.
  ''' </summary>
  Public Sub MergeDtos(dtoList() As PosCommon.dtoV_PartsList)
    'Update dBo with newly inserted Ids
    For Each dto As PosCommon.dtoV_PartsList In dtoList
      Dim nullCheckTemp As PosCommon.dtoV_PartsList = dto
      If nullCheckTemp.IsDeleted Then
        RemoveDeletedItemFromCollectionByGUID(nullCheckTemp.DtoGUID)
      Else
        GetMatchingOrNewMemberByGUID(nullCheckTemp.DtoGUID).LoadDataFromDto(dto)
      End If
    Next
  End Sub

  ''' <summary>
  ''' Returns the first item in list order with DtoGUID g. If none is found, it appends a new item
  ''' without defaults and returns that instead.
  ''' </summary>
  Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As V_PartsList
    Dim oList = From s As V_PartsList In Me Where s.DtoGUID = g Select s
    Dim oItem As V_PartsList = Nothing
    If oList IsNot Nothing AndAlso oList.Count > 0 Then
      oItem = oList(0)
    Else
      oItem = NewV_PartsList(False)
    End If

    Return oItem
  End Function

  Private Sub RemoveDeletedItemFromCollectionByGUID(g As System.Guid)
    ' The backward scan ends after one removal, so only the last matching entry in DeletedItems
    ' goes.
    For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
      If Me.DeletedItems(i).DtoGUID = g Then
        Me.DeletedItems.RemoveAt(i)
        Return
      End If
    Next
  End Sub

  ''' <summary>
  ''' Produces a separate collection on the same DataManager, holding a per-item GetClone copy of
  ''' the current items. It gets its own new query helper and the default order field.
  ''' </summary>
  Public Function GetClone() As V_PartsListCollection
    Dim oClone = New V_PartsListCollection(m_DataManager)
    For Each oItem As V_PartsList In Me
      oClone.Add(oItem.GetClone)
    Next
    Return oClone
  End Function

End Class
