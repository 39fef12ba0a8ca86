Imports GalriVik

''' <summary>
''' Each SetWhere_ method adds at most one criterion to the query held through the base class. Input
''' that fails a method's guard adds nothing. Numeric columns have Equals, GreaterThan and IsNull.
''' Text columns have Equals, Contains, StartsWith, EndsWith, EqualsNoCase, an option-code form and
''' IsNull. Date columns have Equals, Range, DateTrunc, GreaterThan and IsNull.
''' </summary>
Public Class ItemVendorQueryHelper
    Inherits BaseQueryHelper

''' <summary>
''' Adds a single UPC_TX criterion that carries a list of codes in one string, rather than one
''' criterion per code.
''' </summary>
Public Sub SetWhere_UPC_TX_In(upcs As IEnumerable(Of String))
    ' Nothing or an empty sequence adds no criterion, and neither does a sequence whose entries
    ' are all blank or whitespace-only.
    If upcs IsNot Nothing AndAlso upcs.Any(Function(upc) Not String.IsNullOrWhiteSpace(upc)) Then
        ' Blank and whitespace-only entries are dropped here. Where is deferred, so the caller's
        ' sequence is walked again when String.Join runs below. The source must yield the same
        ' items on each pass.
        upcs = upcs.Where(Function(upc) Not String.IsNullOrWhiteSpace(upc))
        ' The criterion is reached through the DataQuery member here, while every other method in
        ' this class uses the m_DataQuery field. Nothing is called after the With block to attach
        ' the object, so whatever NewQueryCriteria returns is the criterion; the fields set below
        ' are its whole content.
        With Me.DataQuery.NewQueryCriteria
            ' This is the same column that SetWhere_UPC_TX_Equals and its siblings filter. Calling
            ' this method and one of those adds two separate criteria on UPC_TX, one holding the
            ' joined list and one holding a single value.
            .colname = "UPC_TX"
            ' This criterion uses op SubQuery with the list in NamedSubQuery. No value or DataType
            ' is set on it, unlike the AddCriteria calls elsewhere in this class.
            .op = DataqueryOps.InQuery
            ' Each UPC has its single quotes doubled and is wrapped in single quotes, then the
            ' entries are joined with commas. For example, {"123", "O'K"} becomes '123','O''K'. No
            ' spaces are added between entries.
            .NamedSubQuery = String.Join(",", upcs.Select(Function(upc) $"'{upc.Replace("'", "''")}'").ToArray)
        End With
    End If
End Sub


        ''' <summary>
        ''' Worked cases: "12" passes every test and is sent as 12D. "abc" fails IsNumeric, and "0"
        ''' fails the zero test, so both return early. A 30-digit number passes IsNumeric, and CDbl
        ''' gives a non-zero Double, but CDec then throws OverflowException because the value lies
        ''' beyond Decimal's range.
        ''' </summary>
        Public Sub SetWhere_Part_ID_Equals(ByVal value As String)
            ' The Nothing test must come first. OrElse short-circuits, so Trim runs only on a
            ' non-null string, and CDbl runs only after IsNumeric has accepted the text. Zero
            ' counts as no filter, so "0" or "0.00" adds nothing, the same as blank or non-numeric
            ' input.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
            ' The value is converted with CDec and sent as a Decimal. IsNumeric, CDbl and CDec all
            ' parse using the current culture's number format.
            m_DataQuery.AddCriteria("Part_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End Sub
        ''' <summary>
        ''' A negative value such as "-5" passes the guard and asks for Part_ID greater than -5.
        ''' Surrounding spaces in the text are not stripped before it is forwarded, because the
        ''' trimmed copy is used only in the blank test.
        ''' </summary>
        Public Sub SetWhere_Part_ID_GreaterThan(ByVal value As String)
            ' The guard has three tests, not four. Blank and non-numeric input return early, but
            ' there is no CDbl comparison, so no number is ever rejected for its size.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) Then Return
            ' Unlike Equals, zero passes this guard, so "0" gives a Part_ID greater-than-0 filter.
            ' The string itself is passed, not a converted number, with DataType "Decimal".
            m_DataQuery.AddCriteria("Part_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End Sub
        ''' <summary>
        ''' There is no guard, so each call adds one more IsNull criterion. Two calls on the same
        ''' query leave two identical criteria on Part_ID.
        ''' </summary>
        Public Sub SetWhere_Part_ID_IsNull()
            ' IsNull takes no input. String.Empty fills the value slot, with DataType "Decimal".
            m_DataQuery.AddCriteria("Part_ID", [String].Empty, "Decimal", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' String.Trim removes tabs and line breaks as well as spaces, so input made only of those
        ''' characters also counts as blank here.
        ''' </summary>
        Public Sub SetWhere_VendorPartNo_Equals(ByVal value As String)
            ' Whitespace-only input is treated as absent. A non-blank value is passed with its
            ' leading and trailing spaces kept, because the trimmed copy is used only for the
            ' test.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            ' Plain Equals leaves off the trailing True argument. EqualsNoCase and the Contains,
            ' StartsWith and EndsWith variants all pass it.
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals)
        End Sub
        ''' <summary>
        ''' The guard is the same blank test used by Equals. A lone space adds nothing, while "a b"
        ''' is sent whole, inner space included.
        ''' </summary>
        Public Sub SetWhere_VendorPartNo_Contains(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            ' Contains, StartsWith and EndsWith all pass True as the last argument.
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Contains, True)
        End Sub
        ''' <summary>
        ''' Leading spaces are part of the prefix that is passed, so " AB" is not the same filter as
        ''' "AB".
        ''' </summary>
        Public Sub SetWhere_VendorPartNo_StartsWith(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.StartsWith, True)
        End Sub
        ''' <summary>
        ''' Trailing spaces are kept in the suffix that is passed, for the same reason that
        ''' StartsWith keeps leading ones.
        ''' </summary>
        Public Sub SetWhere_VendorPartNo_EndsWith(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.EndsWith, True)
        End Sub
        ''' <summary>
        ''' The value goes out untrimmed, as it does in plain Equals, so the two methods send the
        ''' same text and differ only in the final flag.
        ''' </summary>
        Public Sub SetWhere_VendorPartNo_EqualsNoCase(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            ' Same operator as SetWhere_VendorPartNo_Equals; the trailing True argument is the
            ' only difference.
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals, True)
        End Sub
        ''' <summary>
        ''' Dispatches on an option code. "C" means contains, "E" or empty means equals, "SW" means
        ''' starts with, "EW" means ends with, and "ENC" means equals with the True flag. Under the
        ''' default Option Compare Binary, codes match case-sensitively. Lower-case or unknown codes
        ''' add nothing and raise no error.
        ''' </summary>
        Public Sub SetWhere_VendorPartNo(ByVal value As String, QueryOption As String)
            ' The blank test runs before the option is looked at. A blank value therefore adds
            ' nothing under any code, including a valid one such as "C".
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return

            ' A Nothing QueryOption compares equal to String.Empty under VB string comparison. It
            ' therefore takes the "E" branch rather than matching nothing.
            If QueryOption = "C" Then
                ' "C" matches exactly one character. A padded code such as " C" or "C " reaches no
                ' branch, so nothing is added.
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                ' This is the branch that a missing option reaches. Equals is sent without the
                ' trailing flag, the same call made by SetWhere_VendorPartNo_Equals.
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" produces the same call as SetWhere_VendorPartNo_StartsWith, so that method
                ' and this code give identical criteria.
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" produces the same call as SetWhere_VendorPartNo_EndsWith.
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
                ' "ENC" reaches this branch and sends Equals with the True flag, matching
                ' SetWhere_VendorPartNo_EqualsNoCase.
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals, True)
            End If
        End Sub
        ''' <summary>
        ''' There is no guard here. Each call adds its own IsNull criterion on VendorPartNo, even
        ''' when a value filter was already added for that column.
        ''' </summary>
        Public Sub SetWhere_VendorPartNo_IsNull()
            ' String.Empty fills the value slot. The value is not used as a match pattern here.
            m_DataQuery.AddCriteria("VendorPartNo", [String].Empty, "String", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Worked case: "3.5" is numeric and non-zero, so it is sent as 3.5D. Item_ID is not
        ''' checked to be a whole number at this point.
        ''' </summary>
        Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
            ' Blank, non-numeric or zero input adds nothing, the same rule as
            ' SetWhere_Part_ID_Equals.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
            ' CDec parses with the current culture. Under a culture that uses a comma as its
            ' decimal mark, "3,5" becomes 3.5D.
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End Sub
        ''' <summary>
        ''' "-1" passes as well, and yields Item_ID greater than -1.
        ''' </summary>
        Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
            ' Zero is accepted here, and the raw string is passed with DataType "Decimal".
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) Then Return
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End Sub
        ''' <summary>
        ''' No input is taken, and each call appends another IsNull criterion on Item_ID.
        ''' </summary>
        Public Sub SetWhere_Item_ID_IsNull()
            m_DataQuery.AddCriteria("Item_ID", [String].Empty, "Decimal", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Negative values pass the zero test. "-2" is sent as -2D.
        ''' </summary>
        Public Sub SetWhere_Vendor_ID_Equals(ByVal value As String)
            ' Zero is skipped, so Equals cannot select Vendor_ID 0.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
            ' The converted Decimal is sent, not the text, so "007" and "7" produce the same
            ' criterion value, 7D.
            m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End Sub
        ''' <summary>
        ''' The raw text is forwarded. "007" is passed as "007", not as 7, unlike the Equals method
        ''' above.
        ''' </summary>
        Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)
            ' Zero is accepted here, and the raw string is passed with DataType "Decimal".
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) Then Return
            m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End Sub
        ''' <summary>
        ''' This adds a Vendor_ID IsNull criterion on each call, with nothing to check first.
        ''' </summary>
        Public Sub SetWhere_Vendor_ID_IsNull()
            m_DataQuery.AddCriteria("Vendor_ID", [String].Empty, "Decimal", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' A fraction such as "0.5" is non-zero, so it passes and is sent as 0.5D.
        ''' </summary>
        Public Sub SetWhere_Min_Qty_NR_Equals(ByVal value As String)
            ' Zero is skipped, so Equals cannot select rows whose Min_Qty_NR is exactly 0.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
            ' This is the same conversion path as Part_ID Equals. A number too large for Decimal
            ' throws here, after the guard has already accepted it.
            m_DataQuery.AddCriteria("Min_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End Sub
        ''' <summary>
        ''' The text is not converted, so a value written in exponent form passes through as typed,
        ''' if IsNumeric accepts it.
        ''' </summary>
        Public Sub SetWhere_Min_Qty_NR_GreaterThan(ByVal value As String)
            ' "0" passes this guard and gives Min_Qty_NR greater than 0.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) Then Return
            m_DataQuery.AddCriteria("Min_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End Sub
        ''' <summary>
        ''' No guard; every call appends an IsNull criterion on Min_Qty_NR.
        ''' </summary>
        Public Sub SetWhere_Min_Qty_NR_IsNull()
            m_DataQuery.AddCriteria("Min_Qty_NR", [String].Empty, "Decimal", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' "-0" converts to zero under CDbl, so it is skipped the same way as "0".
        ''' </summary>
        Public Sub SetWhere_Order_Qty_NR_Equals(ByVal value As String)
            ' Zero is skipped, so Equals cannot select rows whose Order_Qty_NR is exactly 0.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
            ' The value is converted with CDec, and that conversion uses the current culture's
            ' number format.
            m_DataQuery.AddCriteria("Order_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End Sub
        ''' <summary>
        ''' Both the guard and the forwarded value use the untrimmed text. " 4" is checked by
        ''' IsNumeric and then sent as " 4".
        ''' </summary>
        Public Sub SetWhere_Order_Qty_NR_GreaterThan(ByVal value As String)
            ' "0" passes this guard and gives Order_Qty_NR greater than 0.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) Then Return
            m_DataQuery.AddCriteria("Order_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End Sub
        ''' <summary>
        ''' Each call adds one IsNull criterion on Order_Qty_NR.
        ''' </summary>
        Public Sub SetWhere_Order_Qty_NR_IsNull()
            m_DataQuery.AddCriteria("Order_Qty_NR", [String].Empty, "Decimal", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Text that IsDate rejects, such as "tomorrow", returns early without raising an error.
        ''' </summary>
        Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
            ' IsDate and CDate parse with the current culture, so the same text can name different
            ' days under different regional settings. This Equals sets no TruncDate, unlike
            ' SetWhere_Creat_DT_DateTrunc.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) OrElse Not IsDate(value) Then Return
            ' CDate keeps any time of day contained in the text, and nothing here truncates it.
            ' Text holding only a time is also accepted by IsDate, and it converts to that time on
            ' Date's default day.
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End Sub
        ''' <summary>
        ''' Range(start, end) and Range(start, end, True) add the same criterion.
        ''' </summary>
        Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
            ' The two-argument form always passes True for TruncDateField.
            Call SetWhere_Creat_DT_Range(StartValue, EndValue, True)
        End Sub
        ''' <summary>
        ''' Adds one criterion on Creat_DT, either a range or a single date. TruncDateField is
        ''' copied to TruncDate in both cases.
        ''' </summary>
        Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
            ' A blank start adds nothing, whatever EndValue holds. EndValue may be Nothing,
            ' because IsDate(Nothing) is False and that case reaches the single-date branch.
            If StartValue Is Nothing OrElse [String].IsNullOrEmpty(StartValue.Trim()) Then Return
            ' With both dates valid, this adds a BETWEEN criterion from StartValue to EndValue,
            ' used in the order given. This branch sets no DataType, while the single-date branch
            ' below sets "DateTime".
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Nothing in this branch orders the two dates. A start later than the end is sent
                ' as it is, and the values are not swapped.
                With m_DataQuery.NewQueryCriteria
                    ' The column name is fixed. The Mod_DT pair of methods builds the same shape
                    ' of criterion on a different column.
                    .colname = "Creat_DT"
                    ' The start and end were each tested with IsDate just above, so neither CDate
                    ' call throws on this path.
                    .value = CDate(StartValue)
                    ' Endvalue is set only in this branch. The single-date branch below leaves it
                    ' unset.
                    .Endvalue = CDate(EndValue)
                    ' BETWEEN is chosen only when both strings parse. Traced case: a valid start
                    ' with EndValue "x" skips this branch and lands in the Equals branch below.
                    .op = DataqueryOps.BETWEEN
                    ' The caller's flag is copied as given. With False, the dates keep any
                    ' time-of-day part that CDate produced.
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                ' A start that is not blank but does not parse, such as "x", fails both tests.
                ' Nothing is added even when EndValue is a valid date.
                With m_DataQuery.NewQueryCriteria
                    ' The column matches the BETWEEN branch, so the fallback filters the same
                    ' field that the range would have filtered.
                    .colname = "Creat_DT"
                    ' Only StartValue is used here. The invalid or blank EndValue is dropped
                    ' without notice.
                    .value = CDate(StartValue)
                    ' The fallback becomes an equality on the start date, not an open-ended range
                    ' from that date.
                    .op = DataqueryOps._Equals
                    ' When the two-argument form is used, this flag is True. Range(start, "") then
                    ' builds the same criterion as SetWhere_Creat_DT_DateTrunc(start).
                    .TruncDate = TruncDateField
                    ' DataType is set in this branch and left unset in the BETWEEN branch.
                    .DataType = "DateTime"
                End With
            End If
        End Sub
        ''' <summary>
        ''' Builds the same criterion as the Range single-date fallback, with TruncDate always True.
        ''' </summary>
        Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
            ' The guard is the same as in SetWhere_Creat_DT_Equals, so the text that adds nothing
            ' here is the same.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) OrElse Not IsDate(value) Then Return
            ' Unlike SetWhere_Creat_DT_Equals, this goes through NewQueryCriteria so that
            ' TruncDate can be set.
            With m_DataQuery.NewQueryCriteria
                ' This Creat_DT criterion is built field by field rather than through AddCriteria.
                .colname = "Creat_DT"
                ' The parsed value may still carry a time of day. TruncDate is the only setting
                ' here that differs from the AddCriteria call in Equals.
                .value = CDate(value)
                ' The operator is plain Equals. No end value is set, so this is not a range.
                .op = DataqueryOps._Equals
                ' The flag is fixed at True. To get an Equals criterion with the flag False, call
                ' the three-argument Range with a blank EndValue.
                .TruncDate = True
                ' DataType "DateTime" matches the value that AddCriteria receives in
                ' SetWhere_Creat_DT_Equals.
                .DataType = "DateTime"
            End With
        End Sub
        ''' <summary>
        ''' Takes a Date rather than a string, so there is no parse guard and no skip. A Nothing
        ''' argument arrives as Date's default value and is used as is.
        ''' </summary>
        Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
            ' The comparison value is the Date exactly as given, time of day included, so no
            ' parsing culture is involved.
            m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
        End Sub
        ''' <summary>
        ''' IsNull takes no input. String.Empty fills the value slot, with DataType "DateTime".
        ''' </summary>
        Public Sub SetWhere_Creat_DT_IsNull()
            ' No guard; each call adds another IsNull criterion on Creat_DT.
            m_DataQuery.AddCriteria("Creat_DT", [String].Empty, "DateTime", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Creat_BY uses the same blank guard as the other text columns. The value is forwarded
        ''' untrimmed.
        ''' </summary>
        Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End Sub
        ''' <summary>
        ''' A value made only of spaces adds nothing, but "%" or other punctuation is forwarded
        ''' unchanged.
        ''' </summary>
        Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End Sub
        ''' <summary>
        ''' The prefix keeps any leading spaces in the caller's text.
        ''' </summary>
        Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End Sub
        ''' <summary>
        ''' The suffix keeps any trailing spaces in the caller's text.
        ''' </summary>
        Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End Sub
        ''' <summary>
        ''' Equals with the True flag. The same call is made by the "ENC" branch of
        ''' SetWhere_Creat_BY.
        ''' </summary>
        Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End Sub
        ''' <summary>
        ''' Uses the same option codes and fall-through rules as SetWhere_VendorPartNo.
        ''' </summary>
        Public Sub SetWhere_Creat_BY(ByVal value As String, QueryOption As String)
            ' The blank test runs first, so no option code is examined when the value is empty.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return

            ' The dispatcher maps each code to the same call as the matching single-purpose
            ' Creat_BY method above.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                ' Empty or Nothing options reach this branch and produce plain Equals.
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End Sub
        ''' <summary>
        ''' Each call appends one IsNull criterion on Creat_BY.
        ''' </summary>
        Public Sub SetWhere_Creat_BY_IsNull()
            m_DataQuery.AddCriteria("Creat_BY", [String].Empty, "String", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' This has the same guard and parse rules as SetWhere_Creat_DT_Equals, applied to Mod_DT.
        ''' </summary>
        Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) OrElse Not IsDate(value) Then Return
            ' Parses with the current culture, and sets no TruncDate.
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End Sub
        ''' <summary>
        ''' Mod_DT Range with two arguments is the same as passing True as the third argument.
        ''' </summary>
        Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
            ' The two-argument form always passes True for TruncDateField.
            Call SetWhere_Mod_DT_Range(StartValue, EndValue, True)
        End Sub
        ''' <summary>
        ''' Traced case: a valid start with a blank EndValue reaches the single-date branch and
        ''' becomes Equals on Mod_DT.
        ''' </summary>
        Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
            ' A blank start adds nothing, whatever EndValue holds.
            If StartValue Is Nothing OrElse [String].IsNullOrEmpty(StartValue.Trim()) Then Return
            ' Both dates valid gives BETWEEN, in the order given and with no DataType set.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' When the dates are reversed, this criterion is still added with the start value
                ' first.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    ' Endvalue is filled only when both strings parse as dates.
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.BETWEEN
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    ' The caller's flag is copied here too, so passing False keeps the time of
                    ' day.
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End Sub
        ''' <summary>
        ''' Builds the same criterion as the Mod_DT Range single-date fallback, with TruncDate
        ''' always True.
        ''' </summary>
        Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
            ' Unparseable or blank text returns before the With block, so no criterion object is
            ' requested.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) OrElse Not IsDate(value) Then Return
            With m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                ' TruncDate is forced on here, unlike SetWhere_Mod_DT_Equals, which sets none.
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End Sub
        ''' <summary>
        ''' Takes a Date rather than a string, so there is no parse guard. A default Date value is
        ''' passed through.
        ''' </summary>
        Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
            ' No parsing happens, so the comparison does not depend on regional settings.
            m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
        End Sub
        ''' <summary>
        ''' No guard; each call adds one IsNull criterion on Mod_DT.
        ''' </summary>
        Public Sub SetWhere_Mod_DT_IsNull()
            m_DataQuery.AddCriteria("Mod_DT", [String].Empty, "DateTime", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' The Mod_BY methods mirror the Creat_BY methods, with only the column name changed.
        ''' </summary>
        Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End Sub
        ''' <summary>
        ''' Whitespace-only input adds nothing. Anything else is forwarded as typed.
        ''' </summary>
        Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End Sub
        Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            ' Leading spaces remain part of the prefix.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End Sub
        Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            ' Trailing spaces remain part of the suffix.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End Sub
        Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            ' The same call is reached through the "ENC" code of SetWhere_Mod_BY.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End Sub
        ''' <summary>
        ''' Uses the same option codes and fall-through rules as SetWhere_VendorPartNo.
        ''' </summary>
        Public Sub SetWhere_Mod_BY(ByVal value As String, QueryOption As String)
            ' A blank value stops here before any option code is compared.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return

            ' The codes are compared exactly, so "c" or "Sw" reach no branch and add nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End Sub
        ''' <summary>
        ''' Each call appends an IsNull criterion on Mod_BY.
        ''' </summary>
        Public Sub SetWhere_Mod_BY_IsNull()
            m_DataQuery.AddCriteria("Mod_BY", [String].Empty, "String", DataqueryOps.IsNull)
        End Sub
        Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
            ' The flag value is passed as given, without trimming or case change.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            ' A value longer than one character, such as "Yes", is not rejected here. It is sent
            ' as typed.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End Sub
        Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            ' Contains on this flag column uses the same call shape as on the text columns.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End Sub
        Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End Sub
        Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End Sub
        Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            ' EqualsNoCase sends the True flag with Equals. "y" is forwarded as "y", with no
            ' upper-casing in this class.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End Sub
        ''' <summary>
        ''' Uses the same option codes as SetWhere_VendorPartNo. "C", "SW" and "EW" apply to this
        ''' flag column as they do to text columns.
        ''' </summary>
        Public Sub SetWhere_Activ_YN(ByVal value As String, QueryOption As String)
            ' Blank values are rejected before dispatch, as in the other option-code methods.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                ' Empty and Nothing option codes land here and produce plain Equals on Activ_YN.
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End Sub
        ''' <summary>
        ''' Each call appends an IsNull criterion on Activ_YN.
        ''' </summary>
        Public Sub SetWhere_Activ_YN_IsNull()
            m_DataQuery.AddCriteria("Activ_YN", [String].Empty, "String", DataqueryOps.IsNull)
        End Sub
        Public Sub SetWhere_Order_YN_Equals(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            ' Order_YN uses the same guard as Activ_YN. The value is forwarded without trimming or
            ' case change.
            m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps._Equals)
        End Sub
        Public Sub SetWhere_Order_YN_Contains(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.Contains, True)
        End Sub
        Public Sub SetWhere_Order_YN_StartsWith(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.StartsWith, True)
        End Sub
        Public Sub SetWhere_Order_YN_EndsWith(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.EndsWith, True)
        End Sub
        Public Sub SetWhere_Order_YN_EqualsNoCase(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            ' Equals with the True flag. The "ENC" branch of SetWhere_Order_YN makes the same
            ' call.
            m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps._Equals, True)
        End Sub
        ''' <summary>
        ''' Uses the same option codes and fall-through rules as SetWhere_VendorPartNo.
        ''' </summary>
        Public Sub SetWhere_Order_YN(ByVal value As String, QueryOption As String)
            ' A blank value adds nothing under any code.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End Sub
        ''' <summary>
        ''' Each call appends an IsNull criterion on Order_YN.
        ''' </summary>
        Public Sub SetWhere_Order_YN_IsNull()
            m_DataQuery.AddCriteria("Order_YN", [String].Empty, "String", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' "-3" is non-zero and numeric, so it is sent as -3D.
        ''' </summary>
        Public Sub SetWhere_Order_Item_ID_Equals(ByVal value As String)
            ' Zero is skipped, so Equals cannot select Order_Item_ID 0.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
            ' The Decimal conversion drops the formatting of the text. "1.50" and "1.5" give the
            ' same value.
            m_DataQuery.AddCriteria("Order_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End Sub
        Public Sub SetWhere_Order_Item_ID_GreaterThan(ByVal value As String)
            ' "0" passes this guard and gives Order_Item_ID greater than 0.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) Then Return
            ' The raw text, such as "1.50", is forwarded without conversion.
            m_DataQuery.AddCriteria("Order_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End Sub
        ''' <summary>
        ''' Each call appends an IsNull criterion on Order_Item_ID.
        ''' </summary>
        Public Sub SetWhere_Order_Item_ID_IsNull()
            m_DataQuery.AddCriteria("Order_Item_ID", [String].Empty, "Decimal", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Name_TX follows the text-column pattern. A blank value returns, and any other value is
        ''' sent as given.
        ''' </summary>
        Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End Sub
        ''' <summary>
        ''' Inner spaces are part of the searched text, so "blue shirt" is passed whole.
        ''' </summary>
        Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End Sub
        Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End Sub
        Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End Sub
        Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
            ' The value is passed untrimmed, as it is by plain Equals.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End Sub
        ''' <summary>
        ''' Uses the same option codes and fall-through rules as SetWhere_VendorPartNo.
        ''' </summary>
        Public Sub SetWhere_Name_TX(ByVal value As String, QueryOption As String)
            ' Blank values stop here, so the option code is never looked at for them.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return

            ' The option codes are compared before any criterion is built. An unknown code leaves
            ' the query unchanged.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End Sub
        ''' <summary>
        ''' Each call appends an IsNull criterion on Name_TX.
        ''' </summary>
        Public Sub SetWhere_Name_TX_IsNull()
            m_DataQuery.AddCriteria("Name_TX", [String].Empty, "String", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Style_TX uses the blank guard and forwards the value unchanged.
        ''' </summary>
        Public Sub SetWhere_Style_TX_Equals(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
        End Sub
        Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
        End Sub
        Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
        End Sub
        Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
        End Sub
        Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
        End Sub
        ''' <summary>
        ''' Uses the same option codes and fall-through rules as SetWhere_VendorPartNo.
        ''' </summary>
        Public Sub SetWhere_Style_TX(ByVal value As String, QueryOption As String)
            ' Blank values stop here regardless of the option code.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End Sub
        ''' <summary>
        ''' Each call appends an IsNull criterion on Style_TX.
        ''' </summary>
        Public Sub SetWhere_Style_TX_IsNull()
            m_DataQuery.AddCriteria("Style_TX", [String].Empty, "String", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Size_TX is filtered as text, so "10" and "10.0" are different values here.
        ''' </summary>
        Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
        End Sub
        Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
        End Sub
        Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
        End Sub
        Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
        End Sub
        Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
        End Sub
        ''' <summary>
        ''' Uses the same option codes and fall-through rules as SetWhere_VendorPartNo.
        ''' </summary>
        Public Sub SetWhere_Size_TX(ByVal value As String, QueryOption As String)
            ' A blank value adds nothing, whatever the option code.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End Sub
        ''' <summary>
        ''' Each call appends an IsNull criterion on Size_TX.
        ''' </summary>
        Public Sub SetWhere_Size_TX_IsNull()
            m_DataQuery.AddCriteria("Size_TX", [String].Empty, "String", DataqueryOps.IsNull)
        End Sub
        Public Sub SetWhere_Color_ID_Equals(ByVal value As String)
            ' Color_ID is numeric here. The text column Color has its own methods below.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
            ' "5" and "5.0" both reach AddCriteria as 5D.
            m_DataQuery.AddCriteria("Color_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End Sub
        Public Sub SetWhere_Color_ID_GreaterThan(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) Then Return
            ' Zero passes this guard, so "0" asks for Color_ID greater than 0.
            m_DataQuery.AddCriteria("Color_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End Sub
        ''' <summary>
        ''' Each call appends an IsNull criterion on Color_ID.
        ''' </summary>
        Public Sub SetWhere_Color_ID_IsNull()
            m_DataQuery.AddCriteria("Color_ID", [String].Empty, "Decimal", DataqueryOps.IsNull)
        End Sub
        Public Sub SetWhere_Ref_Unit_CD_Equals(ByVal value As String)
            ' Ref_Unit_CD is handled as Decimal. Blank, non-numeric or zero input adds nothing.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
            ' Ref_Unit_CD passes through CDec, so text with leading zeros such as "01" is sent as
            ' 1D.
            m_DataQuery.AddCriteria("Ref_Unit_CD", CDec(value), "Decimal", DataqueryOps._Equals)
        End Sub
        Public Sub SetWhere_Ref_Unit_CD_GreaterThan(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) Then Return
            ' The raw text is forwarded with DataType "Decimal", and zero is accepted.
            m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", DataqueryOps.GreaterThan)
        End Sub
        Public Sub SetWhere_Ref_Unit_CD_IsNull()
            m_DataQuery.AddCriteria("Ref_Unit_CD", [String].Empty, "Decimal", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' A UPC made only of spaces is blank here. Unlike SetWhere_UPC_TX_In, this method takes
        ''' one value per call.
        ''' </summary>
        Public Sub SetWhere_UPC_TX_Equals(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            ' Single-value UPC match. The value is not quoted or escaped here, unlike in
            ' SetWhere_UPC_TX_In.
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
        End Sub
        Public Sub SetWhere_UPC_TX_Contains(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            ' A partial code such as "0123" can be searched for inside longer UPC values. Leading
            ' zeros are kept, because the text is never converted to a number.
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
        End Sub
        Public Sub SetWhere_UPC_TX_StartsWith(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.StartsWith, True)
        End Sub
        Public Sub SetWhere_UPC_TX_EndsWith(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
        End Sub
        ''' <summary>
        ''' The True flag is passed with Equals, the same as the "ENC" branch of SetWhere_UPC_TX.
        ''' </summary>
        Public Sub SetWhere_UPC_TX_EqualsNoCase(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
        End Sub
        ''' <summary>
        ''' Uses the same option codes and fall-through rules as SetWhere_VendorPartNo.
        ''' </summary>
        Public Sub SetWhere_UPC_TX(ByVal value As String, QueryOption As String)
            ' The value is checked for blankness before dispatch, but it is not quoted or escaped
            ' as it is in SetWhere_UPC_TX_In.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End Sub
        ''' <summary>
        ''' Each call appends an IsNull criterion on UPC_TX.
        ''' </summary>
        Public Sub SetWhere_UPC_TX_IsNull()
            m_DataQuery.AddCriteria("UPC_TX", [String].Empty, "String", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Color is the text column, distinct from the numeric Color_ID handled above.
        ''' </summary>
        Public Sub SetWhere_Color_Equals(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals)
        End Sub
        Public Sub SetWhere_Color_Contains(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.Contains, True)
        End Sub
        Public Sub SetWhere_Color_StartsWith(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.StartsWith, True)
        End Sub
        Public Sub SetWhere_Color_EndsWith(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.EndsWith, True)
        End Sub
        Public Sub SetWhere_Color_EqualsNoCase(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals, True)
        End Sub
        ''' <summary>
        ''' Uses the same option codes and fall-through rules as SetWhere_VendorPartNo.
        ''' </summary>
        Public Sub SetWhere_Color(ByVal value As String, QueryOption As String)
            ' A blank Color value adds nothing under any option code.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals, True)
            End If
        End Sub
        ''' <summary>
        ''' Each call appends an IsNull criterion on Color.
        ''' </summary>
        Public Sub SetWhere_Color_IsNull()
            m_DataQuery.AddCriteria("Color", [String].Empty, "String", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Unit_Name_TX follows the shared text guard and forwards the value untouched.
        ''' </summary>
        Public Sub SetWhere_Unit_Name_TX_Equals(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)
        End Sub
        Public Sub SetWhere_Unit_Name_TX_Contains(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Contains, True)
        End Sub
        Public Sub SetWhere_Unit_Name_TX_StartsWith(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End Sub
        Public Sub SetWhere_Unit_Name_TX_EndsWith(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End Sub
        Public Sub SetWhere_Unit_Name_TX_EqualsNoCase(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)
        End Sub
        ''' <summary>
        ''' Uses the same option codes and fall-through rules as SetWhere_VendorPartNo.
        ''' </summary>
        Public Sub SetWhere_Unit_Name_TX(ByVal value As String, QueryOption As String)
            ' The blank test runs first here too.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End Sub
        ''' <summary>
        ''' Each call appends an IsNull criterion on Unit_Name_TX.
        ''' </summary>
        Public Sub SetWhere_Unit_Name_TX_IsNull()
            m_DataQuery.AddCriteria("Unit_Name_TX", [String].Empty, "String", DataqueryOps.IsNull)
        End Sub
        Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
            ' Zero is skipped, so Equals cannot select rows whose Amnt_NR is exactly 0.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
            ' CDec keeps fractional amounts. "12.75" is sent as 12.75D.
            m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End Sub
        Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)
            ' "0" passes this guard and gives Amnt_NR greater than 0.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) Then Return
            ' "0.00" passes this guard and asks for Amnt_NR greater than zero, in the text form
            ' "0.00".
            m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End Sub
        ''' <summary>
        ''' Each call appends an IsNull criterion on Amnt_NR.
        ''' </summary>
        Public Sub SetWhere_Amnt_NR_IsNull()
            m_DataQuery.AddCriteria("Amnt_NR", [String].Empty, "Decimal", DataqueryOps.IsNull)
        End Sub
        Public Sub SetWhere_Cost_NR_Equals(ByVal value As String)
            ' Zero is skipped, so Equals cannot select rows whose Cost_NR is exactly 0.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
            ' A number too large for Decimal passes the guard but throws at this CDec call.
            m_DataQuery.AddCriteria("Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End Sub
        Public Sub SetWhere_Cost_NR_GreaterThan(ByVal value As String)
            ' "0" passes this guard and gives Cost_NR greater than 0.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) Then Return
            ' Negative text such as "-1.5" passes and is forwarded as typed.
            m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End Sub
        ''' <summary>
        ''' Each call appends an IsNull criterion on Cost_NR.
        ''' </summary>
        Public Sub SetWhere_Cost_NR_IsNull()
            m_DataQuery.AddCriteria("Cost_NR", [String].Empty, "Decimal", DataqueryOps.IsNull)
        End Sub
        Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)
            ' Blank, non-numeric or zero input adds nothing.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
            ' The ID is sent as a Decimal, so "42" becomes 42D.
            m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End Sub
        Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) Then Return
            ' Zero is accepted here, unlike in SetWhere_Mfg_ID_Equals.
            m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End Sub
        Public Sub SetWhere_Mfg_ID_IsNull()
            m_DataQuery.AddCriteria("Mfg_ID", [String].Empty, "Decimal", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Mfg_Name_TX follows the text pattern. Blank input returns, and any other input is
        ''' forwarded as given.
        ''' </summary>
        Public Sub SetWhere_Mfg_Name_TX_Equals(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps._Equals)
        End Sub
        Public Sub SetWhere_Mfg_Name_TX_Contains(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps.Contains, True)
        End Sub
        Public Sub SetWhere_Mfg_Name_TX_StartsWith(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End Sub
        Public Sub SetWhere_Mfg_Name_TX_EndsWith(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End Sub
        Public Sub SetWhere_Mfg_Name_TX_EqualsNoCase(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps._Equals, True)
        End Sub
        ''' <summary>
        ''' Uses the same option codes and fall-through rules as SetWhere_VendorPartNo.
        ''' </summary>
        Public Sub SetWhere_Mfg_Name_TX(ByVal value As String, QueryOption As String)
            ' A blank manufacturer name adds nothing, whatever the option code.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End Sub
        ''' <summary>
        ''' Each call appends an IsNull criterion on Mfg_Name_TX.
        ''' </summary>
        Public Sub SetWhere_Mfg_Name_TX_IsNull()
            m_DataQuery.AddCriteria("Mfg_Name_TX", [String].Empty, "String", DataqueryOps.IsNull)
        End Sub
        Public Sub SetWhere_PLU_TX_Equals(ByVal value As String)
            ' PLU_TX is compared as a string, so leading zeros in the value are significant.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals)
        End Sub
        Public Sub SetWhere_PLU_TX_Contains(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            ' Because PLU_TX is text, Contains can match digits anywhere in the code, not just a
            ' numeric value.
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.Contains, True)
        End Sub
        Public Sub SetWhere_PLU_TX_StartsWith(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.StartsWith, True)
        End Sub
        Public Sub SetWhere_PLU_TX_EndsWith(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.EndsWith, True)
        End Sub
        Public Sub SetWhere_PLU_TX_EqualsNoCase(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals, True)
        End Sub
        ''' <summary>
        ''' Uses the same option codes and fall-through rules as SetWhere_VendorPartNo.
        ''' </summary>
        Public Sub SetWhere_PLU_TX(ByVal value As String, QueryOption As String)
            ' Blank PLU text stops here before any option code is compared.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End Sub
        ''' <summary>
        ''' Each call appends an IsNull criterion on PLU_TX.
        ''' </summary>
        Public Sub SetWhere_PLU_TX_IsNull()
            m_DataQuery.AddCriteria("PLU_TX", [String].Empty, "String", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' CategoryName_TX uses the same blank guard and untrimmed forwarding as the other text
        ''' columns.
        ''' </summary>
        Public Sub SetWhere_CategoryName_TX_Equals(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("CategoryName_TX", value, "String", DataqueryOps._Equals)
        End Sub
        Public Sub SetWhere_CategoryName_TX_Contains(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("CategoryName_TX", value, "String", DataqueryOps.Contains, True)
        End Sub
        Public Sub SetWhere_CategoryName_TX_StartsWith(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("CategoryName_TX", value, "String", DataqueryOps.StartsWith, True)
        End Sub
        Public Sub SetWhere_CategoryName_TX_EndsWith(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("CategoryName_TX", value, "String", DataqueryOps.EndsWith, True)
        End Sub
        Public Sub SetWhere_CategoryName_TX_EqualsNoCase(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("CategoryName_TX", value, "String", DataqueryOps._Equals, True)
        End Sub
        ''' <summary>
        ''' Uses the same option codes and fall-through rules as SetWhere_VendorPartNo.
        ''' </summary>
        Public Sub SetWhere_CategoryName_TX(ByVal value As String, QueryOption As String)
            ' A blank category name adds nothing under any option code.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("CategoryName_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("CategoryName_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("CategoryName_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("CategoryName_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("CategoryName_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End Sub
        ''' <summary>
        ''' Each call appends an IsNull criterion on CategoryName_TX.
        ''' </summary>
        Public Sub SetWhere_CategoryName_TX_IsNull()
            m_DataQuery.AddCriteria("CategoryName_TX", [String].Empty, "String", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Dept_Name_TX is the text column. Dept_ID and Dept_Num_ID below are the numeric ones.
        ''' </summary>
        Public Sub SetWhere_Dept_Name_TX_Equals(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals)
        End Sub
        Public Sub SetWhere_Dept_Name_TX_Contains(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.Contains, True)
        End Sub
        Public Sub SetWhere_Dept_Name_TX_StartsWith(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End Sub
        Public Sub SetWhere_Dept_Name_TX_EndsWith(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End Sub
        Public Sub SetWhere_Dept_Name_TX_EqualsNoCase(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals, True)
        End Sub
        ''' <summary>
        ''' Uses the same option codes and fall-through rules as SetWhere_VendorPartNo.
        ''' </summary>
        Public Sub SetWhere_Dept_Name_TX(ByVal value As String, QueryOption As String)
            ' A blank department name adds nothing, whatever the option code.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End Sub
        ''' <summary>
        ''' Each call appends an IsNull criterion on Dept_Name_TX.
        ''' </summary>
        Public Sub SetWhere_Dept_Name_TX_IsNull()
            m_DataQuery.AddCriteria("Dept_Name_TX", [String].Empty, "String", DataqueryOps.IsNull)
        End Sub
        Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
            ' Zero is skipped, so Equals cannot select Dept_ID 0.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
            ' The text is converted with CDec, which uses the current culture's number format.
            m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End Sub
        Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) Then Return
            ' Zero and negative values pass, and the text is forwarded unconverted.
            m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End Sub
        ''' <summary>
        ''' Each call appends an IsNull criterion on Dept_ID.
        ''' </summary>
        Public Sub SetWhere_Dept_ID_IsNull()
            m_DataQuery.AddCriteria("Dept_ID", [String].Empty, "Decimal", DataqueryOps.IsNull)
        End Sub
        Public Sub SetWhere_Dept_Num_ID_Equals(ByVal value As String)
            ' Dept_Num_ID is filtered separately from Dept_ID. Zero is skipped here too.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
            ' "08" and "8" both reach AddCriteria as 8D.
            m_DataQuery.AddCriteria("Dept_Num_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End Sub
        Public Sub SetWhere_Dept_Num_ID_GreaterThan(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) Then Return
            ' The raw text, leading zeros included, is what reaches AddCriteria.
            m_DataQuery.AddCriteria("Dept_Num_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End Sub
        ''' <summary>
        ''' Each call appends an IsNull criterion on Dept_Num_ID.
        ''' </summary>
        Public Sub SetWhere_Dept_Num_ID_IsNull()
            m_DataQuery.AddCriteria("Dept_Num_ID", [String].Empty, "Decimal", DataqueryOps.IsNull)
        End Sub
        Public Sub SetWhere_Default_Vendor_YN_Equals(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            ' The flag text is sent as given. Case or extra characters are not checked in this
            ' class.
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps._Equals)
        End Sub
        Public Sub SetWhere_Default_Vendor_YN_Contains(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.Contains, True)
        End Sub
        Public Sub SetWhere_Default_Vendor_YN_StartsWith(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.StartsWith, True)
        End Sub
        Public Sub SetWhere_Default_Vendor_YN_EndsWith(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.EndsWith, True)
        End Sub
        Public Sub SetWhere_Default_Vendor_YN_EqualsNoCase(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps._Equals, True)
        End Sub
        ''' <summary>
        ''' Uses the same option codes as SetWhere_VendorPartNo, applied to this flag column.
        ''' </summary>
        Public Sub SetWhere_Default_Vendor_YN(ByVal value As String, QueryOption As String)
            ' Blank values stop before dispatch, so no code produces a criterion for them.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End Sub
        ''' <summary>
        ''' Each call appends an IsNull criterion on Default_Vendor_YN.
        ''' </summary>
        Public Sub SetWhere_Default_Vendor_YN_IsNull()
            m_DataQuery.AddCriteria("Default_Vendor_YN", [String].Empty, "String", DataqueryOps.IsNull)
        End Sub
        ''' <summary>
        ''' Vendor_Name_TX uses the text guard, and the name is forwarded with its spaces intact.
        ''' </summary>
        Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
        End Sub
        Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
        End Sub
        Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End Sub
        Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End Sub
        Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
        End Sub
        ''' <summary>
        ''' Uses the same option codes and fall-through rules as SetWhere_VendorPartNo.
        ''' </summary>
        Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, QueryOption As String)
            ' A blank vendor name adds nothing, whatever the option code.
            If value Is Nothing OrElse [String].IsNullOrEmpty(value.Trim()) Then Return

           ' An unknown code falls through every branch. The method then returns with the query
           ' unchanged and raises no error.
           If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End Sub
        ''' <summary>
        ''' Each call appends an IsNull criterion on Vendor_Name_TX.
        ''' </summary>
        Public Sub SetWhere_Vendor_Name_TX_IsNull()
            m_DataQuery.AddCriteria("Vendor_Name_TX", [String].Empty, "String", DataqueryOps.IsNull)
        End Sub

End Class
