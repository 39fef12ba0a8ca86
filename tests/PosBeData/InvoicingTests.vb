Imports PosBeData

''' <summary>
''' Invoices, purchase orders and inventory lines drawing numbers and figures from the PosBeService stand-in.
''' </summary>
Public Class InvoicingTests
    Implements IClassFixture(Of PosBeStandIn)

    ''' <summary>
    ''' Shared fixture: numbers, orders and receipts build up in one store across the tests of this
    ''' class.
    ''' </summary>
    Private ReadOnly m_StandIn As PosBeStandIn

    Public Sub New(ByVal standIn As PosBeStandIn)
        m_StandIn = standIn
    End Sub

    <Fact>
    Public Sub NewInvoicesAndCopiedOrdersTakeTheNextNumbers()
        Using dm As DataManager = m_StandIn.NewDataManager()
            Dim settings As New SettingCollection(dm)
            Dim prefix As Setting = settings.NewSetting()
            prefix.Ref_Setting_CD = "INVOICEPREFIX" : prefix.Value_TX = "INV" : prefix.Activ_YN = "Y"
            settings.Update()
            ' LoadNewObjects runs after the prefix is saved so that NewInvoice picks it up.
            dm.LoadNewObjects()

            Dim invoices As New InvoiceCollection(dm)
            Dim first As Invoice = invoices.NewInvoice()
            Dim second As Invoice = invoices.NewInvoice()
            Assert.StartsWith("INV", first.InvoiceNo_TX)
            ' The part after the three-letter "INV" prefix must go up by one between two new
            ' invoices, for example INV41 then INV42.
            Assert.Equal(CInt(first.InvoiceNo_TX.Substring(3)) + 1, CInt(second.InvoiceNo_TX.Substring(3)))

            Dim orders As New PurchaseOrderCollection(dm)
            Dim order As PurchaseOrder = orders.NewPurchaseOrder()
            order.PO_No_TX = "7"
            orders.Update()
            ' CopyPo is expected to return one copy of the single saved order, with a number and
            ' key different from the original.
            Dim copy As PurchaseOrder = Assert.Single(orders.CopyPo())
            Assert.NotEqual(order.PO_No_TX, copy.PO_No_TX)
            Assert.NotEqual(order.PO_ID, copy.PO_ID)
        End Using
    End Sub
    <Fact>
    Public Sub NewCountAndAdjustLinesTakeTheLastReceivedCostElseTheCatalogCost()
        Using dm As DataManager = m_StandIn.NewDataManager()
            Dim receives As New InventoryReceiveCollection(dm)
            ' Two receipts of item 5, each saved inside the loop, so 2.75 is the later cost.
            For Each cost As Decimal In {2.4D, 2.75D}
                Dim line As InventoryReceiveDtl = receives.NewInventoryReceive().InventoryReceiveDtls.NewInventoryReceiveDtl()
                line.Item_ID = 5 : line.Qty_NR = 12 : line.Cost_NR = cost
                receives.Update()
            Next
            Dim catalog As New V_VendorCatalogCollection(dm)
            Dim row As V_VendorCatalog = catalog.NewV_VendorCatalog()
            ' Item 6 has no receipts, only this catalog cost.
            row.Item_ID = 6 : row.Unit_Cost_NR = 1.1D : row.Activ_YN = "Y"
            catalog.Update()

            Dim count As InventoryCountDtl = New InventoryCountCollection(dm).NewInventoryCount().InventoryCountDtls.NewInventoryCountDtl()
            count.Item_ID = 5
            ' The last received cost, 2.75, is expected and not the earlier 2.40.
            Assert.Equal(2.75D, count.Cost_NR)
            Dim adjust As InventoryAdjustDtl = New InventoryAdjustCollection(dm).NewInventoryAdjust().InventoryAdjustDtls.NewInventoryAdjustDtl()
            adjust.Item_ID = 6
            ' With no receipt, the active catalog row's cost is used.
            Assert.Equal(1.1D, adjust.Cost_NR)
        End Using
    End Sub

    <Fact>
    Public Sub OnOrderQtyIsWhatOpenOrdersStillAwait()
        Using dm As DataManager = m_StandIn.NewDataManager()
            Dim orders As New PurchaseOrderCollection(dm)
            Dim lines As New List(Of PurchaseOrderDtl)
            ' Two open orders and one cancelled order, each for 10 of item 8 shipped to warehouse
            ' 3.
            For Each status As String In {"OPEN", "OPEN", "CANCELLED"}
                Dim order As PurchaseOrder = orders.NewPurchaseOrder()
                order.PO_No_TX = "P" & orders.Count : order.Ref_PO_Sts_CD = status : order.Ship_To_Warehouse_ID = 3
                Dim line As PurchaseOrderDtl = order.PurchaseOrderDtls.NewPurchaseOrderDtl()
                line.Item_ID = 8 : line.Qty_NR = 10
                lines.Add(line)
            Next
            orders.Update()
            ' Four of the first order's ten came in.
            Dim receives As New InventoryReceiveCollection(dm)
            Dim received As InventoryReceiveDtl = receives.NewInventoryReceive().InventoryReceiveDtls.NewInventoryReceiveDtl()
            ' PO_Dtl_ID ties the receipt to the first open order's line.
            received.Item_ID = 8 : received.Qty_NR = 4 : received.PO_Dtl_ID = lines(0).PO_Detail_ID
            receives.Update()

            Dim tool As PurchaseToolWarehouseDtl = New PurchaseToolWarehouseDtlCollection(dm).NewPurchaseToolWarehouseDtl()
            tool.Item_ID = 8 : tool.Warehouse_ID = 3
            tool.LoadOnOrderQty()
            ' 16 = (10 − 4 received) + 10; the cancelled order's 10 are not counted.
            Assert.Equal(16D, tool.Order_Qty)
            tool.Warehouse_ID = 4
            tool.LoadOnOrderQty()
            ' No order ships to warehouse 4, so nothing is on order there.
            Assert.Equal(0D, tool.Order_Qty)
        End Using
    End Sub
    <Fact>
    Public Sub SavedInvoiceHoldsItsTaxableAndNonTaxableAmountsAndItsLinesItsNumber()
        Using dm As DataManager = m_StandIn.NewDataManager()
            dm.LoadNewObjects()
            Dim invoices As New InvoiceCollection(dm)
            Dim invoice As Invoice = invoices.NewInvoice()
            ' Each array is quantity, amount, Tax_YN and Activ_YN for one line.
            For Each line As Object() In {New Object() {2D, 3D, "Y", "Y"}, New Object() {1D, 4.5D, "N", "Y"}, New Object() {5D, 1D, "Y", "N"}}
                Dim dtl As InvoiceDtl = invoice.InvoiceDtls.NewInvoiceDtl()
                dtl.Item_ID = 1 : dtl.Qty_NR = line(0) : dtl.Amnt_NR = line(1) : dtl.Tax_YN = line(2) : dtl.Activ_YN = line(3)
            Next
            ' One Update saves the invoice together with its three lines.
            invoices.Update()

            Dim stored As New InvoiceCollection(dm)
            stored.Query.SetWhere_InvoiceNo_TX_Equals(invoice.InvoiceNo_TX)
            stored.LoadDataUsingQuery()
            ' 6 = 2 × 3 from the first line only, since the third line is taxable but inactive;
            ' 4.5 = 1 × 4.5 from the second line.
            Assert.Equal(6D, stored(0).Taxable_Amnt_NR)
            Assert.Equal(4.5D, stored(0).Non_Taxable_Amnt_NR)
            Dim lines As New InvoiceDtlCollection(dm)
            lines.Query.SetWhere_InvoiceNo_TX_Equals(invoice.InvoiceNo_TX)
            lines.LoadDataUsingQuery()
            ' All three lines, including the inactive one, are stored under the invoice number.
            Assert.Equal(3, lines.Count)
        End Using
    End Sub
    <Fact>
    Public Sub LinesOfANewReceiptSaveAndLoadThroughTheirOwnList()
        Using dm As DataManager = m_StandIn.NewDataManager()
            ' The receipt itself is never saved; only its line list is updated and then reloaded.
            Dim lines As InventoryReceiveDtlCollection = New InventoryReceiveCollection(dm).NewInventoryReceive().InventoryReceiveDtls
            Dim line As InventoryReceiveDtl = lines.NewInventoryReceiveDtl()
            line.Item_ID = 9 : line.Qty_NR = 3
            lines.Update()
            ' The same list is queried again, and the reload replaces its contents.
            lines.Query.SetWhere_Item_ID_Equals("9")
            lines.LoadDataUsingQuery()
            Assert.Equal(3D, Assert.Single(lines).Qty_NR)
        End Using
    End Sub
    <Fact>
    Public Sub LinesOfANewCountSaveAndLoadThroughTheirOwnList()
        Using dm As DataManager = m_StandIn.NewDataManager()
            Dim lines As InventoryCountDtlCollection = New InventoryCountCollection(dm).NewInventoryCount().InventoryCountDtls
            Dim line As InventoryCountDtl = lines.NewInventoryCountDtl()
            line.Item_ID = 10 : line.Qty_NR = 4
            lines.Update()
            lines.Query.SetWhere_Item_ID_Equals("10")
            lines.LoadDataUsingQuery()
            Assert.Equal(4D, Assert.Single(lines).Qty_NR)
            ' GetClone must carry the loaded quantity as well.
            Assert.Equal(4D, Assert.Single(lines.GetClone()).Qty_NR)
        End Using
    End Sub

    <Fact>
    Public Sub LinesAddedThroughTheInvoiceAreSavedAndReloadedThere()
        Using dm As DataManager = m_StandIn.NewDataManager()
            dm.LoadNewObjects()
            Dim invoices As New InvoiceCollection(dm)
            Dim invoice As Invoice = invoices.NewInvoice()
            ' The invoice is saved first so it has an Invoice_ID, which the line is then given
            ' explicitly.
            invoices.Update()
            Dim dtl As InvoiceDtl = invoice.InvoiceDtls.NewInvoiceDtl()
            dtl.Invoice_ID = invoice.Invoice_ID : dtl.Item_ID = 1 : dtl.Qty_NR = 1 : dtl.Amnt_NR = 2.5D
            invoice.InvoiceDtls.Update()

            ' The invoice's own line list is reloaded by key, and the saved amount must come back.
            invoice.InvoiceDtls.Query.SetWhere_Invoice_ID_Equals(invoice.Invoice_ID.Value)
            invoice.InvoiceDtls.LoadDataUsingQuery()
            Assert.Equal(2.5D, Assert.Single(invoice.InvoiceDtls).Amnt_NR)
        End Using
    End Sub

    <Fact>
    Public Sub KitLinesTakeTheFormulaPriceOnACommaDecimalMachine()
        Using dm As DataManager = m_StandIn.NewDataManager()
            dm.LoadNewObjects()
            Dim items As New ItemCollection(dm)
            Dim basket As Item = items.NewItem()
            basket.Name_TX = "Gift basket" : basket.Ref_Item_CD = "KIT"
            items.Update()
            Dim prices As New PriceCollection(dm)
            Dim price As Price = prices.NewPrice()
            ' The formula doubles the price; 30 is the item's price, while the expected kit figure
            ' below comes from the kit line's 20.5.
            price.Item_ID = basket.Item_ID : price.Ref_Price_CD = "SLPRC" : price.Amnt_NR = 30D : price.Formula_TX = "@PRICE*2"
            prices.Update()
            Dim kits As New KitCollection(dm)
            Dim part As Kit = kits.NewKit()
            ' Kit line price 20.5, the value the formula is expected to act on.
            part.Item_ID = basket.Item_ID : part.Kit_Item_ID = 1 : part.Qty_NR = 1 : part.Reg_Kit_Dtl_Price_NR = 20.5D
            kits.Update()
            Dim dtl As InvoiceDtl = New InvoiceCollection(dm).NewInvoice().InvoiceDtls.NewInvoiceDtl()
            dtl.Item_ID = basket.Item_ID

            ' The current culture is saved here and restored in Finally, so a failure cannot leave
            ' de-DE set for other tests.
            Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
            Try
                ' Run under de-DE, where the decimal separator is a comma, to check that 20.5
                ' still reads as twenty and a half.
                dtl.CreateInvoiceDtlKits()
            Finally
                Threading.Thread.CurrentThread.CurrentCulture = culture
            End Try
            ' 41 = 20.5 × 2 from the formula.
            Assert.Equal(41D, Assert.Single(dtl.InvoiceDtlKits).Reg_Kit_Dtl_Price_NR)
        End Using
    End Sub

    <Fact>
    Public Sub APayToAddressSetOnAVendorIsTheOneReadBack()
        Dim vendor As New V_VendorMfg()
        ' The vendor already has a default "PAY" address before a new one is assigned.
        Dim old As VendorAddress = vendor.Addresses.NewVendorAddress()
        old.Ref_Address_CD = "PAY" : old.Default_YN = "Y"
        Dim given As New VendorAddress With {.Ref_Address_CD = "PAY", .Default_YN = "Y", .Address_TX = "2 Mill Road"}
        vendor.PayToAddress = given
        ' The getter must return the assigned object itself, not the older default address.
        Assert.Same(given, vendor.PayToAddress)
        ' A vendor with no address gets the given one as its pay address.
        Dim fresh As New V_VendorMfg()
        Dim pay As New VendorAddress With {.Address_TX = "3 Bay Lane"}
        ' Assigned to a vendor whose address list is empty.
        fresh.PayToAddress = pay
        Assert.Same(pay, fresh.PayToAddress)
    End Sub

    <Fact>
    Public Sub ACostRowWithoutAnInventoryDateIsSavedAndReloaded()
        Using dm As DataManager = m_StandIn.NewDataManager()
            Dim costs As New ItemCostCollection(dm)
            Dim cost As ItemCost = costs.NewItemCost()
            ' Inventory_In_DT is never set.
            cost.Item_ID = 9 : cost.Qty_NR = 3 : cost.Cost_NR = 1.25D
            costs.Update()

            Dim stored As New ItemCostCollection(dm)
            ' Here the key is passed as a number, while the other tests pass it as text.
            stored.Query.SetWhere_Item_ID_Equals(9)
            stored.LoadDataUsingQuery()
            Assert.Equal(1.25D, Assert.Single(stored).Cost_NR)
            ' Appending "" turns Nothing into "", so this passes whether the date comes back empty
            ' or as Nothing after GetClone and GetDto.
            Assert.Equal("", stored(0).GetClone().GetDto().Inventory_In_DT & "")
        End Using
    End Sub
End Class
