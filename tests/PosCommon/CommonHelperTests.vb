Imports PosCommon

''' <summary>
''' PosCommon's hand-written helpers that compute something.
''' </summary>
Public Class CommonHelperTests
    ''' <summary>
    ''' Smallest IPosBarcode needed by GetBarCodeResult; a fresh instance goes into each read, and
    ''' the test checks only the ItemNo, Qty, Price and BarcodeType it comes back with.
    ''' </summary>
    Private Class Barcode
        Implements IPosBarcode
        Public Property ItemNo As String Implements IPosBarcode.ItemNo
        Public Property Price As Decimal Implements IPosBarcode.Price
        Public Property Qty As Decimal Implements IPosBarcode.Qty
        Public Property ScannedValue As String Implements IPosBarcode.ScannedValue
        Public Property BarcodeType As Integer Implements IPosBarcode.BarcodeType
        Public Property StoreID As Integer Implements IPosBarcode.StoreID
        Public Property RegNo As Integer Implements IPosBarcode.RegNo
        Public Property POSSaleNo As Decimal Implements IPosBarcode.POSSaleNo
        Public Property BarcodeDate As Date Implements IPosBarcode.BarcodeDate
    End Class

    <Fact>
    Public Sub GzipHelperRoundTrip()
        ' Two hundred copies of one word repeat heavily, so the gzip output should come out
        ' smaller than USize, which holds the uncompressed length.
        Dim list As New List(Of String)(Enumerable.Repeat("Bakery", 200))
        Dim packed As ByteHelper = GzipHelper.SerializeAndCompress(list)
        Assert.True(packed.ByteArr.Length < packed.USize)
        ' The packed bytes and USize go back into UncompressAndDeserialize, and the list that
        ' comes out must match item for item.
        Assert.Equal(list, CType(GzipHelper.UncompressAndDeserialize(packed.ByteArr, packed.USize), List(Of String)))
    End Sub

    <Fact>
    Public Sub BarcodeCommonHelperReadsEachFormat()
        ' These settings drive every read below: five characters of item number, four digits of
        ' price, no quantity taken from price barcodes, no GS1, a "99" prefix exempt from scale
        ' handling, and customer cards numbered from 1000 to 1999.
        Dim settings As New Dictionary(Of String, String) From {
            {"ScaleCalcExemptions", "99"}, {"PriceLengthInBarcode", "4"}, {"SKULengthInBarcode", "5"},
            {"CalcQtyFromBarcode", "False"}, {"EnableGS1Barcodes", "False"}, {"CustCardRange", "1000-1999"}}
        Dim h As New BarcodeCommonHelper(settings)
        ' All other arguments stay fixed, so each case changes only the scanned text and the
        ' optional list of diagrams.
        Dim read = Function(text As String, diagrams As List(Of String)) h.GetBarCodeResult(text, diagrams, Nothing, New Barcode, 2)

        Dim bc = read("<<AB0015000299", Nothing)
        Assert.Equal(Tuple.Create("AB", 1.5D, 2.99D, 2), Tuple.Create(bc.ItemNo, bc.Qty, bc.Price, bc.BarcodeType))
        ' With the settings above, "212345001995" splits into the leading 2, item 12345 (five
        ' characters), price 0199 read as 1.99 (four digits), and a final 5.
        bc = read("212345001995", Nothing)
        Assert.Equal(Tuple.Create("12345", 1.99D, 3), Tuple.Create(bc.ItemNo, bc.Price, bc.BarcodeType))
        ' 1500 lies inside the card range 1000-1999, so it reads as type 5 rather than as an item.
        bc = read("1500", Nothing)
        Assert.Equal(5, bc.BarcodeType)
        ' 2500 lies outside the card range, so it stays a plain item number of type 0.
        bc = read("2500", Nothing)
        Assert.Equal(Tuple.Create("2500", 0), Tuple.Create(bc.ItemNo, bc.BarcodeType))
        ' Because "99" is listed in ScaleCalcExemptions, this value is not split into fields and
        ' comes back whole as the item number.
        bc = read("991234", Nothing)
        Assert.Equal(Tuple.Create("991234", 0), Tuple.Create(bc.ItemNo, bc.BarcodeType))
        ' Once a diagram is given the result is type 2, and both letter forms pull 12345 from the
        ' five positions after the 29 prefix and 1.99 from the next four digits.
        bc = read("291234501997", New List(Of String) From {"2-29UUUUU$$$$C"})
        Assert.Equal(Tuple.Create("12345", 1.99D, 2), Tuple.Create(bc.ItemNo, bc.Price, bc.BarcodeType))
        bc = read("291234501997", New List(Of String) From {"2-29PPPPP$$$$C"})
        Assert.Equal(Tuple.Create("12345", 1.99D, 2), Tuple.Create(bc.ItemNo, bc.Price, bc.BarcodeType))
        ' A literal after a field ends it, and a backslash takes no position.
        bc = read("291234501997", New List(Of String) From {"2-29PPPPP$$$$7"})
        Assert.Equal(Tuple.Create("12345", 1.99D, 2), Tuple.Create(bc.ItemNo, bc.Price, bc.BarcodeType))
        ' "P1123450199" against "\P1PPPPP$$$$" matches the literal P and 1, then 12345, then 0199
        ' as 1.99.
        bc = read("P1123450199", New List(Of String) From {"2-\P1PPPPP$$$$"})
        Assert.Equal(Tuple.Create("12345", 1.99D, 2), Tuple.Create(bc.ItemNo, bc.Price, bc.BarcodeType))
    End Sub

    <Fact>
    Public Sub TaxGetTaxUsesPennsylvaniaBracketsOnlyForPAAtSixPercent()
        ' 12.40 at 6% is 0.744, which would round to 0.74, so 0.75 shows that the PA bracket table
        ' was used.
        Assert.Equal(0.75D, Tax.GetTax(12.4D, "PA", 0.06D))
        Assert.Equal(-0.75D, Tax.GetTax(-12.4D, "PA", 0.06D))
        ' 1.10 at 6% is 0.066, and the bracket gives 0.06 rather than the rounded 0.07.
        Assert.Equal(0.06D, Tax.GetTax(1.1D, "PA", 0.06D))
        ' Any other state is plain rounding: 10.25 at 7% is 0.7175, which gives 0.72.
        Assert.Equal(0.72D, Tax.GetTax(10.25D, "NY", 0.07D))
    End Sub

    <Fact>
    Public Sub CardHelperRemovesGivenChars()
        Dim h As New CardHelper
        Assert.Equal("123456", h.RemoveCharsFromCustCardNo("12-34 56", {"-"c, " "c}))
        Assert.Equal("", h.RemoveCharsFromCustCardNo(Nothing, {"-"c}))
    End Sub

    <Fact>
    Public Sub HashCodeCombineIsOrderedAndWraps()
        ' The hash starts at 5381, and for each value it multiplies by 33 and then adds the
        ' value's hash.
        Assert.Equal(5381 * 33 + 1, HashCode.Combine(1))
        Assert.Equal((5381 * 33 + 1) * 33 + 2, HashCode.Combine(1, 2))
        Assert.NotEqual(HashCode.Combine(1, 2), HashCode.Combine(2, 1))
        ' A Nothing element adds 0, so only the multiply step shows.
        Assert.Equal(5381 * 33, HashCode.Combine(New Object() {Nothing}))
        ' 177573 + 2147483647 goes past Integer.MaxValue, and the expected -2147306076 shows the
        ' sum wrapping by 2^32 instead of throwing.
        Assert.Equal(CInt(5381L * 33 + Integer.MaxValue - 4294967296L), HashCode.Combine(Integer.MaxValue))
    End Sub

    <Fact>
    Public Sub UriExtensionsExtractsNameValuePairs()
        ' "q=a=b" splits only at its first "=", "flag" has no "=" and so gets an empty value, and
        ' %20 decodes to a space.
        Dim p = New Uri("http://localhost/page?store=12&item=AB%2012&q=a=b&flag").ExtractParameters()
        Assert.Equal({"store", "item", "q", "flag"}, p.Keys)
        Assert.Equal({"12", "AB 12", "a=b", ""}, p.Values)
    End Sub

    <Fact>
    Public Sub NullableFallbackTakesFirstValue()
        Dim none As Integer? = Nothing
        Assert.Equal(5, CType(5, Integer?).Fallback(3))
        ' Arguments are tried in order, and the first one that has a value wins, so the Nothing
        ' argument is skipped in favour of 3.
        Assert.Equal(3, none.Fallback(Nothing, 3, 4))
        Assert.False(none.Fallback(none).HasValue)
    End Sub

    <Fact>
    Public Sub NumberIsNullOrZero()
        Assert.True(Number.IsNullOrZero(Nothing))
        Assert.True(Number.IsNullOrZero("0"))
        ' Text that is not a number counts as zero, while 0.4 below does not, so the value is
        ' never rounded to a whole number.
        Assert.True(Number.IsNullOrZero("abc"))
        Assert.False(Number.IsNullOrZero(5))
        Assert.False(Number.IsNullOrZero("7"))
        Assert.False(Number.IsNullOrZero("12.50"))
        Assert.False(Number.IsNullOrZero(0.4))
    End Sub
End Class
