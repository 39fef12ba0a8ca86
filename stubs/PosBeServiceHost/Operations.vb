' Stands in for the remote PosBeService server (the service behind PosBeData's PosBeServiceClient),
' which is not part of these libraries: the operations beyond the list operations, each written from
' what its callers in the libraries read back, computed from the rows the stand-in stores.

''' <summary>
''' One public method per contract operation, named and typed as the operation; Invoke finds it by
''' name, for the WCF endpoint and for any other way a request arrives.
''' </summary>
Partial Public Class PosBeServer

#Region "Numbers"

    ''' <summary>
    ''' The next invoice number (Invoice.LoadDefaults puts the invoice prefix before it).
    ''' </summary>
    Public Function GetNextInvoiceNum(ByVal ua As PosCommon.UserAuth) As Integer
        Return m_Store.NextNumber("Invoice")
    End Function

    ''' <summary>
    ''' The next purchase order number (PurchaseOrderCollection.CopyPo).
    ''' </summary>
    Public Function GetNextPONum(ByVal ua As PosCommon.UserAuth) As Integer
        Return m_Store.NextNumber("PO")
    End Function

#End Region

#Region "Lists"

    ''' <summary>
    ''' The tables saved to since LastSyncDate, joined by commas (BoLov's cache refresh).
    ''' </summary>
    Public Function GetObjectsModified(ByVal LastSyncDate As Date, ByVal ua As PosCommon.UserAuth) As String
        Return m_Store.ObjectsModified(LastSyncDate)
    End Function

    ''' <summary>
    ''' The item with its children. The stored prices of the item are split as the item shows them:
    ''' selling prices (SLPRC) of no store (RegPrices), selling prices of StoreID, or of every store
    ''' with MultiStore (StoreSpecificRegPrices), and the other prices (Prices); BaseKits are the kits
    ''' the item is a part of.
    ''' </summary>
    Public Function GetV_ItemWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth, ByVal StoreID As Integer, ByVal MultiStore As Boolean) As PosCommon.dtoV_Item()
        Dim items As PosCommon.dtoV_Item() = m_Store.SelectWithDetails(GetType(PosCommon.dtoV_Item), Id)
        For Each item As PosCommon.dtoV_Item In items
            Dim prices As PosCommon.dtoPrice() = If(item.Prices, {})
            item.RegPrices = prices.Where(Function(p) p.Ref_Price_CD = PosCommon.DB_Ref_Price_CD.SLPRC AndAlso p.Store_ID Is Nothing).ToArray()
            item.StoreSpecificRegPrices = prices.Where(Function(p) p.Ref_Price_CD = PosCommon.DB_Ref_Price_CD.SLPRC AndAlso p.Store_ID IsNot Nothing AndAlso (MultiStore OrElse p.Store_ID = StoreID)).ToArray()
            item.Prices = prices.Where(Function(p) p.Ref_Price_CD <> PosCommon.DB_Ref_Price_CD.SLPRC).ToArray()
            item.BaseKits = m_Store.SelectWhere(GetType(PosCommon.dtoKit), "Kit_Item_ID", Id)
        Next
        Return items
    End Function

#End Region

#Region "Invoices"

    ''' <summary>
    ''' Stores the invoices as Update&lt;X&gt;s does, then fills what the server keeps from the stored
    ''' lines: the header's Taxable_Amnt_NR and Non_Taxable_Amnt_NR (the active lines' quantity times
    ''' price, by Tax_YN; Invoice.GrandHeaderOnlyInvoiceAmnt_NR adds them) and each line's InvoiceNo_TX
    ''' (AvalaraHelper finds the lines by it).
    ''' </summary>
    Public Function UpdateInvoices(ByVal dto As PosCommon.dtoInvoice(), ByVal ua As PosCommon.UserAuth) As PosCommon.dtoInvoice()
        m_Store.Save(GetType(PosCommon.dtoInvoice), dto)
        For Each invoice As PosCommon.dtoInvoice In If(dto, {}).Where(Function(i) i IsNot Nothing AndAlso Not i.IsDeleted)
            Dim lines As PosCommon.dtoInvoiceDtl() = m_Store.SelectWhere(GetType(PosCommon.dtoInvoiceDtl), "Invoice_ID", invoice.Invoice_ID)
            Dim active = lines.Where(Function(l) l.Activ_YN <> "N")
            invoice.Taxable_Amnt_NR = active.Where(Function(l) l.Tax_YN = "Y").Sum(Function(l) LineAmount(l))
            invoice.Non_Taxable_Amnt_NR = active.Where(Function(l) l.Tax_YN <> "Y").Sum(Function(l) LineAmount(l))
            For Each line As PosCommon.dtoInvoiceDtl In lines.Concat(If(invoice.InvoiceDtls, {}))
                line.InvoiceNo_TX = invoice.InvoiceNo_TX
            Next
            m_Store.UpdateColumns(GetType(PosCommon.dtoInvoice), {invoice}, "Taxable_Amnt_NR", "Non_Taxable_Amnt_NR")
            m_Store.UpdateColumns(GetType(PosCommon.dtoInvoiceDtl), lines, "InvoiceNo_TX")
        Next
        Return dto
    End Function

    Private Shared Function LineAmount(ByVal line As PosCommon.dtoInvoiceDtl) As Decimal
        Return Math.Round(If(line.Qty_NR, 0D) * If(line.Amnt_NR, 0D), 2, MidpointRounding.AwayFromZero)
    End Function

    ''' <summary>
    ''' Closes a web order (ParseurHelper, AutoCloseWebOrders): a sale of the invoice holding the
    ''' payment p, and the invoice CLOSED with that sale; returns the invoice id. Stock movement is the
    ''' server's own and is not rebuilt.
    ''' </summary>
    Public Function CompleteInvoice(ByVal Invoice_ID As Integer, ByVal Cust_Card_Tx As String, ByVal CustName As String, ByVal Force_YN As String, ByVal Percent As Decimal, ByVal Total As Decimal, ByVal Tax As Decimal, ByVal Invoice_DT As Date, ByVal p As PosCommon.dtoPymt, ByVal ua As PosCommon.UserAuth) As Integer
        Dim invoice As PosCommon.dtoInvoice = m_Store.SelectWhere(GetType(PosCommon.dtoInvoice), "Invoice_ID", Invoice_ID).Cast(Of PosCommon.dtoInvoice).FirstOrDefault()
        If invoice Is Nothing Then Throw New FaultException("No invoice " & Invoice_ID & ".")
        p.Pay_DT = Now
        p.Cust_Name = CustName
        p.Activ_YN = "Y"
        Dim sale As New PosCommon.dtoSale With {.Invoice_ID = Invoice_ID, .Store_ID = invoice.Store_ID, .Cust_ID = invoice.Cust_ID, .Total_NR = Total, _
            .Trans_DT = Invoice_DT, .Sale_DT = Invoice_DT, .Card_No_TX = Cust_Card_Tx, .Activ_YN = "Y", .Pymts = {p}}
        m_Store.Save(GetType(PosCommon.dtoSale), {sale})
        invoice.Sale_ID = sale.Sale_ID
        invoice.Ref_Invoice_Sts_CD = "CLOSED"
        m_Store.UpdateColumns(GetType(PosCommon.dtoInvoice), {invoice}, "Sale_ID", "Ref_Invoice_Sts_CD")
        Return Invoice_ID
    End Function

#End Region

#Region "Inventory and purchasing"

    ''' <summary>
    ''' The Location_ID of the item's first active location in the warehouse (by Order_NR) whose
    ''' Sale_YN and Receive_YN are those given (a blank flag takes any), else 0. A location row with
    ''' no Warehouse_ID takes its warehouse location's.
    ''' </summary>
    Public Function GetLocationFromWarehouse(ByVal Warehouse_ID As Integer, ByVal ItemID As Integer, ByVal Receive_YN As String, ByVal Sale_YN As String, ByVal ua As PosCommon.UserAuth) As Integer
        Dim warehouses As Dictionary(Of Decimal, Decimal?) = m_Store.Select(GetType(PosCommon.dtoWarehouseLocation), Nothing).Cast(Of PosCommon.dtoWarehouseLocation) _
            .Where(Function(w) w.Warehouse_Location_ID.HasValue).ToDictionary(Function(w) w.Warehouse_Location_ID.Value, Function(w) w.Warehouse_ID)
        Dim found = From l As PosCommon.dtoItemLocation In m_Store.SelectWhere(GetType(PosCommon.dtoItemLocation), "Item_ID", ItemID)
                    Where l.Activ_YN <> "N" AndAlso l.Location_ID.HasValue _
                        AndAlso If(l.Warehouse_ID, If(warehouses.ContainsKey(l.Location_ID.Value), warehouses(l.Location_ID.Value), Nothing)).GetValueOrDefault(-1) = Warehouse_ID _
                        AndAlso (String.IsNullOrEmpty(Sale_YN) OrElse l.Sale_YN = Sale_YN) AndAlso (String.IsNullOrEmpty(Receive_YN) OrElse l.Receive_YN = Receive_YN)
                    Order By If(l.Order_NR, Decimal.MaxValue)
                    Select l.Location_ID.Value
        Return CInt(found.FirstOrDefault())
    End Function

    ''' <summary>
    ''' The item's cost on its latest active receive line, else its vendor catalog unit cost, else 0
    ''' (a new inventory count or adjustment line takes it).
    ''' </summary>
    Public Function GetLastCostOrCatCost(ByVal ItemID As Integer, ByVal ua As PosCommon.UserAuth) As Decimal
        Dim received = From r As PosCommon.dtoInventoryReceiveDtl In m_Store.SelectWhere(GetType(PosCommon.dtoInventoryReceiveDtl), "Item_ID", ItemID)
                       Where r.Activ_YN <> "N" AndAlso r.Cost_NR.HasValue Order By r.Inventory_Receive_Dtl_ID Descending Select r.Cost_NR.Value
        If received.Any() Then Return received.First()
        Dim catalog = From c As PosCommon.dtoV_VendorCatalog In m_Store.SelectWhere(GetType(PosCommon.dtoV_VendorCatalog), "Item_ID", ItemID)
                      Where c.Activ_YN <> "N" AndAlso If(c.Unit_Cost_NR, c.Cost_NR).HasValue Select If(c.Unit_Cost_NR, c.Cost_NR).Value
        Return catalog.FirstOrDefault()
    End Function

    ''' <summary>
    ''' Ordered minus received, over the active lines of the item for the warehouse (the line's, else
    ''' the order's ship-to) on active OPEN purchase orders; received is what active receive lines
    ''' of each order line hold.
    ''' </summary>
    Public Function GetOnOrderQty(ByVal itemId As Integer, ByVal WarehouseId As Integer, ByVal ua As PosCommon.UserAuth) As Decimal
        Dim orders As Dictionary(Of Decimal, PosCommon.dtoPurchaseOrder) = m_Store.SelectWhere(GetType(PosCommon.dtoPurchaseOrder), "Ref_PO_Sts_CD", "OPEN") _
            .Cast(Of PosCommon.dtoPurchaseOrder).Where(Function(o) o.Activ_YN <> "N").ToDictionary(Function(o) o.PO_ID.Value)
        Dim received As PosCommon.dtoInventoryReceiveDtl() = m_Store.SelectWhere(GetType(PosCommon.dtoInventoryReceiveDtl), "Item_ID", itemId)
        Dim open = From l As PosCommon.dtoPurchaseOrderDtl In m_Store.SelectWhere(GetType(PosCommon.dtoPurchaseOrderDtl), "Item_ID", itemId)
                   Where l.Activ_YN <> "N" AndAlso l.PO_ID.HasValue AndAlso orders.ContainsKey(l.PO_ID.Value) _
                       AndAlso If(l.Warehouse_ID, orders(l.PO_ID.Value).Ship_To_Warehouse_ID).GetValueOrDefault(-1) = WarehouseId
                   Select If(l.Qty_NR, 0D) - received.Where(Function(r) r.Activ_YN <> "N" AndAlso r.PO_Dtl_ID.HasValue AndAlso r.PO_Dtl_ID.Value = l.PO_Detail_ID.GetValueOrDefault(-1)).Sum(Function(r) If(r.Qty_NR, 0D))
        Return open.Sum(Function(q) Math.Max(q, 0D))
    End Function

    ''' <summary>
    ''' Stores the purchase tool's rows as sent (min/max and their dates, case quantity, vendor and
    ''' catalog cost, for the item in the purchase warehouse), so GetV_ItemLocators gives them back.
    ''' </summary>
    Public Sub UpdatePurchaseTool(ByVal dto As PosCommon.dtoV_ItemLocator(), ByVal ua As PosCommon.UserAuth)
        m_Store.Save(GetType(PosCommon.dtoV_ItemLocator), dto)
    End Sub

#End Region

End Class
