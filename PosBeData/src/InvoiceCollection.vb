' Holds Invoice objects as a bindable list tied to a DataManager's data services. New invoices
' come from NewInvoice, which links them to this list and adds them. Loading by query or by Id
' replaces the contents with one invoice per returned DTO. Update sends changed, inserted and
' deleted invoices and merges the reply by DtoGUID. Each call prefers the emitter service when one
' is present. Otherwise it uses DataService, which is released after the call.
Imports GalriVik
Imports PosCommon

Public Class InvoiceCollection
    Inherits BindingListView(Of Invoice)


    ''' <summary>
    ''' Its DataQuery is the filter that LoadDataUsingQuery sends, so criteria are set through Query
    ''' before loading.
    ''' </summary>
    Private m_QueryHelper As New InvoiceQueryHelper
    ''' <summary>
    ''' Only the OrderbyField property reads or writes this field, and no load here uses it.
    ''' </summary>
    Private m_OrderByField As String = ""         'default sort field 

    'The Datamanger instance which defines the business entity and data access service
    Private m_DataManager As DataManager

    Public Sub New(dm As DataManager)
        MyBase.New()
        m_DataManager = dm
    End Sub
    ''' <summary>
    ''' Without a DataManager, the loads and Update hit a null reference on m_DataManager.
    ''' </summary>
    Public Sub New()

    End Sub

    'Get an reference to the data manager
    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager

        End Get
    End Property

    'Support for the AddNew button of the Binding Source
    Protected Overrides Function AddNewCore() As Object
        Return NewInvoice()
    End Function

    Public Function NewInvoice() As Invoice
        Return NewInvoice(True)
    End Function

    ''' <summary>
    ''' False skips the new GUID and the defaults; loaders and merges use it before LoadDataFromDto
    ''' fills the invoice. The invoice is appended to this list in both cases.
    ''' </summary>
    Public Function NewInvoice(ByVal LoadDefaults As Boolean) As Invoice
        Dim o As New Invoice()
        o.ParentList = Me
        If LoadDefaults Then
            o.DtoGUID() = System.Guid.NewGuid
            o.LoadDefaults()
        End If
        Me.Add(o)
        Return o
    End Function


    Public ReadOnly Property Query() As InvoiceQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField() As String
        Get
            Return Me.m_OrderByField
        End Get
        Set(ByVal Value As String)
            Me.m_OrderByField = Value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()
        ' Clearing first means the list ends up holding exactly the DTOs returned, or nothing if
        ' the reply is empty.
        Me.ClearItems()
        Dim dtosList As dtoInvoice()
        Dim emitterDs = Me.m_DataManager.EmitterDataService
        If emitterDs IsNot Nothing Then
            dtosList = emitterDs.GetInvoices(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray()
        Else
            Using ds = m_DataManager.DataService
                dtosList = ds.GetInvoices(Me.Query.DataQuery, m_DataManager.UserAuth)
            End Using
        End If

        For Each dto As dtoInvoice In dtosList
            Me.NewInvoice(False).LoadDataFromDto(dto)
        Next

    End Sub

    ''' <summary>
    ''' This load works the same way as LoadDataUsingQuery, but asks for the invoice data by Id.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)

        Me.ClearItems()

        Dim dtosList As dtoInvoice()
        Dim emitterDs = Me.m_DataManager.EmitterDataService
        If emitterDs IsNot Nothing Then
            dtosList = emitterDs.GetInvoiceWithDetails(Id, m_DataManager.UserAuth).ToArray()
        Else
            Using ds = Me.m_DataManager.DataService
                dtosList = ds.GetInvoiceWithDetails(Id, m_DataManager.UserAuth)
            End Using
        End If

        For Each dto As dtoInvoice In dtosList
            Me.NewInvoice(False).LoadDataFromDto(dto)
        Next


    End Sub
    Public Overrides Sub Update()
        Dim DtoToUpdateList As New List(Of dtoInvoice)

        ' Only items with HasChanges or IsInserted are sent. Every entry in DeletedItems is
        ' appended after them.
        DtoToUpdateList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto())

        'list of deleted Parents
        DtoToUpdateList.AddRange(From dBo In DeletedItems Select dBo.GetDto())

        Dim dtoList As dtoInvoice()
        Dim emitterDs = Me.m_DataManager.EmitterDataService
        If emitterDs IsNot Nothing Then
            dtoList = emitterDs.UpdateInvoices(DtoToUpdateList.ToArray(), m_DataManager.UserAuth).ToArray()
        Else
            ' The service is closed in Finally, so it is released even when UpdateInvoices throws.
            Dim ds = Me.m_DataManager.DataService
            Try
                dtoList = ds.UpdateInvoices(DtoToUpdateList.ToArray(), m_DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If

        Me.MergeDtos(dtoList)
    End Sub

    ''' <summary>
    ''' A deleted DTO removes its GUID from DeletedItems. Any other DTO updates the matching invoice
    ''' or appends a new one. For example, a reply with one unknown GUID grows the list by one.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As dtoInvoice())
        For Each dto As dtoInvoice In dtoList
            Select Case True
                Case dto.IsDeleted
                    RemoveDeletedItemFromCollectionByGUID(dto.DtoGUID)            'Remove deleted items
                Case Else
                    Me.GetMatchingOrNewMemberByGUID(dto.DtoGUID).LoadDataFromDto(dto)
            End Select

        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(g As System.Guid) As Invoice
        Dim res As Invoice = Nothing
        ' The query itself is never Nothing. Count enumerates the list, and query(0) is the first
        ' invoice with that GUID.
        Dim query = From s In Me Where s.DtoGUID = g Select s
        If query IsNot Nothing AndAlso query.Count > 0 Then
            res = query(0)
        Else
            res = NewInvoice(False)
        End If
        Return res
    End Function

    'The following should not be necessary unless the no update on delete design is changed
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        ' The loop walks backwards and stops after the first match, so at most one entry is
        ' removed per call.
        For idx As Integer = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(idx).DtoGUID = g Then
                DeletedItems.RemoveAt(idx)
                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' return a clone of this collection
    ''' </summary>
    Public Function GetClone() As InvoiceCollection
        ' The clones are added with Add, not NewInvoice, so no ParentList is set on them here. The
        ' new list shares the same DataManager.
        Dim col As New InvoiceCollection(Me.m_DataManager)
        For Each bo As Invoice In Me
            col.Add(bo.GetClone)
        Next
        Return col
    End Function


End Class
