Imports PosBeData

''' <summary>
''' PriceHelper's store prices over prices saved through the PosBeService stand-in.
''' </summary>
Public Class PriceHelperTests
    Implements IClassFixture(Of PosBeStandIn)

    Private ReadOnly m_StandIn As PosBeStandIn

    Public Sub New(ByVal standIn As PosBeStandIn)
        m_StandIn = standIn
    End Sub

    <Fact>
    Public Sub AGroupGetsItsGroupPriceOrElseTheRegularOne()
        Using dm As DataManager = m_StandIn.NewDataManager()
            ' Items 100 and 102 have a price for customer group 7; item 101 only its regular price.
            Dim prices As New PriceCollection(dm)
            ' Each tuple is (Item_ID, amount, customer group). A Nothing group is the regular
            ' price.
            For Each row In {Tuple.Create(100D, 3.5D, CType(Nothing, Decimal?)), Tuple.Create(100D, 2.5D, CType(7D, Decimal?)),
                             Tuple.Create(101D, 3D, CType(Nothing, Decimal?)),
                             Tuple.Create(102D, 5D, CType(Nothing, Decimal?)), Tuple.Create(102D, 4D, CType(7D, Decimal?))}
                Dim p As Price = prices.NewPrice()
                p.Item_ID = row.Item1 : p.Amnt_NR = row.Item2 : p.Ref_Cust_Group_ID = row.Item3
                ' Store_ID Nothing means the price is not tied to a store. The start is yesterday,
                ' so the price has already begun.
                p.Ref_Price_CD = "SLPRC" : p.Store_ID = Nothing : p.Start_Time_DT = Today.AddDays(-1)
            Next
            prices.Update()

            ' The arguments are store 1 and group 7, and .Result blocks until the task ends. Item
            ' 100 takes its group price 2.50 over 3.50, 101 falls back to 3.00, and 102 takes 4.00
            ' over 5.00.
            Dim found As PriceCollection = New PriceHelper(dm).GetStorePricesAsync(New List(Of String) From {"100", "101", "102"}, 1, 7).Result
            Assert.Equal({"100 2.50", "101 3.00", "102 4.00"}, found.Select(Function(p) String.Format("{0} {1:0.00}", p.Item_ID, p.Amnt_NR)))

            ' Item 100 also has a group price of store 1; item 103 only a regular price of store 1.
            For Each row In {Tuple.Create(100D, 2.25D, CType(7D, Decimal?)), Tuple.Create(103D, 6D, CType(Nothing, Decimal?))}
                Dim p As Price = prices.NewPrice()
                p.Item_ID = row.Item1 : p.Amnt_NR = row.Item2 : p.Ref_Cust_Group_ID = row.Item3
                p.Ref_Price_CD = "SLPRC" : p.Store_ID = 1 : p.Start_Time_DT = Today.AddDays(-1)
            Next
            prices.Update()
            ' Item 100 now takes store 1's group price 2.25 over the storeless 2.50. Item 103 has
            ' only its store-1 regular price, 6.00.
            found = New PriceHelper(dm).GetStorePricesAsync(New List(Of String) From {"100", "103"}, 1, 7).Result
            Assert.Equal({"100 2.25", "103 6.00"}, found.Select(Function(p) String.Format("{0} {1:0.00}", p.Item_ID, p.Amnt_NR)))
        End Using
    End Sub

    <Fact>
    Public Sub ANewPriceTakesTheStoreOfTheOpenEndedListPrice()
        Using dm As DataManager = m_StandIn.NewDataManager()
            ' Item 200 ends on day 5 in store 3, has no end in store 4 and ends on day 20 in store 7.
            Dim prices As New PriceCollection(dm)
            ' Each tuple is (Store_ID, End_Time_DT): store 3 ends in 5 days, store 4 has no end,
            ' and store 7 ends in 20 days.
            For Each row In {Tuple.Create(3D, CType(Today.AddDays(5), Date?)), Tuple.Create(4D, CType(Nothing, Date?)), Tuple.Create(7D, CType(Today.AddDays(20), Date?))}
                Dim p As Price = prices.NewPrice()
                p.Item_ID = 200 : p.Amnt_NR = 1D : p.Store_ID = row.Item1 : p.End_Time_DT = row.Item2
            Next
            prices.Update()

            Dim itemPrices As New PriceCollection(dm)
            itemPrices.Query.SetWhere_Item_ID_Equals("200")
            ' The rows are ordered by Price_ID, so the list holds them in the order they were
            ' saved.
            itemPrices.Query.DataQuery.OrderBy = "Price_ID"
            itemPrices.LoadDataUsingQuery()
            Assert.Equal(3, itemPrices.Count)
            ' A row added to the loaded list starts with Store_ID 4, the store of the only price
            ' without an end. The row is never saved.
            Assert.Equal(4D, itemPrices.NewPrice().Store_ID.Value)
        End Using
    End Sub
End Class
