' Keeps V_ItemCaseCostLite items in a bindable list backed by the PosBeServiceClient of a
' DataManager. Both loaders clear the list and rebuild it from the returned DTOs: one selects by
' Query.DataQuery and one by an id. Update sends changed, inserted and deleted items in one call,
' and MergeDtos folds the reply back in by DtoGUID. Each call passes DataManager.UserAuth and
' closes the client in a Finally block before any exception propagates.
Imports System.ServiceModel
Imports GalriVik

Public Class V_ItemCaseCostLiteCollection
  Inherits BindingListView(Of V_ItemCaseCostLite)

  Private m_QueryHelper As New PosCommon.V_ItemCaseCostLiteQueryHelper
  Private m_OrderByField As String = ""
  Private m_DataManager As PosBeData.DataManager

  Public Sub New(ByVal dm As DataManager)
    m_DataManager = dm
  End Sub
  ''' <summary>
  ''' m_DataManager stays Nothing here and no shown member sets it, so the load and update methods
  ''' need the other constructor.
  ''' </summary>
  Public Sub New()
  End Sub

  Public ReadOnly Property DataManager() As DataManager
    Get
      Return m_DataManager
    End Get
  End Property

  Protected Overrides Function AddNewCore() As Object
    Return Me.NewV_ItemCaseCostLite
  End Function

  Public Function NewV_ItemCaseCostLite() As V_ItemCaseCostLite
    Return Me.NewV_ItemCaseCostLite(True)
  End Function
  ''' <summary>
  ''' Items built from a DTO pass False, because the DTO carries the GUID. Only the True path
  ''' creates a new GUID and loads defaults.
  ''' </summary>
  Public Function NewV_ItemCaseCostLite(ByVal LoadDefaults As Boolean) As V_ItemCaseCostLite
    Dim newObj As New V_ItemCaseCostLite
    newObj.ParentList = Me
    If LoadDefaults Then
      newObj.DtoGUID = Guid.NewGuid
      newObj.LoadDefaults()
    End If
    Me.Add(newObj)
    Return newObj
  End Function

  Public ReadOnly Property Query() As PosCommon.V_ItemCaseCostLiteQueryHelper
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
    Dim ds As PosBeServiceClient = Me.m_DataManager.DataService
    Dim d() As PosCommon.dtoV_ItemCaseCostLite = Nothing
    Try
        d = ds.GetV_ItemCaseCostLites(Me.Query.DataQuery,
                                                                               Me.m_DataManager.UserAuth)
    Finally
        ds.Close()
    End Try
    For Each _newDto As PosCommon.dtoV_ItemCaseCostLite In d
      Me.NewV_ItemCaseCostLite(False).LoadDataFromDto(_newDto)
    Next
  End Sub
  Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
    Me.ClearItems()
    Dim ds As PosBeServiceClient = Me.m_DataManager.DataService
    Dim d() As PosCommon.dtoV_ItemCaseCostLite = Nothing
    Try
        ' CInt rounds half to even and throws OverflowException outside the Int32 range. For
        ' example, an Id of 2.5 is sent as 2 and 3.5 as 4.
        d = ds.GetV_ItemCaseCostLiteWithDetails(CInt(Id), Me.m_DataManager.UserAuth)
    Finally
        ds.Close()
    End Try
    For Each _newDto As PosCommon.dtoV_ItemCaseCostLite In d
      Me.NewV_ItemCaseCostLite(False).LoadDataFromDto(_newDto)
    Next
  End Sub
  Public Overrides Sub Update()
    Dim dl As New List(Of PosCommon.dtoV_ItemCaseCostLite)
    dl.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
    dl.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))
    Dim ds As PosBeServiceClient = Me.m_DataManager.DataService
    Dim nd() As PosCommon.dtoV_ItemCaseCostLite = Nothing
    Try
        nd = ds.UpdateV_ItemCaseCostLites(dl.ToArray, Me.m_DataManager.UserAuth)
    Finally
        ds.Close()
    End Try
    ' If the service call throws, the merge is skipped and DeletedItems still holds every deleted
    ' entry.
    Me.MergeDtos(nd)
  End Sub

  Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_ItemCaseCostLite)
    For Each dto As PosCommon.dtoV_ItemCaseCostLite In dtoList
      With dto
        If .IsDeleted Then
          Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
        Else
          Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
        End If
      End With
    Next
  End Sub

  Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_ItemCaseCostLite
    ' Duplicate GUIDs resolve to the first match. With none, an unfilled item is appended and
    ' returned for the caller to load.
    Dim res = Me.Where(Function(s) s.DtoGUID = g).Select(Function(s) s)
    If res IsNot Nothing AndAlso res.Count > 0 Then
      Return res(0)
    Else
      Return Me.NewV_ItemCaseCostLite(False)
    End If
  End Function

  Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
    ' Removes only the last entry carrying g, scanning backward. An unknown GUID changes nothing.
    For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
      If Me.DeletedItems.Item(i).DtoGUID = g Then
        Me.DeletedItems.RemoveAt(i)
        Exit For
      End If
    Next
  End Sub

  Public Function GetClone() As V_ItemCaseCostLiteCollection
    ' The copies share this list's DataManager and are added with Add, so this method sets no
    ' ParentList or GUID on them.
    Dim newCol As New V_ItemCaseCostLiteCollection(Me.m_DataManager)
    For Each _obj As V_ItemCaseCostLite In Me
      newCol.Add(_obj.GetClone)
    Next
    Return newCol
  End Function


End Class
