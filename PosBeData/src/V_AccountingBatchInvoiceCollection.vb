Imports GalriVik
Imports PosCommon

''' <summary>
''' Represents a collection of <see cref="V_AccountingBatchInvoice"/> objects.
''' </summary>
Public Class V_AccountingBatchInvoiceCollection
    Inherits BindingListView(Of V_AccountingBatchInvoice)

    Private m_QueryHelper As New V_AccountingBatchInvoiceQueryHelper
    Private m_OrderByField As String = ""

#Region "Constructors\Destructor\Initialization"

    ''' <summary>
    ''' Initializes a new collection with the specified <see cref="DataManager"/>
    ''' </summary>
    ''' <param name="dm">mDataManager used to initialize the collection.</param>
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Initializes a new collection with no data manager.
    ''' </summary>
    Public Sub New()
    End Sub


    ''' <summary>
    ''' Data manager used as source for new objects.
    ''' </summary>
    Private m_DataManager As DataManager
#End Region

#Region "Public Properties\Methods"

    ''' <summary>
    ''' Returns <see cref="DataManager"/> object used in this collection.
    ''' </summary>
    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ' Override this method so there's can be no chance of adding an entry with no 
    ' parent to an existing collection.
    Protected Overrides Function AddNewCore() As Object
        ' Rows added through data binding come here, so they get a new GUID and defaults like any
        ' other new item.
        Return NewV_AccountingBatchInvoice()
    End Function

    ''' <summary>
    ''' Adds a new item to this collection.
    ''' </summary>
    Public Function NewV_AccountingBatchInvoice() As V_AccountingBatchInvoice
        Return NewV_AccountingBatchInvoice(True)
    End Function

    ''' <summary>
    ''' Pass False when the item's data is loaded from a dto right after; it then gets no new GUID
    ''' and no defaults.
    ''' </summary>
    Public Function NewV_AccountingBatchInvoice(LoadDefaults As Boolean) As V_AccountingBatchInvoice
        Dim O As New V_AccountingBatchInvoice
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
    ''' Gets a <see cref="V_AccountingBatchInvoiceQueryHelper"/> object used to load this collection.
    ''' </summary>
    Public ReadOnly Property Query() As V_AccountingBatchInvoiceQueryHelper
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
        Dim dtoList As dtoV_AccountingBatchInvoice()
        Dim eds As EmitterDataService = m_DataManager.EmitterDataService
        ' A local emitter service is used when present; otherwise the remote data service is
        ' opened for this one call and then closed.
        If eds IsNot Nothing Then
            dtoList = eds.GetV_AccountingBatchInvoices(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim ws = m_DataManager.DataService
            Try
                dtoList = ws.GetV_AccountingBatchInvoices(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If
        For Each dto In dtoList
            Me.NewV_AccountingBatchInvoice(False).LoadDataFromDto(dto)
        Next


    End Sub

    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()
        Dim dtoList As dtoV_AccountingBatchInvoice()
        Dim eds As EmitterDataService = m_DataManager.EmitterDataService
        If eds IsNot Nothing Then
            dtoList = eds.GetV_AccountingBatchInvoiceWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim ws = m_DataManager.DataService
            Try
                dtoList = ws.GetV_AccountingBatchInvoiceWithDetails(Id, m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If
        For Each dto In dtoList
            Me.NewV_AccountingBatchInvoice(False).LoadDataFromDto(dto)
        Next


    End Sub

    Public Overrides Sub Update()
        Dim dtos As New List(Of dtoV_AccountingBatchInvoice)
        ' Inserted or changed items and all deleted items go to the service in one batch, and the
        ' returned dtos are merged back by GUID.
        dtos.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        dtos.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))
        Dim rDtos As dtoV_AccountingBatchInvoice()
        Dim eds As EmitterDataService = m_DataManager.EmitterDataService
        If eds IsNot Nothing Then
            rDtos = eds.UpdateV_AccountingBatchInvoices(dtos.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim ws = m_DataManager.DataService
            Try
                rDtos = ws.UpdateV_AccountingBatchInvoices(dtos.ToArray, m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If

        MergeDtos(rDtos)
    End Sub

    Public Sub MergeDtos(dtoList As dtoV_AccountingBatchInvoice())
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

    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_AccountingBatchInvoice
        Dim match As V_AccountingBatchInvoice = Nothing
        ' The first item with this GUID wins; with no match, a new item without defaults is
        ' appended.
        Dim l = (From s In Me Where (s.DtoGUID = g) Select s)
        If l IsNot Nothing AndAlso l.Count > 0 Then
            match = l(0)
        Else
            match = Me.NewV_AccountingBatchInvoice(False)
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

    ''' <summary>
    ''' Creates a new list with the same items as the original but using copy constructors.
    ''' Allows for returning a Copy of this collection that is untied to the original items in the collection.
    ''' Changes made to these items in the new collection will never change the original ones.
    ''' </summary>
    ''' <returns></returns>
    Public Function GetClone() As V_AccountingBatchInvoiceCollection
        ' The copy shares this DataManager but has its own fresh query helper and an empty
        ' order-by field.
        Dim newList As New V_AccountingBatchInvoiceCollection(m_DataManager)
        For Each o In Me
            newList.Add(o.GetClone)
        Next

        Return newList
    End Function

#End Region

End Class
