Imports System.Globalization
Imports System.Threading
Imports PosBeData

''' <summary>
''' Item locator rows and their monthly sales, as the purchasing screens read and tick them.
''' </summary>
Public Class ItemLocatorTests

    <Fact>
    Public Sub TickingARowKeepsTheQuantityAlreadyEntered()
        Dim row As New V_ItemLocator()
        row.OrderQty = 4
        row.Selected = True
        Assert.Equal(4D, row.OrderQty)
        row.Selected = False
        Assert.Equal(0D, row.OrderQty)
    End Sub

    <Fact>
    Public Sub AMonthOfSalesIsNamedByItsMonthUnderADayFirstCulture()
        Dim saved As CultureInfo = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-GB")
        Try
            Dim sale As New V_ItemMonthSale()
            sale.LoadDataFromDto(New PosCommon.dtoV_ItemMonthSale With {.Month = 3, .Year = 2024})
            Assert.Equal("Mar-2024", sale.MonthYear)
        Finally
            Thread.CurrentThread.CurrentCulture = saved
        End Try
    End Sub

    <Fact>
    Public Sub APickListLineWithoutACaseSizeCountsInUnits()
        Dim line As New V_PickListItem()
        line.LoadDataFromDto(New PosCommon.dtoV_PickListItem With {.Order_Multiple_NR = 24D})
        Assert.Equal(24D, line.Order_Multiple_Cases)
        line.order_qty_nr = 12D
        line.Last_Order_Case_Qty = 4D
        Assert.Equal(48D, line.Last_Order_Qty)
        Assert.Equal(4D, line.Last_Order_Case_Qty)
        ' A transfer pick sheet line with a stored case size of zero shows no cases.
        Dim sheetLine As New V_TransferPickSheetReport With {.Order_Multiple_NR = 24D, .order_qty_nr = 0D}
        Assert.Equal(0D, sheetLine.Order_Multiple_Cases.Value)
    End Sub
End Class
