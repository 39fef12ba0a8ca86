' Keeps a bindable list of purchase orders in step with the data service. Loads clear the list and
' rebuild it from service DTOs. Update sends the changed, inserted and deleted orders and folds
' the reply back in through MergeDtos, which matches items by DtoGUID. Service calls prefer
' EmitterDataService when it is set and otherwise use DataService, which is closed in a Finally
' block. CopyPo combines GetClone and Update to save copies of the listed orders as new open
' orders.
Imports PosCommon
Imports GalriVik

Public Class PurchaseOrderCollection
    Inherits BindingListView(Of PurchaseOrder)

    Private m_QueryHelper As New PurchaseOrderQueryHelper
    Private m_OrderByField As String = ""

    Private m_DataManager As DataManager

    Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub


    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Sends the binding list's add-new, such as a grid's new row, through NewPurchaseOrder, so
    ''' those rows get a fresh GUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewPurchaseOrder()
    End Function

    Public Function NewPurchaseOrder() As PurchaseOrder
        Return NewPurchaseOrder(True)
    End Function

    ''' <summary>
    ''' Every new item points at this list and is appended to it. Load and merge paths pass False,
    ''' so the item gets no GUID and no defaults, and its state comes only from LoadDataFromDto.
    ''' </summary>
    Public Function NewPurchaseOrder(LoadDefaults As Boolean) As PurchaseOrder
        Dim o As New PurchaseOrder
        o.ParentList = Me
        If LoadDefaults Then
            o.DtoGUID = System.Guid.NewGuid
            o.LoadDefaults()
        End If
        Me.Add(o)
        Return o
    End Function

    Public ReadOnly Property Query As PurchaseOrderQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal Value As String)
            m_OrderByField = Value
        End Set
    End Property

    ''' <summary>
    ''' Clears the list first, so repeated calls replace its contents rather than adding to them.
    ''' The fallback service is closed even if the call throws.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Dim ml As PurchaseOrder
        ClearItems()
        Dim dtoList As dtoPurchaseOrder()

        Dim svc = m_DataManager.EmitterDataService
        If svc IsNot Nothing Then
            dtoList = svc.GetPurchaseOrders(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim s = m_DataManager.DataService
            Try
                dtoList = s.GetPurchaseOrders(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                s.Close()
            End Try
        End If

        For Each dto As dtoPurchaseOrder In dtoList
            ml = NewPurchaseOrder(False)
            ml.LoadDataFromDto(dto)
        Next

    End Sub

    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Dim ml As PurchaseOrder
        ClearItems()
        Dim dtoList As dtoPurchaseOrder()
        Dim svc = m_DataManager.EmitterDataService
        If svc IsNot Nothing Then
            dtoList = svc.GetPurchaseOrderWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim s = m_DataManager.DataService
            Try
                dtoList = s.GetPurchaseOrderWithDetails(Id, m_DataManager.UserAuth)
            Finally
                s.Close()
            End Try
        End If


        For Each dto As dtoPurchaseOrder In dtoList
            ml = NewPurchaseOrder(False)
            ml.LoadDataFromDto(dto)
        Next

    End Sub


    ''' <summary>
    ''' Sends only orders that have changes or are marked inserted, plus every item in DeletedItems.
    ''' It then merges the reply, so returned values land on the matching items and confirmed
    ''' deletions leave DeletedItems.
    ''' </summary>
    Public Overrides Sub Update()
        Dim l As New List(Of dtoPurchaseOrder)
        l.AddRange(From s In Me Where (s.HasChanges Or s.IsInserted) Select s.GetDto)
        l.AddRange(From dBo In DeletedItems Select dBo.GetDto)
        Dim dtoList As dtoPurchaseOrder()
        Dim svc = m_DataManager.EmitterDataService
        If svc IsNot Nothing Then
            dtoList = svc.UpdatePurchaseOrders(l.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim s = m_DataManager.DataService
            Try
                dtoList = s.UpdatePurchaseOrders(l.ToArray, m_DataManager.UserAuth)
            Finally
                s.Close()
            End Try

        End If


        MergeDtos(dtoList)
    End Sub

    Public Function PrepareUpdate() As List(Of dtoPurchaseOrder)
        Dim l As New List(Of dtoPurchaseOrder)
        l.AddRange(From s In Me Where (s.HasChanges Or s.IsInserted) Select s.GetDto)
        l.AddRange(From dBo In DeletedItems Select dBo.GetDto)
        Return l
    End Function

    ''' <summary>
    ''' Always uses DataService, never the emitter. It returns the reply without merging it, so the
    ''' list keeps its earlier state unless the caller passes the result to MergeDtos.
    ''' </summary>
    Public Function UpdateNoReload(UpdateList As List(Of dtoPurchaseOrder)) As dtoPurchaseOrder()
        Dim s = m_DataManager.DataService

        Dim dtoList As PosCommon.dtoPurchaseOrder() = Nothing
        Try
            dtoList = s.UpdatePurchaseOrders(UpdateList.ToArray, m_DataManager.UserAuth)
        Finally
            s.Close()
        End Try
        Return dtoList
    End Function

    Public Overrides Sub ForceUpdate()
        Dim l As New List(Of dtoPurchaseOrder)
        l.AddRange(From s In Me Where (s.HasChanges Or s.IsInserted) Select s.GetDto)
        l.AddRange(From dBo In DeletedItems Select dBo.GetDto)
        Dim ds = m_DataManager.DataService
        Dim dtoList As PosCommon.dtoPurchaseOrder() = Nothing
        Try
            dtoList = ds.UpdatePurchaseOrdersForce(l.ToArray, m_DataManager.UserAuth)
        Finally
            ds.Close()
        End Try

        MergeDtos(dtoList)
    End Sub


    ''' <summary>
    ''' A deleted DTO only drops its entry from DeletedItems. Every other DTO is loaded into the
    ''' item with the same DtoGUID, or into a new appended item when there is no match.
    ''' </summary>
    Public Sub MergeDtos(dtoList As dtoPurchaseOrder())
        For Each dto As dtoPurchaseOrder In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Returns the first item whose DtoGUID equals g. With no match it appends an item without
    ''' defaults, so the result is always an item in this list.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(g As System.Guid) As PurchaseOrder
        Dim ml As PurchaseOrder = Nothing

        Dim result = From s In Me Where s.DtoGUID = g Select s

        If result IsNot Nothing AndAlso result.Count > 0 Then
            ml = result(0)
        Else
            ml = NewPurchaseOrder(False)
        End If

        Return ml
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As System.Guid)
        ' Scans from the end and stops at the first match, so only one entry per GUID is removed.
        For i As Integer = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub

    Public Function GetClone() As PurchaseOrderCollection
        Dim tc As New PurchaseOrderCollection(m_DataManager)
        For Each t As PurchaseOrder In Me
            tc.Add(t.GetClone)
        Next
        Return tc
    End Function

    Public Function CopyPo() As PurchaseOrderCollection
        Dim tc As New PurchaseOrderCollection(m_DataManager)
        tc.NewPurchaseOrder()

        tc = Me.GetClone

        ' Pairs each copy with its source by index, which works because GetClone added the items
        ' in the same order. Each copy gets its own cloned detail list.
        For p As Integer = 0 To Me.Count - 1
            tc.Item(p).PurchaseOrderDtls = Me.Item(p).PurchaseOrderDtls.GetClone
        Next

        ' LoadDefaults runs first, so the number, status, date and cleared PO_ID set after it take
        ' precedence over the defaults.
        For Each p As PurchaseOrder In tc

            p.ParentList = tc
            p.DtoGUID = System.Guid.NewGuid
            p.LoadDefaults()
            ' One DataService is opened and closed per order, so copying three orders makes three
            ' GetNextPONum calls.
            Dim s = m_DataManager.DataService
            Dim n As Integer = Nothing
            Try
                n = s.GetNextPONum(m_DataManager.UserAuth)
                p.PO_No_TX = n
            Finally
                s.Close()
            End Try
            p.PO_ID = Nothing
            p.Ref_PO_Sts_CD = "OPEN"
            p.PO_DT = Today
            ' Details get new GUIDs and cleared IDs, and they point at the copy's detail list
            ' instead of the source's.
            For Each d As PurchaseOrderDtl In p.PurchaseOrderDtls
                d.ParentList = p.PurchaseOrderDtls
                d.DtoGUID = System.Guid.NewGuid
                d.PO_Detail_ID = Nothing
            Next
        Next


        ' Saves the copies through tc's own Update, which merges the reply into tc before tc is
        ' returned.
        tc.Update()

        Return tc
    End Function


End Class
