' Keeps V_Item items in a bindable list that prefers the DataManager's EmitterDataService and
' falls back to its PosBeServiceClient when that is Nothing. LoadDataUsingQuery and Update make
' that choice, while the store-aware LoadDataWithDetails overload always uses the
' PosBeServiceClient. Loads clear the list and rebuild it from the returned DTOs. Update sends
' changed, inserted and deleted items, and MergeDtos folds the reply back in by DtoGUID. The
' PosBeServiceClient is closed in a Finally block after each of its calls.
Imports System.ServiceModel
Imports GalriVik

Public Class V_ItemCollection
  Inherits BindingListView(Of V_Item)

  Private m_QueryHelper As New PosCommon.V_ItemQueryHelper
  Private m_OrderByField As String = ""
  Private m_DataManager As PosBeData.DataManager

  Public Sub New(ByVal dm As DataManager)
    m_DataManager = dm
  End Sub
  Public Sub New()
  End Sub

  Public ReadOnly Property DataManager() As DataManager
    Get
      Return m_DataManager
    End Get
  End Property

  ''' <summary>
  ''' Items added through the binding list go through NewV_Item(True) and so get a fresh DtoGUID and
  ''' defaults.
  ''' </summary>
  Protected Overrides Function AddNewCore() As Object
    Return Me.NewV_Item
  End Function

  Public Function NewV_Item() As V_Item
    Return Me.NewV_Item(True)
  End Function
  Public Function NewV_Item(ByVal LoadDefaults As Boolean) As V_Item
    Dim newObj As New V_Item
    newObj.ParentList = Me
    If LoadDefaults Then
      newObj.DtoGUID = Guid.NewGuid
      newObj.LoadDefaults()
    End If
    Me.Add(newObj)
    Return newObj
  End Function

  Public ReadOnly Property Query() As PosCommon.V_ItemQueryHelper
    Get
      Return m_QueryHelper
    End Get
  End Property

  Public Property OrderbyField() As String
    Get
      Return m_OrderByField
    End Get
    Set(ByVal Value As String)
      m_OrderByField = Value
    End Set
  End Property

  Public Sub LoadDataUsingQuery()
    Me.ClearItems()
    Dim ds As EmitterDataService = Me.m_DataManager.EmitterDataService
    Dim d() As PosCommon.dtoV_Item
    ' The EmitterDataService reply is converted with ToArray, so both branches fill the same
    ' dtoV_Item array.
    If ds IsNot Nothing Then
      d = ds.GetV_Items(Me.Query.DataQuery, Me.m_DataManager.UserAuth).ToArray
    Else
      Dim ds1 As PosBeServiceClient = Me.m_DataManager.DataService
      Try
          d = ds1.GetV_Items(Me.Query.DataQuery, Me.m_DataManager.UserAuth)
      Finally
          ds1.Close()
      End Try
    End If
    For Each _newDto As PosCommon.dtoV_Item In d
      Me.NewV_Item(False).LoadDataFromDto(_newDto)
    Next
  End Sub

  ''' <summary>
  ''' This override is required because of a parameter-count mismatch.
  ''' </summary>
  ''' <param name="Id">Not implemented.</param>
  ''' <remarks>Causes an exception.</remarks>
  Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
    Throw New NotImplementedException("LoadDataWithDetails is implemented with three " &
                                      "parameters in V_ItemCollection.")
  End Sub

  ''' <summary>
  ''' StoreID and MultiStore are passed to GetV_ItemWithDetails along with the id. CInt rounds Id
  ''' half to even, so 7.5 becomes 8 and 6.5 becomes 6, and it throws outside the Int32 range.
  ''' </summary>
  Public Overloads Sub LoadDataWithDetails(ByVal Id As Decimal, ByVal StoreID As Integer,
                                           ByVal MultiStore As Boolean)
    ' Clearing first means a failed call leaves the list empty rather than holding the previous
    ' rows.
    Me.ClearItems()
    Dim ds As PosBeServiceClient = Me.m_DataManager.DataService
    Dim d() As PosCommon.dtoV_Item = Nothing
    Try
        d = ds.GetV_ItemWithDetails(CInt(Id), Me.m_DataManager.UserAuth,
                                                                 StoreID, MultiStore)
    Finally
        ds.Close()
    End Try
    For Each _newDto As PosCommon.dtoV_Item In d
      Me.NewV_Item(False).LoadDataFromDto(_newDto)
    Next
  End Sub
  Public Overrides Sub Update()
    Dim dl As New List(Of PosCommon.dtoV_Item)
    dl.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
    dl.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))
    Dim ds As EmitterDataService = Me.m_DataManager.EmitterDataService
    Dim nd() As PosCommon.dtoV_Item
    ' This uses the same service choice as the load: the EmitterDataService is used whenever it is
    ' set.
    If ds IsNot Nothing Then
      nd = ds.UpdateV_Items(dl.ToArray, Me.m_DataManager.UserAuth).ToArray
    Else
      Dim ds1 As PosBeServiceClient = Me.m_DataManager.DataService
      Try
          nd = ds1.UpdateV_Items(dl.ToArray, Me.m_DataManager.UserAuth)
      Finally
          ds1.Close()
      End Try
    End If
    Me.MergeDtos(nd)
  End Sub

  Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_Item)
    For Each dto As PosCommon.dtoV_Item In dtoList
      With dto
        If .IsDeleted Then
          Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
        Else
          Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
        End If
      End With
    Next
  End Sub

  Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_Item
    ' The first match wins for duplicate GUIDs. With none, NewV_Item(False) appends an item
    ' without a GUID or defaults, which MergeDtos then loads from the DTO.
    Dim res = Me.Where(Function(s) s.DtoGUID = g).Select(Function(s) s)
    If res IsNot Nothing AndAlso res.Count > 0 Then
      Return res(0)
    Else
      Return Me.NewV_Item(False)
    End If
  End Function

  Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
    ' Walks backward and exits on the first match, so at most one deleted entry with g is dropped.
    For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
      If Me.DeletedItems.Item(i).DtoGUID = g Then
        Me.DeletedItems.RemoveAt(i)
        Exit For
      End If
    Next
  End Sub

End Class
