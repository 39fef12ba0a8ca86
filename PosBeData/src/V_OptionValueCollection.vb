' Keeps a list of option value records that are loaded from a data service, either by query or by
' Id with details, and written back in batches. Every load empties the list first and builds one
' item per returned DTO. Update sends changed, inserted and deleted items, then reconciles the
' service's reply with the list by GUID. The DataManager chooses the backend: its
' EmitterDataService if present, otherwise a DataService client that is closed after each call.
Imports GalriVik
Imports GalriVik.GalriVik.Converters
Imports PosCommon
Imports Newtonsoft.Json

Public Class V_OptionValueCollection
  Inherits GalriVik.BindingListView(Of PosBeData.V_OptionValue)

  ''' <summary>
  ''' The collection owns this query helper and Query returns the same instance, so criteria set on
  ''' it apply to the next LoadDataUsingQuery.
  ''' </summary>
  Private m_QueryHelper As New PosCommon.V_OptionValueQueryHelper
  ''' <summary>
  ''' Starts as "LookupValue" in this collection. OrderbyField only stores and returns it.
  ''' </summary>
  Private m_OrderByField As String = "LookupValue"

  Private m_DataManager As PosBeData.DataManager

  Public Sub New(ByVal dm As PosBeData.DataManager)
    m_DataManager = dm
  End Sub

  ''' <summary>
  ''' Without a DataManager, every load and Update call dereferences a missing manager and fails.
  ''' </summary>
  Public Sub New()
  End Sub

  Public ReadOnly Property DataManager() As PosBeData.DataManager
    Get
      Return m_DataManager
    End Get
  End Property

  ''' <summary>
  ''' Called when a bound control adds a row. The item is already appended and carries a new GUID
  ''' and its defaults.
  ''' </summary>
  Protected Overrides Function AddNewCore() As Object
    Return NewV_OptionValue()
  End Function

  Public Function NewV_OptionValue() As V_OptionValue
    Return NewV_OptionValue(True)
  End Function

  ''' <summary>
  ''' Sets ParentList and appends the item in both modes. Only the True mode assigns a fresh GUID
  ''' and calls LoadDefaults, which suits rows created by the user rather than rows read from the
  ''' service.
  ''' </summary>
  Public Function NewV_OptionValue(LoadDefaults As Boolean) As V_OptionValue
    Dim oV_OptionValue = New V_OptionValue
    oV_OptionValue.ParentList = Me
    If LoadDefaults Then
      oV_OptionValue.DtoGUID = Guid.NewGuid
      oV_OptionValue.LoadDefaults()
    End If
    Me.Add(oV_OptionValue)
    Return oV_OptionValue
  End Function

  'Query object
  Public ReadOnly Property Query() As V_OptionValueQueryHelper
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
  ''' Replaces the whole list with the records selected by Query.DataQuery.
  ''' </summary>
  Public Sub LoadDataUsingQuery()
    Me.ClearItems()
    'Call to DataService.GetV_OptionValues()
    Dim oDtoList() As PosCommon.dtoV_OptionValue

    If m_DataManager.EmitterDataService IsNot Nothing Then
      Dim oClient As EmitterDataService = m_DataManager.EmitterDataService
      oDtoList = oClient.GetV_OptionValues(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
    Else
      ' The client is closed in Finally, whether the fetch succeeds or throws.
      Dim oClient As PosBeServiceClient = m_DataManager.DataService
      Try
          oDtoList = oClient.GetV_OptionValues(Me.Query.DataQuery, m_DataManager.UserAuth)
      Finally
          oClient.Close()
      End Try
    End If

    'With returned data create record objects.
    For Each oDto As PosCommon.dtoV_OptionValue In oDtoList
      ' False skips the GUID and defaults, because LoadDataFromDto is about to fill the item.
      NewV_OptionValue(False).LoadDataFromDto(oDto)
    Next
  End Sub

  ''' <summary>
  ''' Same flow as LoadDataUsingQuery, but the records are selected by Id through the details call,
  ''' and whatever the list held before is cleared.
  ''' </summary>
  Public Overloads Overrides Sub LoadDataWithDetails(Id As Decimal)
    Me.ClearItems()
    'Call to DataService.GetV_OptionValueWithDetails()
    Dim oDtoList() As PosCommon.dtoV_OptionValue

    If m_DataManager.EmitterDataService IsNot Nothing Then
      Dim oClient As EmitterDataService = m_DataManager.EmitterDataService
      oDtoList = oClient.GetV_OptionValueWithDetails(Id, m_DataManager.UserAuth).ToArray
    Else
      Dim oClient As PosBeServiceClient = m_DataManager.DataService
      Try
          oDtoList = oClient.GetV_OptionValueWithDetails(Id, m_DataManager.UserAuth)
      Finally
          oClient.Close()
      End Try
    End If

    'With returned data create record objects.
    For Each oDto As PosCommon.dtoV_OptionValue In oDtoList
      NewV_OptionValue(False).LoadDataFromDto(oDto)
    Next
  End Sub

  ''' <summary>
  ''' Edited or inserted items come first in the batch and deleted ones follow. For example, one new
  ''' item plus two deleted items send three DTOs. The reply is passed to MergeDtos, which updates
  ''' or removes entries to match.
  ''' </summary>
  Public Overrides Sub Update()
    Dim oDtoList As New List(Of PosCommon.dtoV_OptionValue)

    'Update all edited records
    oDtoList.AddRange((From s As V_OptionValue In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto()).ToList())

    'Add any deleted records
    oDtoList.AddRange((From dBo As V_OptionValue In DeletedItems Select dBo.GetDto).ToList())

    'Get the data service and call update
    Dim updatedDtoList() As PosCommon.dtoV_OptionValue
    If m_DataManager.EmitterDataService IsNot Nothing Then
      Dim oClient As EmitterDataService = m_DataManager.EmitterDataService
      updatedDtoList = oClient.UpdateV_OptionValues(oDtoList.ToArray, m_DataManager.UserAuth).ToArray
    Else
      Dim oClient As PosBeServiceClient = m_DataManager.DataService
      Try
          updatedDtoList = oClient.UpdateV_OptionValues(oDtoList.ToArray, m_DataManager.UserAuth)
      Finally
          oClient.Close()
      End Try
    End If
    MergeDtos(updatedDtoList)
  End Sub

  ''' <summary>
  ''' Each reply DTO either clears a pending deletion with the same GUID or is loaded into the
  ''' matching item. An empty reply changes nothing, and a null array or entry throws.
  ''' </summary>
  Public Sub MergeDtos(dtoList() As PosCommon.dtoV_OptionValue)
    'Update dBo with newly inserted Ids
    For Each dto As PosCommon.dtoV_OptionValue In dtoList
      Dim nullCheckTemp As PosCommon.dtoV_OptionValue = dto
      If nullCheckTemp.IsDeleted Then
        RemoveDeletedItemFromCollectionByGUID(nullCheckTemp.DtoGUID)
      Else
        GetMatchingOrNewMemberByGUID(nullCheckTemp.DtoGUID).LoadDataFromDto(dto)
      End If
    Next
  End Sub

  ''' <summary>
  ''' When several items share the GUID, the first in list order wins. When none does, a blank item
  ''' is appended and returned for the caller to fill.
  ''' </summary>
  Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As V_OptionValue
    Dim oList = From s As V_OptionValue In Me Where s.DtoGUID = g Select s
    Dim oItem As V_OptionValue = Nothing
    If oList IsNot Nothing AndAlso oList.Count > 0 Then
      oItem = oList(0)
    Else
      oItem = NewV_OptionValue(False)
    End If

    Return oItem
  End Function

  Private Sub RemoveDeletedItemFromCollectionByGUID(g As System.Guid)
    ' Walks backward and returns after one removal, so duplicate GUIDs in DeletedItems leave the
    ' earlier ones in place.
    For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
      If Me.DeletedItems(i).DtoGUID = g Then
        Me.DeletedItems.RemoveAt(i)
        Return
      End If
    Next
  End Sub

  ''' <summary>
  ''' Copies the items through their own GetClone into a new collection with the same DataManager.
  ''' Query criteria, the order field and deleted items are not carried over by this code.
  ''' </summary>
  Public Function GetClone() As V_OptionValueCollection
    Dim oClone = New V_OptionValueCollection(m_DataManager)
    For Each oItem As V_OptionValue In Me
      oClone.Add(oItem.GetClone)
    Next
    Return oClone
  End Function

End Class
