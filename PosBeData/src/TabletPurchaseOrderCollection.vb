''' <summary>
''' Mirrors a server-side set of TabletPurchaseOrder records in a bindable list. Two load methods
''' clear the list and rebuild it from DTOs fetched either through the DataManager's
''' EmitterDataService or, when that is absent, through a PosBeServiceClient closed in a Finally
''' block. Update collects DTOs for modified, inserted and deleted orders, submits them, and feeds
''' the returned DTOs to MergeDtos. MergeDtos reconciles them with existing items by DtoGUID. New
''' items are produced by NewTabletPurchaseOrder, which points each one's ParentList back here and
''' appends it.
''' </summary>
Public Class TabletPurchaseOrderCollection
    Inherits GalriVik.BindingListView(Of TabletPurchaseOrder)

    Private m_QueryHelper As New PosCommon.TabletPurchaseOrderQueryHelper
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' Source of EmitterDataService, DataService and UserAuth for all loading and saving. It is
    ''' Nothing after the parameterless constructor, so those calls need the constructor that takes
    ''' a DataManager.
    ''' </summary>
    Private m_DataManager As DataManager

#Region " Constructors "

    Public Sub New(ByVal dm As DataManager) ' constructor
        m_DataManager = dm
    End Sub

    Public Sub New() ' constructor
    End Sub

#End Region

#Region " Properties "

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

#End Region

#Region " Data Methods "

    ''' <summary>
    ''' Handles binding's request for a new row. The order returned is already in the list with a
    ''' new GUID and loaded defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewTabletPurchaseOrder()
    End Function

    Public Function NewTabletPurchaseOrder() As TabletPurchaseOrder
        Return NewTabletPurchaseOrder(True)
    End Function

    ''' <param name="LoadDefaults">Set to false if going to copy from another invoice.</param>
    Public Function NewTabletPurchaseOrder(ByVal LoadDefaults As Boolean) As TabletPurchaseOrder
        Dim o As New TabletPurchaseOrder
        ' we need to add ParentList since child object may need to traverse up the object hierarchy
        o.ParentList = Me
        If LoadDefaults Then
            ' assign new guid
            ' load defaults from dictionaries
            o.DtoGUID = System.Guid.NewGuid
            o.LoadDefaults()
        End If
        Add(o)
        Return o
    End Function

    Public ReadOnly Property Query() As PosCommon.TabletPurchaseOrderQueryHelper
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

    ''' <summary>
    ''' Discards current items and reloads those selected by Query.DataQuery. Set the query helper's
    ''' criteria before calling.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        ' clear existing collection
        MyBase.ClearItems()
        Dim dtoList As PosCommon.dtoTabletPurchaseOrder()
        ' When EmitterDataService is present the remote client is never created or closed. Its
        ' list reply is converted with ToArray to match the client's array result.
        Dim eds As EmitterDataService = Me.DataManager.EmitterDataService
        If eds IsNot Nothing Then
            dtoList = eds.GetTabletPurchaseOrders(Query.DataQuery, Me.DataManager.UserAuth).ToArray()
        Else
            Dim dss As PosBeServiceClient = Me.DataManager.DataService
            ' The client is closed whether or not GetTabletPurchaseOrders succeeds. On failure the
            ' error surfaces with the collection already emptied.
            Try
                dtoList = dss.GetTabletPurchaseOrders(Query.DataQuery, Me.DataManager.UserAuth)
            Finally
                dss.Close()
            End Try
        End If
        ' Orders are built without defaults, so nothing but the DTO shapes their state.
        For Each dto In dtoList
            NewTabletPurchaseOrder(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' Loads the order(s) for one Id, one item per returned DTO, after clearing the list.
    ''' </summary>
    Public Overloads Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        ' clear existing collection
        MyBase.ClearItems()
        Dim dtoList As PosCommon.dtoTabletPurchaseOrder()
        Dim eds As EmitterDataService = Me.DataManager.EmitterDataService
        If eds IsNot Nothing Then
            dtoList = eds.GetTabletPurchaseOrderWithDetails(Id, Me.DataManager.UserAuth).ToArray()
        Else
            Dim dss As PosBeServiceClient = Me.DataManager.DataService
            Try
                dtoList = dss.GetTabletPurchaseOrderWithDetails(Id, Me.DataManager.UserAuth)
            Finally
                dss.Close()
            End Try
        End If
        For Each dto In dtoList
            NewTabletPurchaseOrder(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' Example: orders P1 edited, P2 untouched, P3 just added, and P4 removed into DeletedItems.
    ''' P1, P3 and P4 go to UpdateTabletPurchaseOrders in that order, and P2 stays local.
    ''' </summary>
    Public Overrides Sub Update()
        ' skip update when there are no changes detected
        Dim dtoList As New List(Of PosCommon.dtoTabletPurchaseOrder)
        ' Or evaluates both HasChanges and IsInserted for every order, and either flag includes
        ' the order.
        dtoList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
        ' Removed orders are sent from the base DeletedItems list, behind the live ones.
        dtoList.AddRange(From dBo In DeletedItems Select dBo.GetDto)
        Dim dtoArr As PosCommon.dtoTabletPurchaseOrder()
        Dim eds As EmitterDataService = Me.DataManager.EmitterDataService
        If eds IsNot Nothing Then
            dtoArr = eds.UpdateTabletPurchaseOrders(dtoList.ToArray, Me.DataManager.UserAuth).ToArray()
        Else
            Dim dss As PosBeServiceClient = Me.DataManager.DataService
            Try
                dtoArr = dss.UpdateTabletPurchaseOrders(dtoList.ToArray, Me.DataManager.UserAuth)
            Finally
                dss.Close()
            End Try
        End If
        ' Applies the service's reply to this list in place.
        MergeDtos(dtoArr)
    End Sub

    ''' <summary>
    ''' With the Update example, a reply [P1', P3', P4 IsDeleted] refreshes P1 and P3 from their
    ''' echoes and removes P4 from DeletedItems. A non-deleted DTO with an unseen GUID adds a new
    ''' order.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoTabletPurchaseOrder())
        For Each dto In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    ' used for merging dtos
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As TabletPurchaseOrder
        Dim o As TabletPurchaseOrder = Nothing
        ' Finds existing orders whose DtoGUID equals g. The first one in list order wins if there
        ' are duplicates.
        Dim qry = From s In Me Where s.DtoGUID = g Select s
        If qry IsNot Nothing AndAlso qry.Count > 0 Then
            o = qry(0I)
        Else
            ' Nothing matched, so a blank order is appended for the caller to load.
            o = NewTabletPurchaseOrder(False)
        End If
        Return o
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        Dim i As Integer = 0I
        ' Walks DeletedItems from its last index and removes a single match before exiting. Later
        ' duplicates of that GUID, and unmatched GUIDs, are left as they are.
        For i = MyBase.DeletedItems.Count - 1I To 0I Step -1I
            Select Case MyBase.DeletedItems(i).DtoGUID
                Case g
                    MyBase.DeletedItems.RemoveAt(i)
                    Exit For
                Case Else
                    ' not found
            End Select
        Next
    End Sub

#End Region

#Region " Clone Methods "

    ''' <summary>
    ''' Builds a new collection bound to the same DataManager, holding a GetClone copy of each order
    ''' in the same order. The copies are appended with Add rather than NewTabletPurchaseOrder.
    ''' </summary>
    Public Function GetClone() As TabletPurchaseOrderCollection
        Dim oClone As New TabletPurchaseOrderCollection(m_DataManager)
        For Each f As TabletPurchaseOrder In Me
            oClone.Add(f.GetClone())
        Next
        Return oClone
    End Function

#End Region


End Class
