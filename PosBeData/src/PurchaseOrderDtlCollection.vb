' Holds purchase order detail lines as a bindable list synced with the data service. It uses the
' same load, update and GUID-based merge flow as the order collection. The DataManager comes
' either from the constructor or, for a list owned by an order, from that order's parent
' collection each time it is read. GetCost and MaxSortOrder read values from the loaded lines.
Imports PosCommon
Imports GalriVik

Public Class PurchaseOrderDtlCollection
    Inherits BindingListView(Of PurchaseOrderDtl)

    Private m_QueryHelper As New PurchaseOrderDtlQueryHelper
    Private m_OrderByField As String = ""

    Private m_DataManager As DataManager
    Private m_ParentPurchaseOrder As PurchaseOrder

    Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' A list built from an order stores no DataManager of its own, so the DataManager property
    ''' resolves it through that order.
    ''' </summary>
    Sub New(parentO As PurchaseOrder)
        m_ParentPurchaseOrder = parentO
    End Sub

    Sub New()

    End Sub

    ''' <summary>
    ''' Looked up on each access, so it always reflects the parent order's current ParentList.
    ''' </summary>
    Public ReadOnly Property DataManager As DataManager
        Get
            If m_DataManager Is Nothing Then
                Return m_ParentPurchaseOrder.ParentList.DataManager
            Else
                Return m_DataManager
            End If
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return NewPurchaseOrderDtl()
    End Function

    Public Function NewPurchaseOrderDtl() As PurchaseOrderDtl
        Return NewPurchaseOrderDtl(True)
    End Function

    ''' <summary>
    ''' Load and merge paths pass False. The line then gets no GUID and no defaults, and its state
    ''' comes from LoadDataFromDto.
    ''' </summary>
    Public Function NewPurchaseOrderDtl(LoadDefaults As Boolean) As PurchaseOrderDtl
        Dim o As New PurchaseOrderDtl
        o.ParentList = Me
        If LoadDefaults Then
            o.DtoGUID = System.Guid.NewGuid
            o.LoadDefaults()
        End If
        Me.Add(o)
        Return o
    End Function

    Public ReadOnly Property Query As PurchaseOrderDtlQueryHelper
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
    ''' Replaces the list's contents with the query results. It reads DataManager for each call, so
    ''' an order-owned list needs a parent whose ParentList is set.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Dim ml As PurchaseOrderDtl
        ClearItems()
        Dim dtoList As dtoPurchaseOrderDtl()
        Dim svc = DataManager.EmitterDataService
        If svc IsNot Nothing Then
            dtoList = svc.GetPurchaseOrderDtls(Query.DataQuery, DataManager.UserAuth).ToArray
        Else
            Dim s = DataManager.DataService
            Try
                dtoList = s.GetPurchaseOrderDtls(Query.DataQuery, DataManager.UserAuth)
            Finally
                s.Close()
            End Try
        End If

        For Each dto As dtoPurchaseOrderDtl In dtoList
            ml = NewPurchaseOrderDtl(False)
            ml.LoadDataFromDto(dto)
        Next

    End Sub

    ''' <summary>
    ''' Same flow as LoadDataUsingQuery, but the lines are fetched by Id.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Dim ml As PurchaseOrderDtl
        ClearItems()
        Dim dtoList As dtoPurchaseOrderDtl()
        Dim svc = DataManager.EmitterDataService
        If svc IsNot Nothing Then
            dtoList = svc.GetPurchaseOrderDtlWithDetails(Id, DataManager.UserAuth).ToArray
        Else
            Dim s = DataManager.DataService
            Try
                dtoList = s.GetPurchaseOrderDtlWithDetails(Id, DataManager.UserAuth)
            Finally
                s.Close()
            End Try
        End If


        For Each dto As dtoPurchaseOrderDtl In dtoList
            ml = NewPurchaseOrderDtl(False)
            ml.LoadDataFromDto(dto)
        Next

    End Sub

    ''' <summary>
    ''' Sends the changed or inserted lines plus DeletedItems, then merges the reply by DtoGUID.
    ''' </summary>
    Public Overrides Sub Update()
        Dim l As New List(Of dtoPurchaseOrderDtl)
        l.AddRange(From s In Me Where (s.HasChanges Or s.IsInserted) Select s.GetDto)
        l.AddRange(From dBo In DeletedItems Select dBo.GetDto)
        Dim dtoList As dtoPurchaseOrderDtl()
        Dim svc = DataManager.EmitterDataService
        If svc IsNot Nothing Then
            dtoList = svc.UpdatePurchaseOrderDtls(l.ToArray, DataManager.UserAuth).ToArray
        Else
            Dim s = DataManager.DataService
            Try
                dtoList = s.UpdatePurchaseOrderDtls(l.ToArray, DataManager.UserAuth)
            Finally
                s.Close()
            End Try

        End If


        MergeDtos(dtoList)
    End Sub

    ''' <summary>
    ''' A deleted DTO only leaves DeletedItems. Any other DTO updates the line with the same
    ''' DtoGUID, or is appended as a new line.
    ''' </summary>
    Public Sub MergeDtos(dtoList As dtoPurchaseOrderDtl())
        For Each dto As dtoPurchaseOrderDtl In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(g As System.Guid) As PurchaseOrderDtl
        Dim ml As PurchaseOrderDtl = Nothing

        Dim result = From s In Me Where s.DtoGUID = g Select s

        If result IsNot Nothing AndAlso result.Count > 0 Then
            ml = result(0)
        Else
            ml = NewPurchaseOrderDtl(False)
        End If

        Return ml
    End Function

    ''' <summary>
    ''' Scans backward and stops after the first match, so one entry per GUID is removed.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(g As System.Guid)
        For i As Integer = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns the cost of the first line, in list order, that has this Item_ID and a nonzero cost,
    ''' or Nothing when no line qualifies. For example, lines (A, 0), (A, 5.5) and (A, 7) give 5.5
    ''' for A.
    ''' </summary>
    Public Function GetCost(Item_ID As String) As Decimal?

        For Each o In Me
            If o.Item_ID = Item_ID And o.Cost_NR <> 0 Then Return o.Cost_NR
        Next
        Return Nothing
    End Function

    Public Function GetClone() As PurchaseOrderDtlCollection
        ' The clone receives this list's own DataManager field and its parent order, so a clone of
        ' an order-owned list still finds its DataManager.
        Dim tc As New PurchaseOrderDtlCollection(m_DataManager)
        tc.m_ParentPurchaseOrder = m_ParentPurchaseOrder
        For Each t As PurchaseOrderDtl In Me
            tc.Add(t.GetClone)
        Next
        Return tc
    End Function


    ''' <summary>
    ''' Returns the highest non-null Sort_Order_NR, starting from 0. An empty list, or one with only
    ''' null or negative values, gives 0, and sort orders 3, null and 10 give 10.
    ''' </summary>
    Public ReadOnly Property MaxSortOrder() As Decimal

        Get
            Dim mSort As Decimal = 0
            For Each c As PurchaseOrderDtl In Items
                If c.Sort_Order_NR IsNot Nothing AndAlso c.Sort_Order_NR > mSort Then
                    mSort = CType(c.Sort_Order_NR, Decimal)
                End If
            Next
            Return mSort
        End Get

    End Property

End Class
