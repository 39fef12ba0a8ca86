Imports PosBeData

''' <summary>
''' Register balancing (RegBal.CalcRegBalTotals, RegBalSummaryCollection's one-register load) against
''' the sales the PosBeService stand-in stores.
''' </summary>
Public Class RegisterBalanceTests
    Implements IClassFixture(Of PosBeStandIn)

    Private ReadOnly m_StandIn As PosBeStandIn

    Public Sub New(ByVal standIn As PosBeStandIn)
        m_StandIn = standIn
    End Sub

    ''' <summary>
    ''' A sale of register reg on day with its lines (code, amount) and one payment (code, card company).
    ''' </summary>
    Private Shared Sub AddSale(ByVal dm As DataManager, ByVal reg As Integer, ByVal day As Date, ByVal pay As String, ByVal card As String, ParamArray lines As Object())
        ' lines alternates code and amount. The sale is saved first so Sale_ID exists for its
        ' lines and payment.
        Dim sales As New SaleCollection(dm)
        Dim sale As Sale = sales.NewSale()
        ' Every sale is timed at 10:00 on the given day.
        sale.Store_ID = 1 : sale.Reg_Num_NR = reg : sale.Trans_DT = day.AddHours(10)
        ' The index picks the odd positions, which are the amounts. For "MERCH", 20, "TAX", 1.6,
        ' "MFGDISC", -1 the total is 20 + 1.6 − 1 = 20.6.
        sale.Total_NR = lines.Where(Function(l, i) i Mod 2 = 1).Sum(Function(l) CDec(l))
        sales.Update()
        Dim dtls As New SaleDtlCollection(dm)
        For i As Integer = 0 To lines.Length - 1 Step 2
            Dim dtl As SaleDtl = dtls.NewSaleDtl()
            dtl.Sale_ID = sale.Sale_ID : dtl.Ref_Sale_Dtl_CD = lines(i) : dtl.Ext_Price_NR = lines(i + 1)
        Next
        dtls.Update()
        Dim pymts As New PymtCollection(dm)
        Dim p As Pymt = pymts.NewPymt()
        ' The one payment covers the whole sale total.
        p.Sale_ID = sale.Sale_ID : p.Ref_Sale_Pay_CD = pay : p.Ref_Card_CO_CD = card : p.Amnt_NR = sale.Total_NR : p.Activ_YN = "Y"
        pymts.Update()
    End Sub

    <Fact>
    Public Sub CalcRegBalTotalsFillsEachRegisterFromItsSalesOfTheDay()
        Using dm As DataManager = m_StandIn.NewDataManager()
            Dim summaries As New RegBalSummaryCollection(dm)
            Dim summary As RegBalSummary = summaries.NewRegBalSummary()
            summary.Store_ID = 1 : summary.Trans_DT = Today
            ' One RegBal per register is made under the summary, and all are saved by
            ' summaries.Update.
            For Each reg As Integer In {1, 2}
                summary.RegBals.NewRegBal().Reg_No_NR = reg
            Next
            summaries.Update()
            AddSale(dm, 1, Today, "CASH", Nothing, "MERCH", 10D, "TAX", 0.8D)
            AddSale(dm, 1, Today, "CC", "VISA", "MERCH", 20D, "TAX", 1.6D, "MFGDISC", -1D)
            AddSale(dm, 2, Today, "CASH", Nothing, "MERCH", 5D, "TAX", 0.4D)
            ' This sale is from yesterday, so register 1's totals must leave out its 99.
            AddSale(dm, 1, Today.AddDays(-1), "CASH", Nothing, "MERCH", 99D)

            For Each bal As RegBal In summary.RegBals
                bal.CalcRegBalTotals("Y")
            Next
            Dim stored As New RegBalSummaryCollection(dm)
            stored.LoadDataWithDetails(summary.Reg_Bal_Summary_ID.Value)
            Dim first As RegBal = stored(0).RegBals.Single(Function(b) b.Reg_No_NR = 1)
            ' Register 1 has sales 10 + 20 = 30, tax 0.8 + 1.6 = 2.4, and a manufacturer discount
            ' of 1 from the −1 line. Its transaction count is 2 because yesterday's sale is left
            ' out.
            Assert.Equal({30D, 2.4D, 1D, 2D}, {first.Sales_NR.Value, first.Tax_NR.Value, first.Mfg_Discnt_NR.Value, first.Trans_Count_Nr.Value})
            Assert.Equal(10.8D, first.PosCash)
            ' Cash is the 10.8 cash sale, and card payments are the 20.6 VISA sale.
            Assert.Equal(20.6D, first.TotalCardPayments)
            Dim second As RegBal = stored(0).RegBals.Single(Function(b) b.Reg_No_NR = 2)
            Assert.Equal({5D, 0.4D, 1D}, {second.Sales_NR.Value, second.Tax_NR.Value, second.Trans_Count_Nr.Value})
            Assert.Equal(5.4D, second.PosCash)

            Dim oneRegister As New RegBalSummaryCollection(dm)
            ' Only register 2's RegBal is loaded under the summary.
            oneRegister.LoadDataWithDetailsOneRegNo(summary.Reg_Bal_Summary_ID.Value, 2)
            Assert.Equal(2D, Assert.Single(oneRegister(0).RegBals).Reg_No_NR)
        End Using
    End Sub

    <Fact>
    Public Sub EntriesAddedToASavedBatchAreSavedThroughTheBatchList()
        Using dm As DataManager = m_StandIn.NewDataManager()
            Dim batches As New AccountingBatchCollection(dm)
            Dim batch As AccountingBatch = batches.NewAccountingBatch()
            batch.Batch_Name_TX = "Deposit"
            ' The batch is saved first, so Accounting_Batch_ID has a value to copy into the entry.
            batches.Update()
            Dim entry As AccountingEntry = batch.AccountingEntries.NewAccountingEntry()
            entry.Accounting_Batch_ID = batch.Accounting_Batch_ID : entry.Amnt_NR = 12.5D
            ' The entry is saved by the batch's child list alone, not by the batch list.
            batch.AccountingEntries.Update()

            Dim stored As New AccountingEntryCollection(dm)
            stored.Query.SetWhere_Accounting_Batch_ID_Equals(batch.Accounting_Batch_ID.Value.ToString())
            stored.LoadDataUsingQuery()
            Assert.Equal(12.5D, Assert.Single(stored).Amnt_NR)
        End Using
    End Sub

    <Fact>
    Public Sub SalesItemLinkIdsAreEmptyWithoutAccountSets()
        Using dm As DataManager = m_StandIn.NewDataManager()
            ' No account sets are created in this class, so no sales item links are expected.
            Assert.Empty(New AccountingHelper(dm).GetAllSalesItemLinkIds())
        End Using
    End Sub
End Class
