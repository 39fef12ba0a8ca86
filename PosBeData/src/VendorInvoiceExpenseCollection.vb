Imports GalriVik
Imports PosCommon

''' <summary>
''' Represents a collection of <see cref="VendorInvoiceExpense"/> objects.
''' </summary>
Public Class VendorInvoiceExpenseCollection
    Inherits BindingListView(Of VendorInvoiceExpense)

    Private m_QueryHelper As New VendorInvoiceExpenseQueryHelper
    Private m_OrderByField As String = ""

#Region "Constructors\Destructor\Initialization"

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub


    ''' <summary>
    ''' Initializes a new collection with the specified <see cref="VendorInvoice"/> object 
    ''' as owner.
    ''' </summary>
    ''' <param name="parentO">VendorInvoice object that this collection belongs to.</param>
    Public Sub New(ByVal parentO As VendorInvoice)
        ' No DataManager is stored here, so the DataManager property resolves it through this
        ' parent invoice.
        m_ParentVendorInvoice = parentO
    End Sub

    ''' <summary>
    ''' Initializes a new collection with no parent object.
    ''' </summary>
    Public Sub New()
    End Sub


    ''' <summary>
    ''' Data manager used as source for new objects. By default the DataManager 
    ''' is grabbed from the ParentVendorInvoice object. However, when that parent
    ''' is not set the DataManager can be set directly be used as the source for new objects.
    ''' </summary>
    Private m_DataManager As DataManager
#End Region

#Region "Public Properties\Methods"

    ''' <summary>
    ''' Allows to optionally specify a DataManager to be used as the source
    ''' for new objects. If not set then the parent object is queried for 
    ''' a DataManager source.
    ''' </summary>
    Public ReadOnly Property DataManager() As DataManager
        Get
            ' Needs either a DataManager passed to the constructor or a parent invoice that sits
            ' in a list; with neither, this read fails on the missing parent.
            Return If(m_DataManager Is Nothing, m_ParentVendorInvoice.ParentList.DataManager, m_DataManager)
        End Get
    End Property

    ''' <summary>
    ''' Returns Parent object for this collection.
    ''' </summary>
    Public ReadOnly Property ParentVendorInvoice() As VendorInvoice
        Get
            Return m_ParentVendorInvoice
        End Get
    End Property

    ' Override this method so there's can be no chance of adding an entry with no 
    ' parent to an existing collection.
    Protected Overrides Function AddNewCore() As Object
        ' Rows added through data binding come here, so they get a new GUID and defaults like any
        ' other new item.
        Return NewVendorInvoiceExpense()
    End Function

    ''' <summary>
    ''' Adds a new item to this collection.
    ''' </summary>
    Public Function NewVendorInvoiceExpense() As VendorInvoiceExpense
        Return NewVendorInvoiceExpense(True)
    End Function

    ''' <summary>
    ''' Pass False when the item's data is loaded from a dto right after; it then gets no new GUID
    ''' and no defaults.
    ''' </summary>
    Public Function NewVendorInvoiceExpense(LoadDefaults As Boolean) As VendorInvoiceExpense
        Dim O As New VendorInvoiceExpense
        ' ParentList is set before Add, so the item already points at this list when the add is
        ' seen.
        O.ParentList = Me
        If LoadDefaults Then
            ' MergeDtos matches server results on this GUID, so every item created here gets its
            ' own.
            O.DtoGUID = System.Guid.NewGuid
            O.LoadDefaults()
        End If
        Me.Add(O)

        Return O
    End Function
#End Region

#Region "Managed Properties\Methods"

    ''' <summary>
    ''' Gets a <see cref="VendorInvoiceExpenseQueryHelper"/> object used to load this collection.
    ''' </summary>
    Public ReadOnly Property Query() As VendorInvoiceExpenseQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    ''' <summary>
    ''' Gets or Sets a value specifying the order by fields of the query.
    ''' </summary>
    Public Property OrderbyField As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal value As String)
            m_OrderByField = value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()
        ' Existing items are dropped first, so an empty result leaves the collection empty.
        Me.ClearItems()
        Dim dtoList As dtoVendorInvoiceExpense()
        Dim eds As EmitterDataService = DataManager.EmitterDataService
        ' A local emitter service is used when present; otherwise the remote data service is
        ' opened for this one call and then closed.
        If eds IsNot Nothing Then
            dtoList = eds.GetVendorInvoiceExpenses(Me.Query.DataQuery, DataManager.UserAuth).ToArray
        Else
            Dim ws = DataManager.DataService
            Try
                dtoList = ws.GetVendorInvoiceExpenses(Me.Query.DataQuery, DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If
        For Each dto In dtoList
            Me.NewVendorInvoiceExpense(False).LoadDataFromDto(dto)
        Next


    End Sub

    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()
        Dim dtoList As dtoVendorInvoiceExpense()
        Dim eds As EmitterDataService = DataManager.EmitterDataService
        If eds IsNot Nothing Then
            dtoList = eds.GetVendorInvoiceExpenseWithDetails(Id, DataManager.UserAuth).ToArray
        Else
            Dim ws = DataManager.DataService
            Try
                dtoList = ws.GetVendorInvoiceExpenseWithDetails(Id, DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If
        For Each dto In dtoList
            Me.NewVendorInvoiceExpense(False).LoadDataFromDto(dto)
        Next


    End Sub

    Public Overrides Sub Update()
        Dim dtos As New List(Of dtoVendorInvoiceExpense)
        ' Inserted or changed items and all deleted items go to the service in one batch, and the
        ' returned dtos are merged back by GUID.
        dtos.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        dtos.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))
        Dim rDtos As dtoVendorInvoiceExpense()
        Dim eds As EmitterDataService = DataManager.EmitterDataService
        If eds IsNot Nothing Then
            rDtos = eds.UpdateVendorInvoiceExpenses(dtos.ToArray, DataManager.UserAuth).ToArray
        Else
            Dim ws = DataManager.DataService
            Try
                rDtos = ws.UpdateVendorInvoiceExpenses(dtos.ToArray, DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If

        MergeDtos(rDtos)
    End Sub

    Public Sub MergeDtos(dtoList As dtoVendorInvoiceExpense())
        For Each dto In dtoList
            With dto
                ' A deleted result only drops its entry from DeletedItems; any other result
                ' refreshes the item with the same GUID, or adds a new one when none matches.
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With

        Next


    End Sub

    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As VendorInvoiceExpense
        Dim match As VendorInvoiceExpense = Nothing
        ' The first item with this GUID wins; with no match, a new item without defaults is
        ' appended.
        Dim l = (From s In Me Where (s.DtoGUID = g) Select s)
        If l IsNot Nothing AndAlso l.Count > 0 Then
            match = l(0)
        Else
            match = Me.NewVendorInvoiceExpense(False)
        End If

        Return match
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Scans from the end and stops at the first hit, so only one entry with this GUID is
        ' removed.
        For i As Int32 = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems.Item(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next

    End Sub


#End Region

#Region "Parent Relationship properties\methods"

    Private m_ParentVendorInvoice As VendorInvoice


#End Region

End Class
