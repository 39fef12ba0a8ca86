' Keeps V_InvoiceLocBalance items in a bindable list that loads from and saves to the
' PosBeServiceClient of a DataManager. LoadDataUsingQuery replaces the contents with rows for
' Query.DataQuery. Update sends changed, inserted and deleted items in one call, and MergeDtos
' folds the returned DTOs back in, matching them by DtoGUID. Each service call passes
' DataManager.UserAuth and closes the client in a Finally block.
Imports System.ServiceModel
Imports GalriVik

Public Class V_InvoiceLocBalanceCollection
  Inherits BindingListView(Of V_InvoiceLocBalance)

  Private m_QueryHelper As New PosCommon.V_InvoiceLocBalanceQueryHelper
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
  ''' Routes the binding list's add-new path through NewV_InvoiceLocBalance(True), so rows added
  ''' from a bound grid get a fresh DtoGUID and defaults.
  ''' </summary>
  Protected Overrides Function AddNewCore() As Object
    Return Me.NewV_InvoiceLocBalance
  End Function

  Public Function NewV_InvoiceLocBalance() As V_InvoiceLocBalance
    Return Me.NewV_InvoiceLocBalance(True)
  End Function
  ''' <summary>
  ''' With LoadDefaults False no GUID or defaults are set, because callers then load a DTO that
  ''' supplies them. Either way the item is already in the list when returned.
  ''' </summary>
  Public Function NewV_InvoiceLocBalance(ByVal LoadDefaults As Boolean) As V_InvoiceLocBalance
    Dim newObj As New V_InvoiceLocBalance
    newObj.ParentList = Me
    If LoadDefaults Then
      newObj.DtoGUID = Guid.NewGuid
      newObj.LoadDefaults()
    End If
    Me.Add(newObj)
    Return newObj
  End Function

  Public ReadOnly Property Query() As PosCommon.V_InvoiceLocBalanceQueryHelper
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
    ' The list is cleared first, so if the service call throws the list stays empty.
    Me.ClearItems()
    Dim ds As PosBeServiceClient = Me.m_DataManager.DataService
    Dim d() As PosCommon.dtoV_InvoiceLocBalance = Nothing
    Try
        d = ds.GetV_InvoiceLocBalances(Me.Query.DataQuery,
                                                                                 Me.m_DataManager.UserAuth)
    Finally
        ds.Close()
    End Try
    For Each _newDto As PosCommon.dtoV_InvoiceLocBalance In d
      Me.NewV_InvoiceLocBalance(False).LoadDataFromDto(_newDto)
    Next
  End Sub

  Public Overrides Sub Update()
    Dim dl As New List(Of PosCommon.dtoV_InvoiceLocBalance)
    dl.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
    dl.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))
    Dim ds As PosBeServiceClient = Me.m_DataManager.DataService
    Dim nd() As PosCommon.dtoV_InvoiceLocBalance = Nothing
    Try
        nd = ds.UpdateV_InvoiceLocBalances(dl.ToArray, Me.m_DataManager.UserAuth)
    Finally
        ds.Close()
    End Try
    Me.MergeDtos(nd)
  End Sub

  Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_InvoiceLocBalance)
    For Each dto As PosCommon.dtoV_InvoiceLocBalance In dtoList
      With dto
        If .IsDeleted Then
          Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
        Else
          Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
        End If
      End With
    Next
  End Sub

  ''' <summary>
  ''' Returns the first item whose DtoGUID equals g. With no match a blank item is appended and
  ''' returned, which is how rows new to this list enter it during a merge.
  ''' </summary>
  Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_InvoiceLocBalance
    Dim res = Me.Where(Function(s) s.DtoGUID = g).Select(Function(s) s)
    If res IsNot Nothing AndAlso res.Count > 0 Then
      Return res(0)
    Else
      Return Me.NewV_InvoiceLocBalance(False)
    End If
  End Function

  Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
    ' Scans from the end and stops at the first hit, so only one entry is dropped. An unknown GUID
    ' leaves DeletedItems unchanged.
    For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
      If Me.DeletedItems.Item(i).DtoGUID = g Then
        Me.DeletedItems.RemoveAt(i)
        Exit For
      End If
    Next
  End Sub

  Public Function GetClone() As V_InvoiceLocBalanceCollection
    Dim newCol As New V_InvoiceLocBalanceCollection(Me.m_DataManager)
    For Each _obj As V_InvoiceLocBalance In Me
      newCol.Add(_obj.GetClone)
    Next
    Return newCol
  End Function


End Class
