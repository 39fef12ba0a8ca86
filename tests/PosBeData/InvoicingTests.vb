Imports PosBeData

''' <summary>
''' Invoices, purchase orders and inventory lines drawing numbers and figures from the PosBeService stand-in.
''' </summary>
Public Class InvoicingTests
    Implements IClassFixture(Of PosBeStandIn)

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
            dm.LoadNewObjects()

            Dim invoices As New InvoiceCollection(dm)
            Dim first As Invoice = invoices.NewInvoice()
            Dim second As Invoice = invoices.NewInvoice()
            Assert.StartsWith("INV", first.InvoiceNo_TX)
            Assert.Equal(CInt(first.InvoiceNo_TX.Substring(3)) + 1, CInt(second.InvoiceNo_TX.Substring(3)))

            Dim orders As New PurchaseOrderCollection(dm)
            Dim order As PurchaseOrder = orders.NewPurchaseOrder()
            order.PO_No_TX = "7"
            orders.Update()
            Dim copy As PurchaseOrder = Assert.Single(orders.CopyPo())
            Assert.NotEqual(order.PO_No_TX, copy.PO_No_TX)
            Assert.NotEqual(order.PO_ID, copy.PO_ID)
        End Using
    End Sub
End Class
