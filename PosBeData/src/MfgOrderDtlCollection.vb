' Maintains an editable, bindable list of manufacturing order detail rows and moves them to and
' from the back end as dtoMfgOrderDtl objects. The load methods clear the list and rebuild it from
' DTOs fetched by query or by id. Update sends the changed, inserted and deleted rows, then merges
' the returned DTOs back by GUID. Each call uses the in-process EmitterDataService when present
' and otherwise a service client that is closed afterwards. The DataManager comes from the
' constructor or from the parent order's list, so one of the two must be supplied before any load
' or save.
Imports GalriVik
Imports PosCommon

Public Class MfgOrderDtlCollection
    Inherits BindingListView(Of MfgOrderDtl)

    Private m_QueryHelper As New MfgOrderDtlQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    Private m_ParentMfgOrder As MfgOrder
    Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Order-owned list: it keeps no DataManager of its own and borrows the one from the list that
    ''' holds the parent order.
    ''' </summary>
    Sub New(ByVal parentO As MfgOrder)
        m_ParentMfgOrder = parentO
    End Sub

    Public Sub New()

    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            ' Falls back to the parent order. If neither was set, as after the parameterless
            ' constructor, this getter throws a NullReferenceException.
            If m_DataManager Is Nothing Then
                'Gets it from Parent List
                Return m_ParentMfgOrder.ParentList.DataManager
            Else
                Return m_DataManager
            End If
        End Get
    End Property
    ''' <summary>
    ''' A row added through binding, such as a grid's new row, gets a fresh GUID and default values.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewMfgOrderDtl()
    End Function

    Public Function NewMfgOrderDtl() As MfgOrderDtl
        Return NewMfgOrderDtl(True)
    End Function

    ''' <summary>
    ''' The row is linked to this list before it is added. Passing False sets no GUID and no
    ''' defaults, because a LoadDataFromDto call follows.
    ''' </summary>
    Public Function NewMfgOrderDtl(ByVal LoadDefaults As Boolean) As MfgOrderDtl
        Dim dBo As New MfgOrderDtl
        dBo.ParentList = Me
        If LoadDefaults Then
            dBo.DtoGUID = Guid.NewGuid()
            dBo.LoadDefaults()
        End If
        Me.Add(dBo)
        Return dBo
    End Function

    ReadOnly Property Query() As MfgOrderDtlQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal value As String)
            m_OrderByField = value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()
        ' Existing rows are dropped first, so the list holds only this query's results.
        Me.ClearItems()
        Dim searchResults() As dtoMfgOrderDtl
        Dim es As EmitterDataService = DataManager.EmitterDataService
        If es IsNot Nothing Then
            searchResults = es.GetMfgOrderDtls(Query.DataQuery, DataManager.UserAuth).ToArray
        Else
            Dim ds As PosBeServiceClient = DataManager.DataService
            ' Finally closes the client even when the call throws. The exception still propagates,
            ' and the list stays empty.
            Try
                searchResults = ds.GetMfgOrderDtls(Query.DataQuery, DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If
        For Each Item As dtoMfgOrderDtl In searchResults
            NewMfgOrderDtl(False).LoadDataFromDto(Item)
        Next
    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim searchResults() As dtoMfgOrderDtl
        Dim es As EmitterDataService = DataManager.EmitterDataService
        If es IsNot Nothing Then
            searchResults = es.GetMfgOrderDtlWithDetails(Id, DataManager.UserAuth).ToArray
        Else
            Dim ds As PosBeServiceClient = DataManager.DataService
            Try
                searchResults = ds.GetMfgOrderDtlWithDetails(Id, DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If
        For Each Item As dtoMfgOrderDtl In searchResults
            NewMfgOrderDtl(False).LoadDataFromDto(Item)
        Next
    End Sub
    Public Overrides Sub Update()
        Dim SaveList As New List(Of dtoMfgOrderDtl)
        ' Unchanged rows are skipped, and pending deletes are appended after the live rows.
        SaveList.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        SaveList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))

        Dim es As EmitterDataService = DataManager.EmitterDataService
        Dim searchResults() As dtoMfgOrderDtl
        If es IsNot Nothing Then
            searchResults = es.UpdateMfgOrderDtls(SaveList.ToArray, DataManager.UserAuth).ToArray
        Else
            Dim ds As PosBeServiceClient = DataManager.DataService
            Try
                searchResults = ds.UpdateMfgOrderDtls(SaveList.ToArray, DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If
        MergeDtos(searchResults)
    End Sub

    ''' <summary>
    ''' A deleted DTO only removes its pending delete. Any other DTO refreshes the row with the same
    ''' GUID or appends a new one. For example, a row inserted with GUID A comes back as A, so the
    ''' same object is refreshed rather than duplicated.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As dtoMfgOrderDtl())
        For Each dto As dtoMfgOrderDtl In dtoList
            Dim uDto = dto
            If uDto.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(uDto.DtoGUID)
            Else
                GetMatchingOrNewMemberByGUID(uDto.DtoGUID).LoadDataFromDto(dto)
            End If
        Next
    End Sub
    ''' <summary>
    ''' If GUIDs are duplicated, the first row in list order wins. With no match, an undefaulted row
    ''' is appended and returned.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As MfgOrderDtl
        Dim theItem As MfgOrderDtl = Nothing
        Dim List = (From s In Me Where s.DtoGUID = g Select s)
        If List IsNot Nothing AndAlso List.Count > 0 Then
            theItem = List(0)
        Else
            theItem = NewMfgOrderDtl(False)
        End If
        Return theItem
    End Function
    ''' <summary>
    ''' Scans from the end and removes only one matching entry. A GUID that is not found leaves the
    ''' list unchanged.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Copies the current rows only. Pending deletes, the query and the sort field are not carried
    ''' over. The DataManager field and the parent order are, so a clone of an order-owned list
    ''' still finds its DataManager.
    ''' </summary>
    Public Function GetClone() As MfgOrderDtlCollection
        Dim cloneItem As New MfgOrderDtlCollection(m_DataManager)
        cloneItem.m_ParentMfgOrder = m_ParentMfgOrder
        For Each dBo As MfgOrderDtl In Me
            cloneItem.Add(dBo.GetClone)
        Next
        Return cloneItem
    End Function

End Class
