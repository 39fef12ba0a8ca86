' Keeps the kit entries of one invoice line as a bindable list and moves them to and from the back
' end as dto arrays. Each data call prefers the DataManager's in-process EmitterDataService and
' otherwise uses the PosBeServiceClient, which is closed in a Finally block whether or not the
' call succeeds. Loads rebuild the list from returned dtos. Update sends pending changes in one
' batch, and MergeDtos applies the result by DtoGUID.
Imports GalriVik
Imports PosCommon

Public Class InvoiceDtlKitCollection
    Inherits BindingListView(Of InvoiceDtlKit)

    Private m_QueryHelper As New InvoiceDtlKitQueryHelper
    Private m_OrderByField As String = ""

    Private m_DataManager As PosBeData.DataManager
    ''' <summary>
    ''' Set by the line-owned constructor; used to reach a data manager when none was given
    ''' directly.
    ''' </summary>
    Private m_ParentInvoiceDtl As PosBeData.InvoiceDtl

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    Public Sub New(ByVal parentO As InvoiceDtl)
        m_ParentInvoiceDtl = parentO
    End Sub
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Falls back to the parent line's list, so a line-owned kit list follows that list's data
    ''' manager; with neither source set, reading it throws a NullReferenceException.
    ''' </summary>
    Public ReadOnly Property DataManager() As DataManager
        Get
            If m_DataManager Is Nothing Then
                Return m_ParentInvoiceDtl.ParentList.DataManager
            Else
                Return m_DataManager
            End If
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return NewInvoiceDtlKit()
    End Function

    Public Function NewInvoiceDtlKit() As InvoiceDtlKit
        Return NewInvoiceDtlKit(True)
    End Function

    ''' <summary>
    ''' False is used by the loaders so the dto, not a new GUID, supplies the key; True is the path
    ''' for rows added through AddNewCore.
    ''' </summary>
    Public Function NewInvoiceDtlKit(ByVal LoadDefaults As Boolean) As InvoiceDtlKit
        Dim o As New InvoiceDtlKit
        o.ParentList = Me
        If LoadDefaults = True Then
            o.DtoGUID = System.Guid.NewGuid
            o.LoadDefaults()
        End If
        Me.Add(o)
        Return o
    End Function

    Public ReadOnly Property Query() As InvoiceDtlKitQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property
    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal value As String)
            m_OrderByField = value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim ds As EmitterDataService = Me.DataManager.EmitterDataService
        Dim dtoList As dtoInvoiceDtlKit()
        If Not ds Is Nothing Then
            ' The in-process service returns a sequence, hence ToArray to match the client's array
            ' result.
            dtoList = ds.GetInvoiceDtlKits(Me.Query.DataQuery, Me.DataManager.UserAuth).ToArray
        Else
            Dim client As PosBeServiceClient = Me.DataManager.DataService
            Try
                dtoList = client.GetInvoiceDtlKits(Me.Query.DataQuery, Me.DataManager.UserAuth)
            Finally
                client.Close()
            End Try
        End If
        For Each dto As dtoInvoiceDtlKit In dtoList
            Me.NewInvoiceDtlKit(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim ds As EmitterDataService = Me.DataManager.EmitterDataService
        Dim dtoList As dtoInvoiceDtlKit()
        If Not ds Is Nothing Then
            dtoList = ds.GetInvoiceDtlKitWithDetails(Id, Me.DataManager.UserAuth).ToArray
        Else
            Dim client As PosBeServiceClient = Me.DataManager.DataService
            Try
                dtoList = client.GetInvoiceDtlKitWithDetails(Id, Me.DataManager.UserAuth)
            Finally
                client.Close()
            End Try
        End If
        For Each dto As dtoInvoiceDtlKit In dtoList
            Me.NewInvoiceDtlKit(False).LoadDataFromDto(dto)
        Next

    End Sub
    Public Overrides Sub Update()
        'Update in SQL
        Dim dtoList As New List(Of dtoInvoiceDtlKit)
        ' Sends changed or inserted kits plus the dtos of deleted ones together, so the back end
        ' applies all pending edits in one request.
        dtoList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto())
        dtoList.AddRange(DeletedItems.Select(Function(dBo) dBo.GetDto))
        Dim ds As EmitterDataService = Me.DataManager.EmitterDataService
        Dim retDtos() As dtoInvoiceDtlKit
        If Not ds Is Nothing Then
            retDtos = ds.UpdateInvoiceDtlKits(dtoList.ToArray, Me.DataManager.UserAuth).ToArray
        Else
            Dim client As PosBeServiceClient = Me.DataManager.DataService
            Try
                retDtos = client.UpdateInvoiceDtlKits(dtoList.ToArray, Me.DataManager.UserAuth)
            Finally
                client.Close()
            End Try
        End If


        MergeDtos(retDtos)

    End Sub
    ''' <summary>
    ''' Deleted dtos clear their entry from DeletedItems; others refresh the kit with the same
    ''' DtoGUID or add a new one.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As dtoInvoiceDtlKit())
        For Each dto As dtoInvoiceDtlKit In dtoList
            Dim dato As dtoInvoiceDtlKit = dto
            If dato.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(dato.DtoGUID)
            Else
                GetMatchingOrNewMemberByGUID(dato.DtoGUID).LoadDataFromDto(dto)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Matching is by DtoGUID; with no match a kit is appended without defaults and filled by the
    ''' caller.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As InvoiceDtlKit
        Dim retItem As InvoiceDtlKit = Nothing
        Dim mItems = From s In Me Where s.DtoGUID = g Select s
        If Not mItems Is Nothing AndAlso mItems.Count > 0 Then
            retItem = mItems(0)
        Else
            retItem = Me.NewInvoiceDtlKit(False)
        End If
        Return retItem
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Removes at most one entry, the last one carrying the GUID.
        For b As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(b).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(b)
                Return
            End If
        Next
    End Sub
    Public Function GetClone() As InvoiceDtlKitCollection
        ' The copy keeps the parent line and the data manager given directly, so a clone of a
        ' line-owned list still finds its data manager.
        Dim coll As New InvoiceDtlKitCollection(m_DataManager)
        coll.m_ParentInvoiceDtl = m_ParentInvoiceDtl
        ' Each kit is cloned and added as is; no new GUID is assigned.
        For Each item As InvoiceDtlKit In Me
            coll.Add(item.GetClone)
        Next
        Return coll
    End Function
End Class
