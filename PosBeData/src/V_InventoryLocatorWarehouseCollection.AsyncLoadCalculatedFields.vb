' Fills the calculated Invoice_Qty and Order_Qty fields of the loaded locator rows from five bulk
' SQL queries instead of one query per row. LoadCalculatedFields collects the distinct item and
' warehouse IDs of the loaded rows into comma lists. It then starts the five queries concurrently
' on the thread pool through RunQuery, waits for all of them, and adds each result's Qty_NR into
' the rows whose item and warehouse match. The two async loaders clear the list and fetch DTOs
' from the emitter service when the DataManager offers one, or else from the regular data service.
' They add a row per DTO and only then call LoadCalculatedFields, so the totals always refer to
' the freshly loaded rows.
Imports System.Threading.Tasks
Imports System.Collections.ObjectModel
Imports PosCommon
Imports GalriVik

Partial Public Class V_InventoryLocatorWarehouseCollection
    ''' <summary>
    ''' Runs synchronously on the calling thread: the raw SELECT replaces the collection's query
    ''' text and LoadDataUsingQuery fills it, so LoadCalculatedFields wraps each call in Task.Run to
    ''' overlap them. Every SELECT passed in aliases its columns to Item_ID, Warehouse_ID and
    ''' Qty_NR, the fields read back from V_OnInvoiceQty.
    ''' </summary>
    Private Function RunQuery(queryStr As String) As V_OnInvoiceQtyCollection
        Dim coll As New V_OnInvoiceQtyCollection(m_DataManager)

        coll.Query.DataQuery.SelectStr = queryStr

        coll.LoadDataUsingQuery()

        Return coll
    End Function

    Private Async Function LoadCalculatedFields() As Task
        ' An empty collection runs no queries and has nothing to fill.
        If Me.Count > 0 Then
            Dim Item_IDs As String = String.Empty
            Dim Warehouse_IDs As String = String.Empty

            'get a list of items and locations so that we can execute the bulk queries.
            'otherwise we're looking at tens of thousands of round trips to the server to execute queries for just one record at a time.
            For Each objC As V_InventoryLocatorWarehouse In Me
                ' Duplicate check: both the list and the candidate are wrapped in commas so only
                ' whole numbers match. With Item_IDs = "12,5,", testing 2 looks for ",2," in
                ' ",12,5," and finds none, while testing 5 finds ",5,". Null and non-positive IDs
                ' are left out of the IN lists.
                If objC.Item_ID.HasValue AndAlso objC.Item_ID > 0 AndAlso Not ("," & Item_IDs).Contains("," & objC.Item_ID.ToString() & ",") Then
                    Item_IDs += objC.Item_ID.ToString() + ","
                End If

                ' Same whole-number duplicate check, applied to warehouses.
                If objC.Warehouse_ID.HasValue AndAlso objC.Warehouse_ID > 0 AndAlso Not ("," & Warehouse_IDs).Contains("," & objC.Warehouse_ID.ToString() & ",") Then
                    Warehouse_IDs += objC.Warehouse_ID.ToString() + ","
                End If
            Next

            'strip the last comma out of the number lists
            If Item_IDs <> String.Empty Then
                ' Every ID was appended with a trailing comma, so removing from the last comma
                ' turns "12,5," into "12,5".
                Item_IDs = Item_IDs.Remove(Item_IDs.LastIndexOf(","))
            End If
            If Warehouse_IDs <> String.Empty Then
                Warehouse_IDs = Warehouse_IDs.Remove(Warehouse_IDs.LastIndexOf(","))
            End If
            ' With no item or no warehouse the IN lists would be empty, which is not valid SQL.
            If Item_IDs = String.Empty OrElse Warehouse_IDs = String.Empty Then
                Return
            End If

            'fire off the bulk queries
            Dim kitsOnInvoice As Task(Of V_OnInvoiceQtyCollection) = Task.Run(Function() RunQuery(vbCrLf &
                "                SELECT Kit.Kit_Item_ID AS Item_ID, Warehouse_Location.Warehouse_ID, SUM(Invoice_Dtl.Qty_NR * Kit.Qty_NR) AS Qty_NR" & vbCrLf &
                "                FROM   Invoice" & vbCrLf &
                "                       INNER JOIN Invoice_Dtl ON Invoice.Invoice_ID = Invoice_Dtl.Invoice_ID" & vbCrLf &
                "                       INNER JOIN Warehouse_Location ON Invoice_Dtl.Location_ID = Warehouse_Location.Warehouse_Location_ID" & vbCrLf &
                "                       INNER JOIN Kit ON Invoice_Dtl.Item_ID = Kit.Item_ID" & vbCrLf &
                "                WHERE  Invoice.Ref_Invoice_Sts_CD IN (SELECT Ref_Invoice_Sts_CD FROM Ref_Invoice_Sts WHERE Affects_Committed_Qty_YN = 'Y')" & vbCrLf &
                "                       AND Invoice_Dtl.Activ_YN = 'Y'" & vbCrLf &
                "                       AND Kit.Activ_YN = 'Y'" & vbCrLf &
                "                       AND Warehouse_Location.Warehouse_ID IN (" & Warehouse_IDs & ")" & vbCrLf &
                "                       AND Kit.Kit_Item_ID IN (" & Item_IDs & ")" & vbCrLf &
                "                       AND Kit.Invoice_Dtl_ID = Invoice_Dtl.Invoice_Dtl_ID" & vbCrLf &
                "                GROUP BY Kit.Kit_Item_ID, Warehouse_ID" & vbCrLf &
                "                ORDER BY Kit.Kit_Item_ID ASC;"))

            ' Unlike the query above, which takes only kit rows tied to their invoice line, this takes
            ' kit rows with no Invoice_Dtl_ID, and only invoice lines that no kit row points to.
            Dim defaultKitsOnInvoice As Task(Of V_OnInvoiceQtyCollection) = Task.Run(Function() RunQuery(vbCrLf &
                "                SELECT Kit.Kit_Item_ID AS Item_ID, Warehouse_Location.Warehouse_ID, SUM(Invoice_Dtl.Qty_NR * Kit.Qty_NR) AS Qty_NR" & vbCrLf &
                "                FROM   Invoice" & vbCrLf &
                "                       INNER JOIN Invoice_Dtl ON Invoice.Invoice_ID = Invoice_Dtl.Invoice_ID" & vbCrLf &
                "                       INNER JOIN Warehouse_Location ON Invoice_Dtl.Location_ID = Warehouse_Location.Warehouse_Location_ID" & vbCrLf &
                "                       INNER JOIN Kit ON Invoice_Dtl.Item_ID = Kit.Item_ID" & vbCrLf &
                "                WHERE  Invoice.Ref_Invoice_Sts_CD IN (SELECT Ref_Invoice_Sts_CD FROM Ref_Invoice_Sts WHERE Affects_Committed_Qty_YN = 'Y')" & vbCrLf &
                "                       AND Invoice_Dtl.Activ_YN = 'Y'" & vbCrLf &
                "                       AND Kit.Activ_YN = 'Y'" & vbCrLf &
                "                       AND Warehouse_Location.Warehouse_ID IN (" & Warehouse_IDs & ")" & vbCrLf &
                "                       AND Kit.Kit_Item_ID IN (" & Item_IDs & ")" & vbCrLf &
                "                       AND Kit.Invoice_Dtl_ID IS NULL" & vbCrLf &
                "                       AND Invoice_Dtl.Invoice_Dtl_ID NOT IN (SELECT Invoice_Dtl_ID FROM Kit WHERE ISNULL(Invoice_Dtl_ID, 0) > 0)" & vbCrLf &
                "                GROUP BY Kit.Kit_Item_ID, Warehouse_ID" & vbCrLf &
                "                ORDER BY Kit.Kit_Item_ID ASC;"))

            ' Plain invoice lines count at their own item with their own quantity. The two kit
            ' queries above instead credit each kit row's Kit_Item_ID with the line qty multiplied
            ' by Kit.Qty_NR, so line qty 3 with kit qty 2 gives 6. Only active lines on invoices
            ' whose status has Affects_Committed_Qty_YN = 'Y' count.
            Dim regularOnInvoice As Task(Of V_OnInvoiceQtyCollection) = Task.Run(Function() RunQuery(vbCrLf &
                "                SELECT Invoice_Dtl.Item_ID, Warehouse_Location.Warehouse_ID, SUM(Invoice_Dtl.Qty_NR) AS Qty_NR" & vbCrLf &
                "                FROM   Invoice" & vbCrLf &
                "                       INNER JOIN Invoice_Dtl ON Invoice.Invoice_ID = Invoice_Dtl.Invoice_ID" & vbCrLf &
                "                       INNER JOIN Warehouse_Location ON Invoice_Dtl.Location_ID = Warehouse_Location.Warehouse_Location_ID" & vbCrLf &
                "                WHERE  Invoice.Ref_Invoice_Sts_CD IN (SELECT Ref_Invoice_Sts_CD FROM Ref_Invoice_Sts WHERE Affects_Committed_Qty_YN = 'Y')" & vbCrLf &
                "                       AND Invoice_Dtl.Activ_YN = 'Y'" & vbCrLf &
                "                       AND Warehouse_Location.Warehouse_ID IN (" & Warehouse_IDs & ")" & vbCrLf &
                "                       AND Invoice_Dtl.Item_ID IN (" & Item_IDs & ")" & vbCrLf &
                "                GROUP BY Invoice_Dtl.Item_ID, Warehouse_ID" & vbCrLf &
                "                ORDER BY Invoice_Dtl.Item_ID ASC;"))

            ' Open purchase quantity is ordered minus received on active detail lines of ORDERED
            ' or BACKORDERED POs. Receipts are pre-summed per PO line in t5, so each PO line joins
            ' at most one receipt row and is not counted twice. Ordered 10 with receipts of 1 and
            ' 3 gives 6, and a line with no receipts keeps its full 10 through ISNULL.
            Dim regularOnPO As Task(Of V_OnInvoiceQtyCollection) = Task.Run(Function() RunQuery(vbCrLf &
                "                SELECT t.Item_ID, t.Warehouse_ID, SUM(ISNULL(t.Qty_NR,0)) - SUM(ISNULL(t5.Qty_NR, 0)) AS Qty_NR" & vbCrLf &
                "                FROM   dbo.PO_Detail AS t " & vbCrLf &
                vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "INNER JOIN dbo.PO_Header AS t2 ON t.PO_ID = t2.PO_ID " & vbCrLf &
                vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "LEFT OUTER JOIN (SELECT PO_Dtl_ID, SUM(Qty_NR) AS Qty_NR FROM dbo.Inventory_Receive_Dtl GROUP BY PO_Dtl_ID) AS t5 ON t5.PO_Dtl_ID = t.PO_Detail_ID" & vbCrLf &
                "                WHERE t.Item_ID IN (" & Item_IDs & ")" & vbCrLf &
                vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "AND t.Warehouse_ID IN (" & Warehouse_IDs & ")" & vbCrLf &
                vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "AND t.Activ_YN = 'Y' " & vbCrLf &
                vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "AND (t2.Ref_PO_Sts_CD = 'ORDERED' OR t2.Ref_PO_Sts_CD = 'BACKORDERED')" & vbCrLf &
                "                GROUP BY t.Item_ID, t.Warehouse_ID" & vbCrLf &
                "                ORDER BY t.Item_ID ASC"))

            ' Kit version of the PO query: the open quantity of each PO line for a kit row's
            ' Item_ID is multiplied by Kit.Qty_NR and credited to Kit_Item_ID, so an open 6 with
            ' kit qty 2 adds 12.
            Dim kitsOnPO As Task(Of V_OnInvoiceQtyCollection) = Task.Run(Function() RunQuery(vbCrLf &
                "                SELECT t.Kit_Item_ID AS Item_ID, t3.Warehouse_ID, SUM((t3.Qty_NR - ISNULL(t5.Qty_NR, 0)) * t.Qty_NR) AS Qty_NR" & vbCrLf &
                "                FROM   dbo.Kit AS t " & vbCrLf &
                vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "INNER      JOIN dbo.PO_Detail AS t3 ON t.Item_ID = t3.Item_ID " & vbCrLf &
                vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "INNER      JOIN dbo.PO_Header AS t2 ON t3.PO_ID = t2.PO_ID " & vbCrLf &
                vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "LEFT OUTER JOIN (SELECT PO_Dtl_ID, SUM(Qty_NR) AS Qty_NR FROM dbo.Inventory_Receive_Dtl GROUP BY PO_Dtl_ID) AS t5 ON t5.PO_Dtl_ID = t3.PO_Detail_ID" & vbCrLf &
                "                WHERE t.Kit_Item_ID IN (" & Item_IDs & ")" & vbCrLf &
                vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "AND t3.Warehouse_ID IN (" & Warehouse_IDs & ")" & vbCrLf &
                vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "AND t.Activ_YN = 'Y' " & vbCrLf &
                vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "AND t3.Activ_YN = 'Y' " & vbCrLf &
                vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "AND (t2.Ref_PO_Sts_CD = 'ORDERED' OR t2.Ref_PO_Sts_CD = 'BACKORDERED')" & vbCrLf &
                "                GROUP BY t.Kit_Item_ID, t3.Warehouse_ID" & vbCrLf &
                "                ORDER BY t.Kit_Item_ID ASC"))

            ' All five tasks were started above and run concurrently; awaiting them one after
            ' another only collects the results. An exception from any query is rethrown here,
            ' before any row has been changed.
            Dim regularOnInvoiceLoaded As V_OnInvoiceQtyCollection = Await regularOnInvoice
            Dim defaultKitsOnInvoiceLoaded As V_OnInvoiceQtyCollection = Await defaultKitsOnInvoice
            Dim kitsOnInvoiceLoaded As V_OnInvoiceQtyCollection = Await kitsOnInvoice
            Dim regularOnPOLoaded As V_OnInvoiceQtyCollection = Await regularOnPO
            Dim kitsOnPOLoaded As V_OnInvoiceQtyCollection = Await kitsOnPO

            'assign to items
            For Each objC As V_InventoryLocatorWarehouse In Me
                ' Matches on both item and warehouse, and several result rows can add into one
                ' row. A row with no match keeps Invoice_Qty as loaded. A Nothing value is first
                ' set to zero, because adding to a Nothing nullable would give Nothing.
                For Each oq As V_OnInvoiceQty In regularOnInvoiceLoaded
                    If oq.Item_ID = objC.Item_ID AndAlso oq.Warehouse_ID = objC.Warehouse_ID Then
                        If objC.Invoice_Qty Is Nothing Then
                            objC.Invoice_Qty = New Decimal?(Decimal.Zero)
                        End If

                        objC.Invoice_Qty += oq.Qty_NR
                    End If

                    ' The early exit relies on the query's ORDER BY item ascending: once a
                    ' result's item passes this row's item, no later result can match. If
                    ' objC.Item_ID is Nothing the comparison is not True, so the loop scans to the
                    ' end without matching.
                    If oq.Item_ID > objC.Item_ID Then
                        Exit For
                    End If
                Next

                ' Kit rows not tied to an invoice line add into the same Invoice_Qty total.
                For Each oq As V_OnInvoiceQty In defaultKitsOnInvoiceLoaded
                    If oq.Item_ID = objC.Item_ID AndAlso oq.Warehouse_ID = objC.Warehouse_ID Then
                        If objC.Invoice_Qty Is Nothing Then
                            objC.Invoice_Qty = New Decimal?(Decimal.Zero)
                        End If

                        objC.Invoice_Qty += oq.Qty_NR
                    End If

                    If oq.Item_ID > objC.Item_ID Then
                        Exit For
                    End If
                Next

                ' Kit rows tied to their invoice line also add into Invoice_Qty.
                For Each oq As V_OnInvoiceQty In kitsOnInvoiceLoaded
                    If oq.Item_ID = objC.Item_ID AndAlso oq.Warehouse_ID = objC.Warehouse_ID Then
                        If objC.Invoice_Qty Is Nothing Then
                            objC.Invoice_Qty = New Decimal?(Decimal.Zero)
                        End If

                        objC.Invoice_Qty += oq.Qty_NR
                    End If

                    If oq.Item_ID > objC.Item_ID Then
                        Exit For
                    End If
                Next

                ' Purchase order quantities go into Order_Qty instead, with the same zero start
                ' and early exit.
                For Each oq As V_OnInvoiceQty In regularOnPOLoaded
                    If oq.Item_ID = objC.Item_ID AndAlso oq.Warehouse_ID = objC.Warehouse_ID Then
                        If objC.Order_Qty Is Nothing Then
                            objC.Order_Qty = New Decimal?(Decimal.Zero)
                        End If

                        objC.Order_Qty += oq.Qty_NR
                    End If

                    If oq.Item_ID > objC.Item_ID Then
                        Exit For
                    End If
                Next

                ' Kit PO quantities add into Order_Qty as well.
                For Each oq As V_OnInvoiceQty In kitsOnPOLoaded
                    If oq.Item_ID = objC.Item_ID AndAlso oq.Warehouse_ID = objC.Warehouse_ID Then
                        If objC.Order_Qty Is Nothing Then
                            objC.Order_Qty = New Decimal?(Decimal.Zero)
                        End If

                        objC.Order_Qty += oq.Qty_NR
                    End If

                    If oq.Item_ID > objC.Item_ID Then
                        Exit For
                    End If
                Next
            Next
        End If
    End Function

    '* Execute query and load results into this collection *
    Public Async Function LoadDataUsingQueryAsync() As Task
        ' Clear the existing collection
        MyBase.ClearItems()

        ' When the DataManager offers an emitter service it is used as is and not closed.
        ' Otherwise a data service client is used for this call and closed in Finally, even if the
        ' fetch throws.
        Dim client = m_DataManager.EmitterDataService
        Dim dtoList As PosCommon.dtoV_InventoryLocatorWarehouse()

        If client IsNot Nothing Then
            dtoList = client.GetV_InventoryLocatorWarehouses(Query.DataQuery, m_DataManager.UserAuth).ToArray()
        Else
            Dim dataClient = m_DataManager.DataService
            Try
                dtoList = dataClient.GetV_InventoryLocatorWarehouses(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                dataClient.Close()
            End Try
        End If

        For Each dto As PosCommon.dtoV_InventoryLocatorWarehouse In dtoList
            ' False skips the new GUID and defaults, since each row is then filled from its DTO.
            NewV_InventoryLocatorWarehouse(False).LoadDataFromDto(dto)
        Next

        ' Calculated fields need the full set of loaded rows, so this runs only after every DTO is
        ' added.
        Await LoadCalculatedFields()
    End Function

    '* load parent and children
    Public Overloads Async Function LoadDataWithDetailsAsync(Id As [Decimal]) As Task
        ' Clear the existing collection
        MyBase.ClearItems()

        Dim client = m_DataManager.EmitterDataService
        Dim dtoList As PosCommon.dtoV_InventoryLocatorWarehouse()

        If client IsNot Nothing Then
            dtoList = client.GetV_InventoryLocatorWarehouseWithDetails(Id, m_DataManager.UserAuth).ToArray()
        Else
            Dim dataClient = m_DataManager.DataService
            Try
                ' Only this path narrows Id: Convert.ToInt32 rounds a fractional Decimal to the
                ' nearest integer (halves to even) and throws OverflowException outside the Int32
                ' range. The emitter path passes the Decimal as is.
                dtoList = dataClient.GetV_InventoryLocatorWarehouseWithDetails(Convert.ToInt32(Id), m_DataManager.UserAuth)
            Finally
                dataClient.Close()
            End Try
        End If

        For Each dto As PosCommon.dtoV_InventoryLocatorWarehouse In dtoList
            Me.NewV_InventoryLocatorWarehouse(False).LoadDataFromDto(dto)
        Next

        ' As in the query loader, the totals are filled after the detail load.
        Await LoadCalculatedFields()
    End Function
End Class
