' Holds a bindable list of inventory locator rows and moves them to and from a data service as
' DTOs. Each load clears the list, fetches DTOs by query or by id, and wraps each one in a new
' row. It then fills in committed and on-order quantities from five SQL aggregates that run in
' parallel. Update sends changed, inserted and deleted rows in one call and merges the returned
' DTOs back by GUID. Every service call goes to EmitterDataService when the DataManager has one;
' otherwise it goes to DataService, which is closed afterwards even when the call throws.
Imports PosCommon
Imports System.ComponentModel
Imports System.Threading.Tasks
Imports GalriVik

Public Class V_InventoryLocatorCollection
    Inherits BindingListView(Of V_InventoryLocator)


    ''' <summary>
    ''' Its DataQuery is what LoadDataUsingQueryAsync sends to the service, so callers set filters
    ''' here before loading.
    ''' </summary>
    Private m_QueryHelper As New V_InventoryLocatorQueryHelper
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' The parameterless constructor leaves this Nothing. Update, both loads and RunQuery
    ''' dereference it, so a collection built that way must not call them.
    ''' </summary>
    Private m_DataManager As DataManager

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
    ''' Rows added through the binding machinery, such as a grid's new row, get a fresh GUID and
    ''' defaults like any row a caller creates.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_InventoryLocator()
    End Function

    Public Function NewV_InventoryLocator() As V_InventoryLocator
        Return NewV_InventoryLocator(True)
    End Function

    ''' <summary>
    ''' Passing False skips the new GUID and the defaults; the load and merge paths do that because
    ''' LoadDataFromDto fills the row right afterwards. Either way the row is linked to this list
    ''' through ParentList and appended.
    ''' </summary>
    Public Function NewV_InventoryLocator(ByVal LoadDefaults As Boolean) As V_InventoryLocator
        Dim V As New V_InventoryLocator
        V.ParentList = Me

        If LoadDefaults = True Then
            V.DtoGUID = Guid.NewGuid
            V.LoadDefaults()
        End If

        MyBase.Add(V)
        Return V
    End Function

    Public ReadOnly Property Query() As V_InventoryLocatorQueryHelper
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

    Public Overrides Sub Update()
        ' Collects DTOs for rows that have changes or are marked inserted, then those for rows
        ' held in DeletedItems, so one service call carries all three kinds.
        Dim UpdateList As New List(Of dtoV_InventoryLocator)
        UpdateList.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto))
        UpdateList.AddRange((From dBo In DeletedItems Select dBo.GetDto))

        Dim responseDtos As dtoV_InventoryLocator()

        If m_DataManager.EmitterDataService IsNot Nothing Then
            ' The emitter's result is turned into an array with ToArray, while DataService returns
            ' the array itself.
            responseDtos = m_DataManager.EmitterDataService.UpdateV_InventoryLocators(UpdateList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            With m_DataManager.DataService
                Try
                    responseDtos = .UpdateV_InventoryLocators(UpdateList.ToArray, m_DataManager.UserAuth)
                Finally
                    ' Closed in Finally so the service is released even when the update throws; in
                    ' that case the exception propagates and nothing is merged.
                    .Close()
                End Try
            End With
        End If

        ' Merging applies the service's returned state to matching rows and drops deletions the
        ' service reported back.
        MergeDtos(responseDtos)
    End Sub

    Public Sub MergeDtos(ByVal dtoList As dtoV_InventoryLocator())

        ' A DTO whose GUID matches no row produces a new row appended to the list, so rows
        ' returned by the service that the list did not hold are added rather than lost.
        For Each dto As dtoV_InventoryLocator In dtoList
            With dto
                If .IsDeleted Then
                    'If the DTO represents a deleted item then remove matching items from the respective Deleted collections
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    'Locate matching entry (if any) in self and\or children and load with DTO data
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next

    End Sub

    ''' <summary>
    ''' Returns the first row whose DtoGUID equals g, so with duplicate GUIDs only that first one is
    ''' refreshed. With no match it appends a new row without defaults and leaves the caller to fill
    ''' it, as MergeDtos does.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_InventoryLocator
        Dim Result As V_InventoryLocator = Nothing

        Dim qry = From s As V_InventoryLocator In Me Where s.DtoGUID = g Select s

        If qry IsNot Nothing AndAlso qry.Count > 0 Then
            Result = qry(0)
        Else
            Result = Me.NewV_InventoryLocator(False)
        End If

        Return Result
    End Function

    ''' <summary>
    ''' Scans from the end and stops at the first hit, so with duplicate GUIDs only the
    ''' last-positioned entry is removed. An unknown GUID leaves DeletedItems unchanged.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For i As Integer = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' The copy shares this list's DataManager and receives each row's GetClone result through Add,
    ''' so no new GUIDs or defaults are made. It starts with its own new query helper and an empty
    ''' order-by value.
    ''' </summary>
    Public Function GetClone() As V_InventoryLocatorCollection
        Dim Result As New V_InventoryLocatorCollection(m_DataManager)
        For Each m As V_InventoryLocator In Me
            Result.Add(m.GetClone)
        Next
        Return Result
    End Function

    Public Async Function LoadDataUsingQueryAsync() As Task


        ' Clearing before the fetch means a failed fetch leaves the list empty rather than holding
        ' the previous rows.
        Me.ClearItems()

        Dim responseDtos As dtoV_InventoryLocator()

        If m_DataManager.EmitterDataService IsNot Nothing Then
            responseDtos = m_DataManager.EmitterDataService.GetV_InventoryLocators(
                Me.Query.DataQuery,
                m_DataManager.UserAuth).ToArray
        Else
            With m_DataManager.DataService
                Try
                    responseDtos = .GetV_InventoryLocators(
                        Me.Query.DataQuery,
                        m_DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If

        For Each dto As dtoV_InventoryLocator In responseDtos
            Me.NewV_InventoryLocator(False).LoadDataFromDto(dto)
        Next


        ' The service fetch above runs synchronously on the caller's thread; only the quantity
        ' lookups are awaited.
        Await LoadCalculatedFields()


    End Function

    Public Async Function LoadDataWithDetailsAsync(ByVal Id As Decimal) As Task


        Me.ClearItems()

        Dim responseDtos As dtoV_InventoryLocator()

        If m_DataManager.EmitterDataService IsNot Nothing Then
            responseDtos = m_DataManager.EmitterDataService.GetV_InventoryLocatorWithDetails(
                Id,
                m_DataManager.UserAuth).ToArray
        Else
            With m_DataManager.DataService
                Try
                    ' Convert.ToInt32 rounds a fractional Id to the nearest even integer (2.5
                    ' becomes 2) and throws OverflowException outside the Int32 range, while the
                    ' emitter path receives the Decimal unchanged.
                    responseDtos = .GetV_InventoryLocatorWithDetails(
                        Convert.ToInt32(Id),
                        m_DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If

        For Each dto As dtoV_InventoryLocator In responseDtos
            Me.NewV_InventoryLocator(False).LoadDataFromDto(dto)
        Next


        Await LoadCalculatedFields()


    End Function


    ''' <summary>
    ''' Adds committed invoice quantity to Invoice_Qty and open purchase quantity to Order_Qty for
    ''' the loaded rows, taking only query results whose Item_ID and Warehouse_ID both match the
    ''' row.
    ''' </summary>
    Private Async Function LoadCalculatedFields() As Task

        If Me.Count > 0 Then

            Dim WarehouseIds As String = ""
            Dim ItemIds As String = ""

            ' Builds comma-separated id lists for the SQL IN clauses, skipping zero or
            ' negative ids. An id is skipped when it is already an entry in the list: the list
            ' searched starts with a comma, so ",15," does not count as holding 5.
            For Each v In Me
                If v.Item_ID > 0 Then
                    If Not ("," + ItemIds).Contains("," + v.Item_ID.ToString + ",") Then
                        ItemIds += v.Item_ID.ToString + ","
                    End If
                End If
                If v.Warehouse_ID > 0 Then
                    If Not ("," + WarehouseIds).Contains("," + v.Warehouse_ID.ToString + ",") Then
                        WarehouseIds += v.Warehouse_ID.ToString + ","
                    End If
                End If
            Next

            If ItemIds <> String.Empty Then
                ' Drops the trailing comma, e.g. "5,15," becomes "5,15".
                ItemIds = ItemIds.Remove(ItemIds.LastIndexOf(","))
            End If

            If WarehouseIds <> String.Empty Then
                WarehouseIds = WarehouseIds.Remove(WarehouseIds.LastIndexOf(","))
            End If
            ' With no item or no warehouse the IN lists would be empty, which is not valid SQL.
            If ItemIds = String.Empty OrElse WarehouseIds = String.Empty Then
                ' Returning here leaves every row's quantities as LoadDataFromDto set them.
                Return
            End If

            ' Committed quantity of kit components: invoice line quantity times the kit's
            ' component quantity, for the kit rows tied to that invoice line. For example, 3 kits
            ' on invoice with 2 per kit gives 6. Only invoices whose status has
            ' Affects_Committed_Qty_YN = 'Y' count.
            Dim onInvoiceKitQueryStr As String = "
                SELECT Kit.Kit_Item_ID AS Item_ID, Warehouse_Location.Warehouse_ID, SUM(Invoice_Dtl.Qty_NR * Kit.Qty_NR) AS Qty_NR
                FROM   Invoice
                       INNER JOIN Invoice_Dtl ON Invoice.Invoice_ID = Invoice_Dtl.Invoice_ID
                       INNER JOIN Warehouse_Location ON Invoice_Dtl.Location_ID = Warehouse_Location.Warehouse_Location_ID
                       INNER JOIN Kit ON Invoice_Dtl.Item_ID = Kit.Item_ID
                WHERE  Invoice.Ref_Invoice_Sts_CD IN (SELECT Ref_Invoice_Sts_CD FROM Ref_Invoice_Sts WHERE Affects_Committed_Qty_YN = 'Y')
                       AND Invoice_Dtl.Activ_YN = 'Y'
                       AND Kit.Activ_YN = 'Y'
                       AND Warehouse_Location.Warehouse_ID IN (" + WarehouseIds + ")
                       AND Kit.Kit_Item_ID IN (" + ItemIds + ")
                       AND Kit.Invoice_Dtl_ID = Invoice_Dtl.Invoice_Dtl_ID
                GROUP BY Kit.Kit_Item_ID, Warehouse_ID
                ORDER BY Kit.Kit_Item_ID ASC;"

            ' Unlike the kit query, which takes the kit rows tied to their invoice line, this
            ' takes kit rows with no Invoice_Dtl_ID, for invoice lines that no Kit row references.
            Dim onInvoiceKitStockQueryStr As String = "
                SELECT Kit.Kit_Item_ID AS Item_ID, Warehouse_Location.Warehouse_ID, SUM(Invoice_Dtl.Qty_NR * Kit.Qty_NR) AS Qty_NR
                FROM   Invoice
                       INNER JOIN Invoice_Dtl ON Invoice.Invoice_ID = Invoice_Dtl.Invoice_ID
                       INNER JOIN Warehouse_Location ON Invoice_Dtl.Location_ID = Warehouse_Location.Warehouse_Location_ID
                       INNER JOIN Kit ON Invoice_Dtl.Item_ID = Kit.Item_ID
                WHERE  Invoice.Ref_Invoice_Sts_CD IN (SELECT Ref_Invoice_Sts_CD FROM Ref_Invoice_Sts WHERE Affects_Committed_Qty_YN = 'Y')
                       AND Invoice_Dtl.Activ_YN = 'Y'
                       AND Kit.Activ_YN = 'Y'
                       AND Warehouse_Location.Warehouse_ID IN (" + WarehouseIds + ")
                       AND Kit.Kit_Item_ID IN (" + ItemIds + ")
                       AND Kit.Invoice_Dtl_ID IS NULL
                       AND Invoice_Dtl.Invoice_Dtl_ID NOT IN (SELECT Invoice_Dtl_ID FROM Kit WHERE ISNULL(Invoice_Dtl_ID, 0) > 0)
                GROUP BY Kit.Kit_Item_ID, Warehouse_ID
                ORDER BY Kit.Kit_Item_ID ASC;"

            ' Committed quantity of items sold directly: the sum of active invoice line quantities
            ' per item and warehouse, under the same invoice status filter as the two kit queries.
            Dim onInvoiceStockQueryStr As String = "
                SELECT Invoice_Dtl.Item_ID, Warehouse_Location.Warehouse_ID, SUM(Invoice_Dtl.Qty_NR) AS Qty_NR
                FROM   Invoice
                       INNER JOIN Invoice_Dtl ON Invoice.Invoice_ID = Invoice_Dtl.Invoice_ID
                       INNER JOIN Warehouse_Location ON Invoice_Dtl.Location_ID = Warehouse_Location.Warehouse_Location_ID
                WHERE  Invoice.Ref_Invoice_Sts_CD IN (SELECT Ref_Invoice_Sts_CD FROM Ref_Invoice_Sts WHERE Affects_Committed_Qty_YN = 'Y')
                       AND Invoice_Dtl.Activ_YN = 'Y'
                       AND Warehouse_Location.Warehouse_ID IN (" + WarehouseIds + ")
                       AND Invoice_Dtl.Item_ID IN (" + ItemIds + ")
                GROUP BY Invoice_Dtl.Item_ID, Warehouse_ID
                ORDER BY Invoice_Dtl.Item_ID ASC;"


            ' Open purchase quantity for the items themselves: ordered minus received on active
            ' lines of ORDERED or BACKORDERED purchase orders. A line for 10 with 4 received
            ' leaves 6; the left join counts a line with no receipts as 0 received.
            Dim onOrderKitQueryStr As String = "
                SELECT t.Item_ID, t.Warehouse_ID, SUM(ISNULL(t.Qty_NR,0)) - SUM(ISNULL(t5.Qty_NR, 0)) AS Qty_NR
                FROM   dbo.PO_Detail AS t 
						INNER JOIN dbo.PO_Header AS t2 ON t.PO_ID = t2.PO_ID 
						LEFT OUTER JOIN (SELECT PO_Dtl_ID, SUM(Qty_NR) AS Qty_NR FROM dbo.Inventory_Receive_Dtl GROUP BY PO_Dtl_ID) AS t5 ON t5.PO_Dtl_ID = t.PO_Detail_ID
                WHERE t.Item_ID IN (" + ItemIds + ")
						AND t.Warehouse_ID IN (" + WarehouseIds + ")
						AND t.Activ_YN = 'Y' 
						AND (t2.Ref_PO_Sts_CD = 'ORDERED' OR t2.Ref_PO_Sts_CD = 'BACKORDERED')
                GROUP BY t.Item_ID, t.Warehouse_ID
                ORDER BY t.Item_ID ASC"

            ' Open purchase quantity of kit components: each open PO line for a kit item
            ' contributes its unreceived quantity times the component's per-kit quantity. A line
            ' for 10 kits with 4 received and 2 of the component per kit gives (10 - 4) * 2 = 12.
            Dim onOrderStockStr As String = "
                SELECT t.Kit_Item_ID AS Item_ID, t3.Warehouse_ID, SUM((t3.Qty_NR - ISNULL(t5.Qty_NR, 0)) * t.Qty_NR) AS Qty_NR
                FROM   dbo.Kit AS t 
						INNER      JOIN dbo.PO_Detail AS t3 ON t.Item_ID = t3.Item_ID 
						INNER      JOIN dbo.PO_Header AS t2 ON t3.PO_ID = t2.PO_ID 
						LEFT OUTER JOIN (SELECT PO_Dtl_ID, SUM(Qty_NR) AS Qty_NR FROM dbo.Inventory_Receive_Dtl GROUP BY PO_Dtl_ID) AS t5 ON t5.PO_Dtl_ID = t3.PO_Detail_ID
                WHERE t.Kit_Item_ID IN (" + ItemIds + ")
						AND t3.Warehouse_ID IN (" + WarehouseIds + ")
						AND t.Activ_YN = 'Y' 
						AND t3.Activ_YN = 'Y' 
						AND (t2.Ref_PO_Sts_CD = 'ORDERED' OR t2.Ref_PO_Sts_CD = 'BACKORDERED')
                GROUP BY t.Kit_Item_ID, t3.Warehouse_ID
                ORDER BY t.Kit_Item_ID ASC"


            ' All five queries start on the thread pool before the first Await, so they run
            ' concurrently. Each runs through its own collection, and all of them share
            ' m_DataManager.
            Dim onInvoiceKitTask As Task(Of V_OnInvoiceQtyCollection) = Task.Run(Function() Me.RunQuery(onInvoiceKitQueryStr))
            Dim onInvoiceKitStockTask As Task(Of V_OnInvoiceQtyCollection) = Task.Run(Function() Me.RunQuery(onInvoiceKitStockQueryStr))
            Dim onInvoiceStockTask As Task(Of V_OnInvoiceQtyCollection) = Task.Run(Function() Me.RunQuery(onInvoiceStockQueryStr))
            Dim onOrderKitTask As Task(Of V_OnInvoiceQtyCollection) = Task.Run(Function() Me.RunQuery(onOrderKitQueryStr))
            Dim onOrderStockTask As Task(Of V_OnInvoiceQtyCollection) = Task.Run(Function() Me.RunQuery(onOrderStockStr))

            ' The order of these Awaits does not matter. An exception from any query surfaces at
            ' its Await and skips the matching below.
            Dim onInvoiceStockCol As V_OnInvoiceQtyCollection = Await onInvoiceStockTask
            Dim onInvoiceKitStockCol As V_OnInvoiceQtyCollection = Await onInvoiceKitStockTask
            Dim onInvoiceKitCol As V_OnInvoiceQtyCollection = Await onInvoiceKitTask
            Dim onOrderKitCol As V_OnInvoiceQtyCollection = Await onOrderKitTask
            Dim onOrderStockCol As V_OnInvoiceQtyCollection = Await onOrderStockTask

            ' Each result set is sorted by Item_ID ascending, so each inner loop stops at the
            ' first result past the current row's item; the rows of this collection need not be
            ' sorted. A row with no match keeps its current quantity. Otherwise a Nothing quantity
            ' starts at 0, e.g. direct sales of 4 plus kit usage of 6 gives an Invoice_Qty of 10.
            For Each v In Me

                'Invoice Qty
                For Each i In onInvoiceStockCol
                    If i.Item_ID = v.Item_ID AndAlso i.Warehouse_ID = v.Warehouse_ID Then
                        If v.Invoice_Qty Is Nothing Then v.Invoice_Qty = 0
                        v.Invoice_Qty += i.Qty_NR
                    End If
                    If i.Item_ID > v.Item_ID Then
                        Exit For
                    End If
                Next
                For Each i In onInvoiceKitStockCol
                    If i.Item_ID = v.Item_ID AndAlso i.Warehouse_ID = v.Warehouse_ID Then
                        If v.Invoice_Qty Is Nothing Then v.Invoice_Qty = 0
                        v.Invoice_Qty += i.Qty_NR
                    End If
                    If i.Item_ID > v.Item_ID Then
                        Exit For
                    End If
                Next
                For Each i In onInvoiceKitCol
                    If i.Item_ID = v.Item_ID AndAlso i.Warehouse_ID = v.Warehouse_ID Then
                        If v.Invoice_Qty Is Nothing Then v.Invoice_Qty = 0
                        v.Invoice_Qty += i.Qty_NR
                    End If
                    If i.Item_ID > v.Item_ID Then
                        Exit For
                    End If
                Next
                ' Order_Qty sums the items' own open purchase quantity and the kit-component
                ' quantity from onOrderStockCol.
                For Each i In onOrderKitCol
                    If i.Item_ID = v.Item_ID AndAlso i.Warehouse_ID = v.Warehouse_ID Then
                        If v.Order_Qty Is Nothing Then v.Order_Qty = 0
                        v.Order_Qty += i.Qty_NR
                    End If
                    If i.Item_ID > v.Item_ID Then
                        Exit For
                    End If
                Next
                For Each i In onOrderStockCol
                    If i.Item_ID = v.Item_ID AndAlso i.Warehouse_ID = v.Warehouse_ID Then
                        If v.Order_Qty Is Nothing Then v.Order_Qty = 0
                        v.Order_Qty += i.Qty_NR
                    End If
                    If i.Item_ID > v.Item_ID Then
                        Exit For
                    End If
                Next
            Next

        End If
    End Function

    ''' <summary>
    ''' Runs one raw SELECT by putting the text into a new V_OnInvoiceQtyCollection's query and
    ''' loading it. Nothing is awaited here, so the work finishes before the task is returned.
    ''' </summary>
    Private Async Function RunQuery(ByVal queryStr As String) As Task(Of V_OnInvoiceQtyCollection)

        Dim col As New V_OnInvoiceQtyCollection(m_DataManager)
        col.Query.DataQuery.SelectStr = queryStr
        col.LoadDataUsingQuery()

        Return col

    End Function


End Class
