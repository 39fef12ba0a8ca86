Imports PosBeData

''' <summary>
''' An invoice's tax and totals from its lines and the store's taxes, through the PosBeService stand-in.
''' </summary>
Public Class InvoiceTests
    Implements IClassFixture(Of PosBeStandIn)

    ''' <summary>
    ''' Shared fixture, so the taxes saved in one test remain stored for the rest of the class.
    ''' </summary>
    Private ReadOnly m_StandIn As PosBeStandIn

    Public Sub New(ByVal standIn As PosBeStandIn)
        m_StandIn = standIn
    End Sub

    ''' <summary>
    ''' Each figure is read twice to check that a second read gives the same result. The tax works
    ''' out as 10 × (5% + 2%) = 0.70 plus 20 × 5% = 1.00.
    ''' </summary>
    Private Shared Sub AssertTotals(ByVal inv As Invoice)
        ' 30.00 at 5% and 10.00 at 2%: 1.70 tax; 5.00 prepaid.
        For i As Integer = 1 To 2
            Assert.Equal(1.7D, inv.InvoiceTax_NR)
            ' 31.70 = 30.00 of lines + 1.70 tax.
            Assert.Equal(31.7D, inv.GrandInvoiceTotal)
            ' 26.70 = 31.70 − 5.00 prepaid.
            Assert.Equal(26.7D, inv.AmountDue)
        Next
    End Sub

    <Fact>
    Public Sub TwoTaxesOnTwoLinesReadTheSameTwiceAndAfterAReload()
        Using dm As DataManager = m_StandIn.NewDataManager()
            Dim taxes As New TaxStoreCollection(dm)
            ' Tax IDs 1 and 2 with rates given as fractions (0.05 is 5%), both for store 1.
            For Each t In {Tuple.Create(1D, "ST", 0.05D), Tuple.Create(2D, "CTY", 0.02D)}
                Dim tax As TaxStore = taxes.NewTaxStore()
                tax.TAX_ID = t.Item1 : tax.TAX_CODE = t.Item2 : tax.DESCRIPTION = t.Item2 : tax.TAX_RATE = t.Item3 : tax.Store_ID = 1D
            Next
            taxes.Update()
            dm.LoadNewObjects()
            ' Set after LoadNewObjects so the user's store matches the taxes' Store_ID of 1.
            dm.UserInfo.Store_ID = 1D

            Dim invoices As New InvoiceCollection(dm)
            Dim inv As Invoice = invoices.NewInvoice()
            inv.Cust_ID = 1D
            inv.PrePayments = 5D
            Dim both As InvoiceDtl = inv.InvoiceDtls.NewInvoiceDtl()
            both.Amnt_NR = 10D : both.Tax_YN = "Y" : both.Tax1_ID = 1D : both.Tax2_ID = 2D
            Dim stateOnly As InvoiceDtl = inv.InvoiceDtls.NewInvoiceDtl()
            stateOnly.Amnt_NR = 20D : stateOnly.Tax_YN = "Y" : stateOnly.Tax1_ID = 1D
            ' First checked in memory before anything is saved.
            AssertTotals(inv)

            invoices.Update()
            Dim reloaded As New InvoiceCollection(dm)
            ' The reloaded invoice, with its lines, must give the same totals as the one built in
            ' memory.
            reloaded.LoadDataWithDetails(inv.Invoice_ID.Value)
            Dim stored As Invoice = Assert.Single(reloaded)
            Assert.Equal(2, stored.InvoiceDtls.Count)
            AssertTotals(stored)
        End Using
    End Sub

    <Fact>
    Public Sub AnInvoiceOrPaymentWithNothingAppliedOwesOrHoldsItsWholeAmount()
        Dim inv As New V_UnpaidInvoice()
        ' Only the total is set, so the whole 250 is expected as the balance.
        inv.LoadDataFromDto(New PosCommon.dtoV_UnpaidInvoice With {.invoice_total_nr = 250D})
        Assert.Equal(250D, inv.InvoiceBalance)
        Dim pymt As New V_UnappliedPayments()
        ' Only the unit price is set, so all 25 is expected to be unapplied.
        pymt.LoadDataFromDto(New PosCommon.dtoV_UnappliedPayments With {.Unit_Price_NR = 25D})
        Assert.Equal(25D, pymt.UnappliedAmount)
    End Sub
End Class
