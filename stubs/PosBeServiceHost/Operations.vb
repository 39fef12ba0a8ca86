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
    ''' selling prices (SLPRC) of no store or of store 0, all stores (RegPrices), selling prices of StoreID, or of every store
    ''' with MultiStore (StoreSpecificRegPrices), and the other prices (Prices); BaseKits are the kits
    ''' the item is a part of.
    ''' </summary>
    Public Function GetV_ItemWithDetails(ByVal Id As Integer, ByVal ua As PosCommon.UserAuth, ByVal StoreID As Integer, ByVal MultiStore As Boolean) As PosCommon.dtoV_Item()
        Dim items As PosCommon.dtoV_Item() = m_Store.SelectWithDetails(GetType(PosCommon.dtoV_Item), Id)
        For Each item As PosCommon.dtoV_Item In items
            Dim prices As PosCommon.dtoPrice() = If(item.Prices, {})
            item.RegPrices = prices.Where(Function(p) p.Ref_Price_CD = PosCommon.DB_Ref_Price_CD.SLPRC AndAlso If(p.Store_ID, 0D) = 0).ToArray()
            item.StoreSpecificRegPrices = prices.Where(Function(p) p.Ref_Price_CD = PosCommon.DB_Ref_Price_CD.SLPRC AndAlso If(p.Store_ID, 0D) <> 0 AndAlso (MultiStore OrElse p.Store_ID = StoreID)).ToArray()
            item.Prices = prices.Where(Function(p) p.Ref_Price_CD <> PosCommon.DB_Ref_Price_CD.SLPRC).ToArray()
            item.BaseKits = m_Store.SelectWhere(GetType(PosCommon.dtoKit), "Kit_Item_ID", Id)
        Next
        Return items
    End Function

    ''' <summary>
    ''' The customers dq selects, each with its stored Cards (the web-order importers reuse a customer's first card).
    ''' </summary>
    Public Function GetV_Customers(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Customer()
        Dim customers As PosCommon.dtoV_Customer() = m_Store.Select(GetType(PosCommon.dtoV_Customer), dq)
        For Each customer As PosCommon.dtoV_Customer In customers
            customer.Cards = m_Store.SelectWhere(GetType(PosCommon.dtoCustomerCard), "Cust_ID", customer.Cust_ID)
        Next
        Return customers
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

#Region "Time clock"

    ''' <summary>
    ''' Stores a punch with its time period and returns its Punch_ID; with ChangeFromId, that punch is
    ''' deactivated and points at the new one (as TimeClockHelper.FlipInOut does on the client).
    ''' </summary>
    Public Function Punch(ByVal UserID As Integer, ByVal PunchDT As Date, ByVal ClientNow As Date, ByVal refPunchCd As String, ByVal clientAddress As String, ByVal clientTx As String, ByVal ApprovedYn As String, ByVal ChangeFromId As Integer, ByVal ua As PosCommon.UserAuth, ByVal refPunchType As String) As Integer
        Dim p As New PosCommon.dtoPunch With {.UserID = UserID, .Punch_DT = PunchDT, .Ref_Punch_CD = refPunchCd, .Ref_Punch_Type_CD = refPunchType, _
            .Client_Address_TX = clientAddress, .Client_TX = clientTx, .Approved_YN = ApprovedYn, .Mod_Client_DT = ClientNow, .Mod_UTC_DT = Date.UtcNow, _
            .Activ_YN = "Y", .Pending_Deactivate_YN = "N", .time_period_id = spGetTimePeriod(PunchDT, ua)}
        If ChangeFromId > 0 Then p.Change_From_ID = ChangeFromId
        m_Store.Save(GetType(PosCommon.dtoPunch), {p})
        If ChangeFromId > 0 Then
            Dim replaced As PosCommon.dtoPunch() = m_Store.SelectWhere(GetType(PosCommon.dtoPunch), "Punch_ID", ChangeFromId)
            For Each old As PosCommon.dtoPunch In replaced
                old.Activ_YN = "N"
                old.Change_To_ID = p.Punch_ID
            Next
            m_Store.UpdateColumns(GetType(PosCommon.dtoPunch), replaced, "Activ_YN", "Change_To_ID")
        End If
        Return CInt(p.Punch_ID)
    End Function

    ''' <summary>
    ''' For each user, an approved IN punch of refPunchType at startDateTime and an OUT punch hours later.
    ''' </summary>
    Public Sub AddPunches(ByVal userids As Integer(), ByVal refPunchType As String, ByVal hours As Decimal, ByVal startDateTime As DateTime, ByVal client As String, ByVal ipaddress As String, ByVal createByUser As Decimal, ByVal ua As PosCommon.UserAuth)
        For Each user As Integer In userids
            Punch(user, startDateTime, Now, "IN", ipaddress, client, "Y", 0, ua, refPunchType)
            Punch(user, startDateTime.AddHours(hours), Now, "OUT", ipaddress, client, "Y", 0, ua, refPunchType)
        Next
    End Sub

    ''' <summary>
    ''' The Time_Period_ID of the active period holding inDate's day, made when missing: periods of 14
    ''' days when the TimeClockPayPeriod setting is BIWEEK, else 7, counted from the
    ''' TIMECLOCKPAYPERIODSTARTDATE setting as TimeClockHelper.getTimePeriodList counts them.
    ''' </summary>
    Public Function spGetTimePeriod(ByVal inDate As DateTime, ByVal ua As PosCommon.UserAuth) As Integer
        SyncLock m_Store
            Dim day As Date = inDate.Date
            Dim found As PosCommon.dtoTimePeriod = m_Store.Select(GetType(PosCommon.dtoTimePeriod), Nothing).Cast(Of PosCommon.dtoTimePeriod) _
                .FirstOrDefault(Function(t) t.Activ_YN <> "N" AndAlso t.Start_DT.HasValue AndAlso t.End_DT.HasValue AndAlso t.Start_DT.Value <= day AndAlso day <= t.End_DT.Value)
            If found IsNot Nothing Then Return CInt(found.Time_Period_ID)
            Dim length As Integer = If(String.Equals(SettingValue("TimeClockPayPeriod"), "BIWEEK", StringComparison.OrdinalIgnoreCase), 14, 7)
            Dim anchor As Date
            Date.TryParse(SettingValue("TIMECLOCKPAYPERIODSTARTDATE"), anchor)
            Dim start As Date = anchor.Date.AddDays(Math.Floor((day - anchor.Date).TotalDays / length) * length)
            Dim period As New PosCommon.dtoTimePeriod With {.Start_DT = start, .End_DT = start.AddDays(length - 1), .Activ_YN = "Y", .Closed_YN = "N"}
            m_Store.Save(GetType(PosCommon.dtoTimePeriod), {period})
            Return CInt(period.Time_Period_ID)
        End SyncLock
    End Function

    Public Function GetCurrentUTCDateTime(ByVal ua As PosCommon.UserAuth) As Date
        Return Date.UtcNow
    End Function

    ''' <summary>
    ''' The value of the active setting code of no store and no user (any case), else Nothing.
    ''' </summary>
    Private Function SettingValue(ByVal code As String) As String
        Return m_Store.Select(GetType(PosCommon.dtoSetting), Nothing).Cast(Of PosCommon.dtoSetting) _
            .Where(Function(s) String.Equals(s.Ref_Setting_CD, code, StringComparison.OrdinalIgnoreCase) AndAlso s.Activ_YN <> "N" AndAlso Not s.Store_ID.HasValue AndAlso Not s.User_ID.HasValue) _
            .Select(Function(s) s.Value_TX).FirstOrDefault()
    End Function

#End Region

#Region "Register balancing"

    ''' <summary>
    ''' Recomputes a register balance from the stored sales of its register (and user, when it has
    ''' one) in its summary's store on the summary's day: Sales_NR (the sale lines but tax and
    ''' manufacturer discounts), Tax_NR (TAX lines), Mfg_Discnt_NR (MFGDISC lines, as a positive
    ''' amount), Pos_Sales_NR (the sales' totals), Trans_Count_Nr, and Pos_Amnt_NR of its card rows (by
    ''' payment and card company) and non-card rows (by payment); then Last_Calculated_DT. Counted
    ''' amounts (Reg_Bal_Amnt_NR, checks, bills) stay as entered.
    ''' </summary>
    Public Sub CalcRegBalTotals(ByVal RegBalId As Integer, ByVal ResetBalAmounts As String, ByVal IgnoreLastCalculatedDate_YN As String, ByVal ua As PosCommon.UserAuth)
        Dim bal As PosCommon.dtoRegBal = m_Store.SelectWithDetails(GetType(PosCommon.dtoRegBal), RegBalId).Cast(Of PosCommon.dtoRegBal).FirstOrDefault()
        If bal Is Nothing Then Throw New FaultException("No register balance " & RegBalId & ".")
        Dim summary As PosCommon.dtoRegBalSummary = m_Store.SelectWhere(GetType(PosCommon.dtoRegBalSummary), "Reg_Bal_Summary_ID", bal.Reg_Bal_Summary_ID).Cast(Of PosCommon.dtoRegBalSummary).First()
        Dim sales As PosCommon.dtoSale() = m_Store.Select(GetType(PosCommon.dtoSale), Nothing).Cast(Of PosCommon.dtoSale) _
            .Where(Function(s) s.Activ_YN <> "N" AndAlso s.Void_YN <> "Y" AndAlso Same(s.Store_ID, summary.Store_ID) AndAlso Same(s.Reg_Num_NR, bal.Reg_No_NR) _
                AndAlso (Not bal.User_ID.HasValue OrElse Same(s.User_ID, bal.User_ID)) AndAlso s.Trans_DT.HasValue AndAlso summary.Trans_DT.HasValue AndAlso s.Trans_DT.Value.Date = summary.Trans_DT.Value.Date).ToArray()
        Dim lines = sales.SelectMany(Function(s) m_Store.SelectWhere(GetType(PosCommon.dtoSaleDtl), "Sale_ID", s.Sale_ID).Cast(Of PosCommon.dtoSaleDtl)) _
            .Where(Function(l) l.Activ_YN <> "N" AndAlso l.Void_YN <> "Y").ToArray()
        Dim amount As Func(Of PosCommon.dtoSaleDtl, Decimal) = Function(l) If(l.Ext_Price_NR, If(l.Qty_Sold_NR, 0D) * If(l.Unit_Price_NR, 0D))
        bal.Tax_NR = lines.Where(Function(l) l.Ref_Sale_Dtl_CD = PosCommon.DB_Ref_Sale_Dtl_CD.TAX).Sum(amount)
        bal.Mfg_Discnt_NR = Math.Abs(lines.Where(Function(l) l.Ref_Sale_Dtl_CD = PosCommon.DB_Ref_Sale_Dtl_CD.MFGDISC).Sum(amount))
        bal.Sales_NR = lines.Where(Function(l) l.Ref_Sale_Dtl_CD <> PosCommon.DB_Ref_Sale_Dtl_CD.TAX AndAlso l.Ref_Sale_Dtl_CD <> PosCommon.DB_Ref_Sale_Dtl_CD.MFGDISC).Sum(amount)
        bal.Pos_Sales_NR = sales.Sum(Function(s) If(s.Total_NR, 0D))
        bal.Trans_Count_Nr = sales.Length
        bal.Last_Calculated_DT = Now
        m_Store.UpdateColumns(GetType(PosCommon.dtoRegBal), {bal}, "Tax_NR", "Mfg_Discnt_NR", "Sales_NR", "Pos_Sales_NR", "Trans_Count_Nr", "Last_Calculated_DT")

        Dim pymts = sales.SelectMany(Function(s) m_Store.SelectWhere(GetType(PosCommon.dtoPymt), "Sale_ID", s.Sale_ID).Cast(Of PosCommon.dtoPymt)).Where(Function(p) p.Activ_YN <> "N").ToArray()
        Dim isCard As Func(Of PosCommon.dtoPymt, Boolean) = Function(p) p.Ref_Sale_Pay_CD = PosCommon.DB_Ref_Sale_Pay_CD.CC OrElse Not String.IsNullOrEmpty(p.Ref_Card_CO_CD)
        Dim cards As New List(Of PosCommon.dtoRegBalCardPymt)(If(bal.RegBalCardPymts, {}))
        For Each row As PosCommon.dtoRegBalCardPymt In cards
            row.Pos_Amnt_NR = 0D
        Next
        For Each g In pymts.Where(isCard).GroupBy(Function(p) Tuple.Create(p.Ref_Sale_Pay_CD, If(p.Ref_Card_CO_CD, "")))
            Dim row As PosCommon.dtoRegBalCardPymt = cards.FirstOrDefault(Function(c) c.Ref_Sale_Pay_CD = g.Key.Item1 AndAlso If(c.Ref_Card_Co_CD, "") = g.Key.Item2)
            If row Is Nothing Then
                row = New PosCommon.dtoRegBalCardPymt With {.Reg_Bal_ID = RegBalId, .Ref_Sale_Pay_CD = g.Key.Item1, .Ref_Card_Co_CD = g.Key.Item2}
                cards.Add(row)
            End If
            row.Pos_Amnt_NR = g.Sum(Function(p) If(p.Amnt_NR, 0D))
        Next
        m_Store.Save(GetType(PosCommon.dtoRegBalCardPymt), cards.ToArray())
        Dim others As New List(Of PosCommon.dtoRegBalNonCardPymt)(If(bal.RegBalNonCardPymts, {}))
        For Each row As PosCommon.dtoRegBalNonCardPymt In others
            row.Pos_Amnt_NR = 0D
        Next
        For Each g In pymts.Where(Function(p) Not isCard(p)).GroupBy(Function(p) p.Ref_Sale_Pay_CD)
            Dim row As PosCommon.dtoRegBalNonCardPymt = others.FirstOrDefault(Function(c) c.Ref_Sale_Pay_CD = g.Key)
            If row Is Nothing Then
                row = New PosCommon.dtoRegBalNonCardPymt With {.Reg_Bal_ID = RegBalId, .Ref_Sale_Pay_CD = g.Key}
                others.Add(row)
            End If
            row.Pos_Amnt_NR = g.Sum(Function(p) If(p.Amnt_NR, 0D))
        Next
        m_Store.Save(GetType(PosCommon.dtoRegBalNonCardPymt), others.ToArray())
    End Sub

    ''' <summary>
    ''' The day's deposit batches recomputed (CalcBatches); returns their total. Accounting batches
    ''' are the server's own and are not rebuilt.
    ''' </summary>
    Public Function CalcRegBalDepositBatchTotals(ByVal BatchDt As Date, ByVal ua As PosCommon.UserAuth, ByVal CreateAccountingBatchesYN As String) As Decimal
        Return CalcBatches(GetType(PosCommon.dtoRegBalBatchDeposit), BatchDt)
    End Function

    Public Sub CalcRegBalSettleBatchTotals(ByVal BatchDt As Date, ByVal ua As PosCommon.UserAuth)
        CalcBatches(GetType(PosCommon.dtoRegBalBatchSettle), BatchDt)
    End Sub

    ''' <summary>
    ''' One batch row of batchType per active batch setup on BatchDt's day (made from the setup when
    ''' missing), whose Batch_Total_NR is the till's amount (Pos_Amnt_NR) of the day's register payment
    ''' rows its setup lines take (payment code, and card company, store and register where the line
    ''' names one); the processor's total (Proc_Total_NR) stays as entered. Returns the sum.
    ''' </summary>
    Private Function CalcBatches(ByVal batchType As Type, ByVal BatchDt As Date) As Decimal
        Dim rows As New List(Of Tuple(Of PosCommon.dtoRegBalSummary, PosCommon.dtoRegBal, String, String, Decimal))
        For Each summary As PosCommon.dtoRegBalSummary In m_Store.Select(GetType(PosCommon.dtoRegBalSummary), Nothing)
            If Not summary.Trans_DT.HasValue OrElse summary.Trans_DT.Value.Date <> BatchDt.Date Then Continue For
            For Each bal As PosCommon.dtoRegBal In m_Store.SelectWhere(GetType(PosCommon.dtoRegBal), "Reg_Bal_Summary_ID", summary.Reg_Bal_Summary_ID)
                For Each c As PosCommon.dtoRegBalCardPymt In m_Store.SelectWhere(GetType(PosCommon.dtoRegBalCardPymt), "Reg_Bal_ID", bal.Reg_Bal_ID)
                    rows.Add(Tuple.Create(summary, bal, c.Ref_Sale_Pay_CD, c.Ref_Card_Co_CD, If(c.Pos_Amnt_NR, 0D)))
                Next
                For Each n As PosCommon.dtoRegBalNonCardPymt In m_Store.SelectWhere(GetType(PosCommon.dtoRegBalNonCardPymt), "Reg_Bal_ID", bal.Reg_Bal_ID)
                    rows.Add(Tuple.Create(summary, bal, n.Ref_Sale_Pay_CD, n.Ref_Card_Co_CD, If(n.Pos_Amnt_NR, 0D)))
                Next
            Next
        Next
        Dim batches As Object() = m_Store.Select(batchType, Nothing).Cast(Of Object).Where(Function(b) b.Batch_Dt IsNot Nothing AndAlso CDate(b.Batch_Dt).Date = BatchDt.Date).ToArray()
        Dim saved As New List(Of Object)
        For Each setup As PosCommon.dtoRegBalBatchSetup In m_Store.Select(GetType(PosCommon.dtoRegBalBatchSetup), Nothing)
            If setup.Activ_YN = "N" Then Continue For
            Dim dtls = m_Store.SelectWhere(GetType(PosCommon.dtoRegBalBatchSetupDtl), "Reg_Bal_Batch_Setup_ID", setup.Reg_Bal_Batch_Setup_ID).Cast(Of PosCommon.dtoRegBalBatchSetupDtl).ToArray()
            Dim batch As Object = batches.FirstOrDefault(Function(b) Same(b.Reg_Bal_Batch_Setup_ID, setup.Reg_Bal_Batch_Setup_ID))
            If batch Is Nothing Then
                batch = Activator.CreateInstance(batchType)
                For Each name As String In {"Reg_Bal_Batch_Setup_ID", "Name_TX", "Url_TX", "Order_NR", "Desc_TX", "Source_Accounting_Account_ID", "Dest_Accounting_Account_ID", "Vendor_ID"}
                    Dim target As PropertyInfo = batchType.GetProperty(name)
                    If target IsNot Nothing Then target.SetValue(batch, GetType(PosCommon.dtoRegBalBatchSetup).GetProperty(name).GetValue(setup))
                Next
                batch.Batch_Dt = BatchDt.Date
                batch.Completed_YN = "N"
            End If
            batch.Batch_Total_NR = rows.Where(Function(r) dtls.Any(Function(d) d.Ref_Sale_Pay_CD = r.Item3 AndAlso (String.IsNullOrEmpty(d.Ref_Card_Co_CD) OrElse d.Ref_Card_Co_CD = r.Item4) _
                AndAlso (Not d.Store_ID.HasValue OrElse Same(d.Store_ID, r.Item1.Store_ID)) AndAlso (Not d.Reg_No_Nr.HasValue OrElse Same(d.Reg_No_Nr, r.Item2.Reg_No_NR)))).Sum(Function(r) r.Item5)
            saved.Add(batch)
        Next
        Dim result As Array = Array.CreateInstance(batchType, saved.Count)
        Array.Copy(saved.ToArray(), result, saved.Count)
        m_Store.Save(batchType, result)
        Return saved.Sum(Function(b) CDec(b.Batch_Total_NR))
    End Function

    Public Function GetRegBalSummaryWithDetailsOneReg(ByVal Id As Integer, ByVal RegNoNr As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalSummary()
        Dim summaries As PosCommon.dtoRegBalSummary() = m_Store.SelectWithDetails(GetType(PosCommon.dtoRegBalSummary), Id)
        For Each s As PosCommon.dtoRegBalSummary In summaries
            s.RegBals = If(s.RegBals, {}).Where(Function(b) Same(b.Reg_No_NR, RegNoNr)).ToArray()
        Next
        Return summaries
    End Function

    Public Function GetRegBalSummaryWithDetailsOneUser(ByVal Id As Integer, ByVal UserID As Integer, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoRegBalSummary()
        Dim summaries As PosCommon.dtoRegBalSummary() = m_Store.SelectWithDetails(GetType(PosCommon.dtoRegBalSummary), Id)
        For Each s As PosCommon.dtoRegBalSummary In summaries
            s.RegBals = If(s.RegBals, {}).Where(Function(b) Same(b.User_ID, UserID)).ToArray()
        Next
        Return summaries
    End Function

    ''' <summary>
    ''' Both hold a value and the values are equal.
    ''' </summary>
    Private Shared Function Same(ByVal a As Decimal?, ByVal b As Decimal?) As Boolean
        Return a.HasValue AndAlso b.HasValue AndAlso a.Value = b.Value
    End Function

#End Region

#Region "Item setup"

    ''' <summary>
    ''' The category columns an item takes as its defaults, and the item column each goes to.
    ''' </summary>
    Private Shared ReadOnly s_ItemDefaults As String()() = {
        New String() {"Ref_Item_CD", "Ref_Item_CD"}, New String() {"Ref_Custom_ID", "Ref_Custom_ID"}, New String() {"Tax_YN", "Tax_YN"},
        New String() {"Fract_YN", "Fract_YN"}, New String() {"Prompt_For_Price_YN", "Prompt_For_Price_YN"}, New String() {"POS_Discountable_YN", "POS_Discountable_YN"},
        New String() {"Variable_Weight_YN", "Variable_Weight_YN"}, New String() {"Food_Stamps_YN", "Food_Stamps_YN"}, New String() {"Rain_Check_YN", "Rain_Check_YN"},
        New String() {"Default_Tax_ID1", "Tax1_ID"}, New String() {"Default_Tax_ID2", "Tax2_ID"}, New String() {"Default_Tax_ID3", "Tax3_ID"},
        New String() {"Default_Tax_ID4", "Tax4_ID"}, New String() {"Default_Tax_ID5", "Tax5_ID"}, New String() {"Default_Tax_ID6", "Tax6_ID"},
        New String() {"Default_Target_Margin_NR", "Target_Margin_NR"}}

    Public Sub SetItemDefaultsFromDept(ByVal DeptId As Integer, ByVal ua As PosCommon.UserAuth)
        For Each category As PosCommon.dtoCategory In m_Store.SelectWhere(GetType(PosCommon.dtoCategory), "Dept_ID", DeptId)
            SetItemDefaults(category)
        Next
    End Sub

    Public Sub SetItemDefaultsFromCat(ByVal CatId As Integer, ByVal ua As PosCommon.UserAuth)
        For Each category As PosCommon.dtoCategory In m_Store.SelectWhere(GetType(PosCommon.dtoCategory), "Category_ID", CatId)
            SetItemDefaults(category)
        Next
    End Sub

    ''' <summary>
    ''' Writes the category's item defaults onto the stored items of the category.
    ''' </summary>
    Private Sub SetItemDefaults(ByVal category As PosCommon.dtoCategory)
        For Each itemType As Type In {GetType(PosCommon.dtoItem), GetType(PosCommon.dtoV_Item)}
            Dim items As Array = m_Store.SelectWhere(itemType, "Category_ID", category.Category_ID)
            For Each item As Object In items
                TakeItemDefaults(item, category)
            Next
            m_Store.UpdateColumns(itemType, items, s_ItemDefaults.Select(Function(d) d(1)).Where(Function(c) itemType.GetProperty(c) IsNot Nothing).ToArray())
        Next
    End Sub

    ''' <summary>
    ''' Sets the item's default columns from the category, or from its sub-category where the category
    ''' lets sub-categories override (SubCategoryOverride_YN Y) and the sub-category holds the column.
    ''' </summary>
    Private Sub TakeItemDefaults(ByVal item As Object, ByVal category As PosCommon.dtoCategory)
        Dim subCategory As PosCommon.dtoSubCategory = Nothing
        If category.SubCategoryOverride_YN = "Y" AndAlso item.Sub_Category_ID IsNot Nothing Then
            subCategory = m_Store.SelectWhere(GetType(PosCommon.dtoSubCategory), "Sub_Category_ID", item.Sub_Category_ID).Cast(Of PosCommon.dtoSubCategory).FirstOrDefault()
        End If
        For Each d As String() In s_ItemDefaults
            Dim target As PropertyInfo = item.GetType().GetProperty(d(1))
            If target Is Nothing Then Continue For
            Dim source As Object = If(subCategory IsNot Nothing AndAlso GetType(PosCommon.dtoSubCategory).GetProperty(d(0)) IsNot Nothing, subCategory, category)
            target.SetValue(item, source.GetType().GetProperty(d(0)).GetValue(source))
        Next
    End Sub

    ''' <summary>
    ''' An item of the category (with its defaults) and sub-category for each selected catalog row:
    ''' the row's name, size, unit and scale columns, its UPC, a selling price (SLPRC), a cost (COST)
    ''' and a vendor part number with the row's cost; the catalog row then points at the item.
    ''' </summary>
    Public Sub GetAddCatalogItems(ByVal VendorCatalogItems As PosCommon.dtoV_VendorCatalog(), ByVal Import_CD As String, ByVal Dept_ID As Integer, ByVal Category_ID As Integer, ByVal Sub_Category_ID As Integer, ByVal CreateInventory As Boolean, ByVal CreateCase As Boolean, ByVal Default_Mfg As String, ByVal Default_Vendor_YN As String, ByVal ua As PosCommon.UserAuth, ByVal storeCatalogID As Integer)
        Dim category As PosCommon.dtoCategory = m_Store.SelectWhere(GetType(PosCommon.dtoCategory), "Category_ID", Category_ID).Cast(Of PosCommon.dtoCategory).FirstOrDefault()
        Dim copied As String() = {"Name_TX", "Size_TX", "Ref_Unit_CD", "Image_Url_TX", "TransmitToScale_YN", "PLU_TX", "Wrapped_Tare_Wght_NR", "Unwrapped_Tare_Wght_NR", _
                                  "Ingredients_TX", "Ingredients_ID", "Shelf_Life_TX", "Product_Life_TX"}
        For Each row As PosCommon.dtoV_VendorCatalog In If(VendorCatalogItems, {}).Where(Function(r) r IsNot Nothing AndAlso Not r.IsDeleted)
            Dim item As New PosCommon.dtoItem With {.Category_ID = Category_ID, .Activ_YN = "Y", .Store_Catalog_ID = If(storeCatalogID > 0, storeCatalogID, Nothing)}
            If Sub_Category_ID > 0 Then item.Sub_Category_ID = Sub_Category_ID
            For Each name As String In copied
                GetType(PosCommon.dtoItem).GetProperty(name).SetValue(item, GetType(PosCommon.dtoV_VendorCatalog).GetProperty(name).GetValue(row))
            Next
            If category IsNot Nothing Then TakeItemDefaults(item, category)
            m_Store.Save(GetType(PosCommon.dtoItem), {item})
            If Not String.IsNullOrEmpty(row.UPC_TX) Then
                m_Store.Save(GetType(PosCommon.dtoUPC), {New PosCommon.dtoUPC With {.Item_ID = item.Item_ID, .UPC_TX = row.UPC_TX, .Primary_YN = "Y", .Activ_YN = "Y"}})
            End If
            Dim cost As Decimal? = If(row.Unit_Cost_NR, row.Cost_NR)
            m_Store.Save(GetType(PosCommon.dtoPrice), {New PosCommon.dtoPrice With {.Item_ID = item.Item_ID, .Ref_Price_CD = PosCommon.DB_Ref_Price_CD.SLPRC, .Amnt_NR = If(row.Unit_Price_NR, row.Price_NR), .Start_Time_DT = Now, .Activ_YN = "Y"}, _
                                                       New PosCommon.dtoPrice With {.Item_ID = item.Item_ID, .Ref_Price_CD = PosCommon.DB_Ref_Price_CD.COST, .Amnt_NR = cost, .Start_Time_DT = Now, .Activ_YN = "Y"}})
            m_Store.Save(GetType(PosCommon.dtoV_VendorPartNo), {New PosCommon.dtoV_VendorPartNo With {.Item_ID = item.Item_ID, .Vendor_ID = row.Vendor_ID, .VendorPartNo = row.Vendor_Num_TX, _
                .Cost_NR = cost, .Case_Cost_NR = row.Cost_NR, .Default_Vendor_YN = Default_Vendor_YN, .Store_Catalog_ID = item.Store_Catalog_ID, .Order_YN = "Y", .Activ_YN = "Y"}})
            row.Item_ID = item.Item_ID
            If row.Vendor_Catalog_ID.HasValue Then m_Store.UpdateColumns(GetType(PosCommon.dtoV_VendorCatalog), {row}, "Item_ID")
        Next
    End Sub

    ''' <summary>
    ''' The vendor's catalog nutrition facts of each selected row (by vendor number) stored as the nutrition
    ''' facts of the row's item, each under the reference fact of its type's name.
    ''' </summary>
    Public Sub GetAddCatalogNutrifacts(ByVal VendorCatalogItems As PosCommon.dtoV_VendorCatalog(), ByVal VendorID As Integer, ByVal ua As PosCommon.UserAuth)
        Dim refs As PosCommon.dtoRefNutritionFacts() = m_Store.Select(GetType(PosCommon.dtoRefNutritionFacts), Nothing)
        Dim facts As PosCommon.dtoVendorCatalogNutritionFact() = m_Store.SelectWhere(GetType(PosCommon.dtoVendorCatalogNutritionFact), "Vendor_ID", VendorID)
        For Each row As PosCommon.dtoV_VendorCatalog In If(VendorCatalogItems, {}).Where(Function(r) r IsNot Nothing AndAlso Not r.IsDeleted AndAlso r.Item_ID.HasValue)
            Dim stored As PosCommon.dtoV_NutritionFact() = m_Store.SelectWhere(GetType(PosCommon.dtoV_NutritionFact), "Item_ID", row.Item_ID)
            Dim rows As New List(Of PosCommon.dtoV_NutritionFact)
            For Each fact As PosCommon.dtoVendorCatalogNutritionFact In facts.Where(Function(f) f.Activ_YN <> "N" AndAlso f.Vendor_Num_TX = row.Vendor_Num_TX)
                Dim ref As PosCommon.dtoRefNutritionFacts = refs.FirstOrDefault(Function(r) String.Equals(r.Name_TX, fact.Nutrition_Type_TX, StringComparison.OrdinalIgnoreCase))
                If ref Is Nothing Then Continue For
                Dim nf As PosCommon.dtoV_NutritionFact = If(stored.FirstOrDefault(Function(n) Same(n.Ref_Nutrition_Facts_ID, ref.Ref_Nutrition_Facts_ID)), _
                    New PosCommon.dtoV_NutritionFact With {.Item_ID = row.Item_ID, .Ref_Nutrition_Facts_ID = ref.Ref_Nutrition_Facts_ID})
                nf.Value_TX = fact.Nutrition_Value_TX
                nf.Percentage_Value_TX = fact.Nutrition_Percentage_Value_TX
                nf.Ref_Name_TX = ref.Name_TX
                nf.Activ_YN = "Y"
                rows.Add(nf)
            Next
            m_Store.Save(GetType(PosCommon.dtoV_NutritionFact), rows.ToArray())
        Next
    End Sub

    ''' <summary>
    ''' The scale columns of each row written back to its item (as an item and as a V_Item) and its
    ''' price to the price row, and the rows kept as sent for GetV_ScaleItemsWithAllPricess.
    ''' </summary>
    Public Sub UpdateScaleItem(ByVal dtocol As PosCommon.dtoV_ScaleItemsWithAllPrices(), ByVal ua As PosCommon.UserAuth)
        Dim scaleColumns As String() = {"Scale_Desc_TX", "Override_Desc_YN", "Wrapped_Tare_Wght_NR", "Unwrapped_Tare_Wght_NR", "Ingredients_TX", "Ingredients_ID", _
            "Shelf_Life_TX", "Product_Life_TX", "TransmitToScale_YN", "PLU_TX", "Dept_Num_ID", "CalculateQtyFromPrice_YN", "SendSpecialPrices_YN", "Label_Format_TX", _
            "Label_Format2_TX", "Force_Tare_YN", "Force_Shelf_Life_YN", "Force_Product_Life_YN", "Serving_Size_Name_TX", "Serving_Size_Per_Container_TX"}
        For Each row As PosCommon.dtoV_ScaleItemsWithAllPrices In If(dtocol, {}).Where(Function(r) r IsNot Nothing AndAlso r.Item_ID.HasValue)
            For Each itemType As Type In {GetType(PosCommon.dtoItem), GetType(PosCommon.dtoV_Item)}
                Dim items As Array = m_Store.SelectWhere(itemType, "Item_ID", row.Item_ID)
                Dim columns As String() = scaleColumns.Where(Function(c) itemType.GetProperty(c) IsNot Nothing).ToArray()
                For Each item As Object In items
                    For Each c As String In columns
                        itemType.GetProperty(c).SetValue(item, GetType(PosCommon.dtoV_ScaleItemsWithAllPrices).GetProperty(c).GetValue(row))
                    Next
                Next
                m_Store.UpdateColumns(itemType, items, columns)
            Next
            If row.Price_ID.HasValue Then
                m_Store.UpdateColumns(GetType(PosCommon.dtoPrice), {New PosCommon.dtoPrice With {.Price_ID = row.Price_ID, .Amnt_NR = row.Amnt_NR, .Start_Time_DT = row.Start_Time_DT, .End_Time_DT = row.End_Time_DT}}, _
                                      "Amnt_NR", "Start_Time_DT", "End_Time_DT")
            End If
        Next
        m_Store.Save(GetType(PosCommon.dtoV_ScaleItemsWithAllPrices), dtocol)
    End Sub

    Public Function GetAllScaleLocationsWithDetails(ByVal ua As PosCommon.UserAuth) As PosCommon.dtoScaleLocation()
        Return m_Store.Select(GetType(PosCommon.dtoScaleLocation), Nothing).Cast(Of PosCommon.dtoScaleLocation) _
            .SelectMany(Function(l) m_Store.SelectWithDetails(GetType(PosCommon.dtoScaleLocation), CInt(l.Scale_Location_ID)).Cast(Of PosCommon.dtoScaleLocation)).ToArray()
    End Function

#End Region

#Region "List shapes"

    Public Function GetV_ItemLiteWithDetails(ByVal id As Decimal, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_ItemLite
        Return m_Store.SelectWithDetails(GetType(PosCommon.dtoV_ItemLite), CInt(id)).Cast(Of PosCommon.dtoV_ItemLite).FirstOrDefault()
    End Function

    ''' <summary>
    ''' The sale with its details; the stand-in keeps one database, so DBName (an archive) reads it too.
    ''' </summary>
    Public Function GetV_SaleWithDetails(ByVal Id As Integer, ByVal DBName As String, ByVal ua As PosCommon.UserAuth) As PosCommon.dtoV_Sale()
        Return m_Store.SelectWithDetails(GetType(PosCommon.dtoV_Sale), Id)
    End Function

    ''' <summary>
    ''' GetUserWithDetails before sign-in: the key (Pbkdf2InitialString) stands for the UserAuth and must
    ''' be the server's own where it has one.
    ''' </summary>
    Public Function GetUserWithDetailsSalt(ByVal Id As Integer, ByVal key As String) As PosCommon.dtoUser()
        Dim own As String = Configuration.ConfigurationManager.AppSettings("Pbkdf2InitialString")
        If Not String.IsNullOrEmpty(own) AndAlso key <> own Then Throw New FaultException("The key does not match.")
        Return m_Store.SelectWithDetails(GetType(PosCommon.dtoUser), Id)
    End Function

    ''' <summary>
    ''' Compacts the stand-in's file (AutoUpdater.DBMaintenance).
    ''' </summary>
    Public Sub DatabaseMaintenance(ByVal ua As PosCommon.UserAuth)
        m_Store.Compact()
    End Sub

#End Region

End Class
