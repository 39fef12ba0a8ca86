''' <summary>
''' Turns caller-supplied filter text into criteria on the m_DataQuery object inherited from
''' GalriVik.BaseQueryHelper, with one column and one operator per method. Numeric columns get
''' Equals, GreaterThan and IsNull setters. Text columns get Equals, Contains, StartsWith, EndsWith,
''' EqualsNoCase, an option-code dispatcher and IsNull. The two date columns get Equals, two Range
''' overloads, DateTrunc, GreaterThan and IsNull. Input is checked before anything is added: blank
''' text, unparsable numbers or dates, and zero for numeric equality make a setter return silently
''' with no criterion. The class keeps no state of its own, and every setter writes only through
''' m_DataQuery.
''' </summary>
Public Class TabletVendorPartNoQueryHelper
    Inherits GalriVik.BaseQueryHelper


    ''' <summary>
    ''' Adds an exact-match criterion on Part_ID only when the text is a nonzero number. Nothing,
    ''' whitespace-only text, text IsNumeric rejects, and any value converting to zero all return
    ''' without adding anything. Example: "12.50" passes both checks and is sent as the Decimal
    ''' 12.5, while "0.00" gives CDbl 0 and is dropped, so a zero Part_ID can't be matched through
    ''' this setter.
    ''' </summary>
    Public Sub SetWhere_Part_ID_Equals(ByVal value As String)
        ' The Nothing test must come first: OrElse short-circuits, and calling Trim on Nothing
        ' would throw. Trim serves only this blank test; the value passed on is the untrimmed
        ' text.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Part_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Unlike the Equals setter, zero is accepted here, so "0" yields Part_ID greater than zero.
    ''' The text itself, not a converted Decimal, goes to AddCriteria with the "Decimal" label.
    ''' </summary>
    Public Sub SetWhere_Part_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Part_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub


    ''' <summary>
    ''' Takes no argument: the IsNull operator carries the meaning, and String.Empty only fills the
    ''' value position.
    ''' </summary>
    Public Sub SetWhere_Part_ID_IsNull()
        m_DataQuery.AddCriteria("Part_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' The blank test trims, but the value is sent as given, so "  A1 " keeps its spaces. Unlike
    ''' the other matching setters for this column, it passes no trailing True argument.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub


    ''' <summary>
    ''' Only the blank check guards the value, so any non-blank text becomes the search fragment.
    ''' Like StartsWith, EndsWith and EqualsNoCase, it passes the extra True argument to
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' Same guard and True argument as Contains; only the operator differs.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.Startswith, True)
    End Sub


    ''' <summary>
    ''' Same as StartsWith but with the EndsWith operator.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' The call is identical to SetWhere_VendorPartNo_Equals except for the trailing True argument,
    ''' which is the only thing separating the two.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Dispatches on a short option code: "C" gives Contains, "E" exact match, "SW" StartsWith,
    ''' "EW" EndsWith, and "ENC" exact match with the True argument. A code that matches none of the
    ''' branches adds nothing, and a blank value returns before any code is looked at.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Needs no value; String.Empty fills the value position and the IsNull operator decides the
    ''' test.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_IsNull()
        m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Same nonzero rule as Part_ID: "0", "0.0" or "abc" leave Item_ID unfiltered, and "7" is sent
    ''' as the Decimal 7.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Accepts zero, so "0" selects Item_ID above zero. The unconverted text is what AddCriteria
    ''' receives.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub


    ''' <summary>
    ''' IsNull test on Item_ID with String.Empty in the value position.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Vendor_ID equality needs a nonzero number. Non-numeric or zero text returns before
    ''' AddCriteria runs.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Any numeric text is accepted, including zero and negatives, such as "-1", which IsNumeric
    ''' allows.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub


    ''' <summary>
    ''' IsNull test on Vendor_ID; it takes no input to validate.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNull()
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Because zero returns early, a zero Min_Qty_NR can't be matched here. "5" is sent as the
    ''' Decimal 5.
    ''' </summary>
    Public Sub SetWhere_Min_Qty_NR_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Min_Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' "0" is accepted, so this setter can select every Min_Qty_NR above zero.
    ''' </summary>
    Public Sub SetWhere_Min_Qty_NR_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Min_Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub


    ''' <summary>
    ''' IsNull on Min_Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Min_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Min_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Same nonzero equality rule. Text such as "3" becomes the Decimal 3 before it is passed.
    ''' </summary>
    Public Sub SetWhere_Order_Qty_NR_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Order_Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' No zero exclusion here; only non-numeric or blank text is dropped.
    ''' </summary>
    Public Sub SetWhere_Order_Qty_NR_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Order_Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub


    ''' <summary>
    ''' IsNull on Order_Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Order_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Order_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' IsDate and CDate parse according to the current culture's date format, and text they reject
    ''' adds nothing. The DateTime keeps any time part, and no TruncDate is set, unlike the Range
    ''' and DateTrunc setters.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsDate(value) Then Return
        m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Convenience overload that always truncates: it forwards to the three-argument version with
    ''' TruncDateField set to True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Only StartValue is checked for blank text. EndValue may be Nothing or anything else, because
    ''' IsDate on it just returns False. If both parse, a Between criterion is built. If only the
    ''' start parses, equality on the start is used. If the start doesn't parse, nothing is added,
    ''' even when the end is a valid date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Return
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            ' Fills the object that NewQueryCriteria returns instead of calling AddCriteria. This
            ' form needs Endvalue and TruncDate, which none of the AddCriteria calls here pass.
            With m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(StartValue)
                ' Start and end are not compared or reordered; a start later than the end is
                ' passed exactly as given.
                .Endvalue = CDate(EndValue)
                .op = GalriVik.DataqueryOps.Between
                ' TruncDateField alone sets TruncDate; the two-argument overload always supplies
                ' True.
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(StartValue)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"

            End With
        End If
    End Sub


    ''' <summary>
    ''' Builds the same criterion that the Range setter's single-date fallback builds when
    ''' TruncDateField is True: equality on Creat_DT with TruncDate forced on. Unparsable text adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub


    ''' <summary>
    ''' The parameter is a Date, which holds a value rather than Nothing. No blank or parse check
    ''' runs, and the value goes straight to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub


    ''' <summary>
    ''' IsNull on Creat_DT, labelled "DateTime" with String.Empty in the value position.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Exact match on Creat_BY with the untrimmed text and no True argument.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub


    ''' <summary>
    ''' Contains on Creat_BY; any non-blank fragment is accepted and the True argument is passed.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' StartsWith on Creat_BY with the True argument.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
    End Sub


    ''' <summary>
    ''' EndsWith on Creat_BY with the True argument.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Same call as SetWhere_Creat_BY_Equals plus the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Uses the same option codes as SetWhere_VendorPartNo. An empty or Nothing code gives the
    ''' plain exact match, and any unlisted code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' IsNull on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Mirrors SetWhere_Creat_DT_Equals for Mod_DT: culture-dependent parsing, the time part kept,
    ''' and no TruncDate.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsDate(value) Then Return
        m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Forwards with TruncDateField set to True, so truncation is the default for Mod_DT ranges.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same three outcomes as the Creat_DT range: Between when both texts parse, equality on the
    ''' start when only the start parses, and nothing otherwise. An unparsable end never blocks the
    ''' start.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Return
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            ' Uses NewQueryCriteria because the end value and the truncation setting must be
            ' carried.
            With m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = GalriVik.DataqueryOps.Between
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CDate(StartValue)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"

            End With
        End If
    End Sub


    ''' <summary>
    ''' Equality on Mod_DT with TruncDate forced to True, matching the range fallback when
    ''' truncation is on.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub


    ''' <summary>
    ''' Takes an already-typed Date, so there is no validation step before AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub


    ''' <summary>
    ''' IsNull on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Exact match on Mod_BY; the value is sent untrimmed.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub


    ''' <summary>
    ''' Contains on Mod_BY with the True argument.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' StartsWith on Mod_BY with the True argument.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
    End Sub


    ''' <summary>
    ''' EndsWith on Mod_BY with the True argument.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Exact match plus the True argument, the same pairing used by every EqualsNoCase setter here.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Same dispatch as the other option-code setters. "C", "E", "SW", "EW" and "ENC" are
    ''' recognised, an empty code means "E", and anything else is ignored.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' IsNull on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Exact match on Activ_YN. The value is not restricted to any set of letters; any non-blank
    ''' text is passed.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub


    ''' <summary>
    ''' Contains on Activ_YN; the same blank guard and True argument as the other Contains setters.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' StartsWith on Activ_YN with the True argument.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
    End Sub


    ''' <summary>
    ''' EndsWith on Activ_YN with the True argument.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Exact match on Activ_YN plus the True argument.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Option-code dispatch for Activ_YN. With an empty code, "Y" becomes a plain exact match, and
    ''' with "X" as the code nothing is added.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' IsNull on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Exact match on Order_YN with the untrimmed value.
    ''' </summary>
    Public Sub SetWhere_Order_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Order_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub


    ''' <summary>
    ''' Contains on Order_YN with the True argument.
    ''' </summary>
    Public Sub SetWhere_Order_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Order_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' StartsWith on Order_YN with the True argument.
    ''' </summary>
    Public Sub SetWhere_Order_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Order_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
    End Sub


    ''' <summary>
    ''' EndsWith on Order_YN with the True argument.
    ''' </summary>
    Public Sub SetWhere_Order_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Order_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Exact match on Order_YN plus the True argument.
    ''' </summary>
    Public Sub SetWhere_Order_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Order_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Same five recognised codes. A blank value returns before the code is read, so a valid code
    ''' with empty text still adds nothing.
    ''' </summary>
    Public Sub SetWhere_Order_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Order_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Order_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Order_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Order_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Order_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' IsNull on Order_YN.
    ''' </summary>
    Public Sub SetWhere_Order_YN_IsNull()
        m_DataQuery.AddCriteria("Order_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Exact match on Vendor_Name_TX. Surrounding spaces in the input are kept, so " Acme" and
    ''' "Acme" are sent as different values.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub


    ''' <summary>
    ''' Contains on Vendor_Name_TX; any non-blank fragment is used as given, with the True argument.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' StartsWith on Vendor_Name_TX with the True argument.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
    End Sub


    ''' <summary>
    ''' EndsWith on Vendor_Name_TX with the True argument.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Exact match on Vendor_Name_TX plus the True argument.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Option-code dispatch for Vendor_Name_TX; the branch order and outcomes match
    ''' SetWhere_VendorPartNo.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' IsNull on Vendor_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Cost_NR equality skips zero, so "0.00" adds nothing, while "19.99" is sent as the Decimal
    ''' 19.99.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Cost_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Zero is allowed, so "0" selects any Cost_NR above zero. The raw text is handed on.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub


    ''' <summary>
    ''' IsNull on Cost_NR.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Nonzero numeric text only; it is converted with CDec before being passed.
    ''' </summary>
    Public Sub SetWhere_Order_Item_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Order_Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Numeric text, including zero, is handed on unconverted with the GreaterThan operator.
    ''' </summary>
    Public Sub SetWhere_Order_Item_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Order_Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub


    ''' <summary>
    ''' IsNull on Order_Item_ID.
    ''' </summary>
    Public Sub SetWhere_Order_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Order_Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' A zero Extra_Cost_NR can't be matched here, because zero returns before AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Extra_Cost_NR_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Extra_Cost_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' "0" is accepted and selects Extra_Cost_NR above zero.
    ''' </summary>
    Public Sub SetWhere_Extra_Cost_NR_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Extra_Cost_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub


    ''' <summary>
    ''' IsNull on Extra_Cost_NR.
    ''' </summary>
    Public Sub SetWhere_Extra_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Extra_Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Equality on Freight_Cost_NR for nonzero numbers only; non-numeric text is dropped as well.
    ''' </summary>
    Public Sub SetWhere_Freight_Cost_NR_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Freight_Cost_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' GreaterThan on Freight_Cost_NR, with only blank or non-numeric text rejected.
    ''' </summary>
    Public Sub SetWhere_Freight_Cost_NR_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Freight_Cost_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub


    ''' <summary>
    ''' IsNull on Freight_Cost_NR.
    ''' </summary>
    Public Sub SetWhere_Freight_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Freight_Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Nonzero equality on Cost_Discount_NR. A discount of zero can't be matched through this
    ''' setter.
    ''' </summary>
    Public Sub SetWhere_Cost_Discount_NR_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Cost_Discount_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Zero passes, so "0" selects Cost_Discount_NR above zero.
    ''' </summary>
    Public Sub SetWhere_Cost_Discount_NR_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Cost_Discount_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub


    ''' <summary>
    ''' IsNull on Cost_Discount_NR.
    ''' </summary>
    Public Sub SetWhere_Cost_Discount_NR_IsNull()
        m_DataQuery.AddCriteria("Cost_Discount_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Sugg_Price_NR equality needs numeric, nonzero text, converted with CDec.
    ''' </summary>
    Public Sub SetWhere_Sugg_Price_NR_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Sugg_Price_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' GreaterThan on Sugg_Price_NR; the text goes unconverted with the "Decimal" label.
    ''' </summary>
    Public Sub SetWhere_Sugg_Price_NR_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Sugg_Price_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub


    ''' <summary>
    ''' IsNull on Sugg_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Sugg_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Sugg_Price_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Nonzero numeric equality on Sugg_Margin_NR. Negative values such as "-2" pass, because only
    ''' zero is excluded.
    ''' </summary>
    Public Sub SetWhere_Sugg_Margin_NR_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Sugg_Margin_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Any numeric text, including zero or negatives, becomes a GreaterThan criterion.
    ''' </summary>
    Public Sub SetWhere_Sugg_Margin_NR_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Sugg_Margin_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub


    ''' <summary>
    ''' IsNull on Sugg_Margin_NR.
    ''' </summary>
    Public Sub SetWhere_Sugg_Margin_NR_IsNull()
        m_DataQuery.AddCriteria("Sugg_Margin_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Exact match on Default_Vendor_YN with the untrimmed value and no True argument.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub


    ''' <summary>
    ''' Contains on Default_Vendor_YN with the True argument.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' StartsWith on Default_Vendor_YN with the True argument.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
    End Sub


    ''' <summary>
    ''' EndsWith on Default_Vendor_YN with the True argument.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Exact match on Default_Vendor_YN plus the True argument.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Option-code dispatch for Default_Vendor_YN. An empty code gives the plain exact match, and
    ''' unmatched codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' IsNull on Default_Vendor_YN.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_IsNull()
        m_DataQuery.AddCriteria("Default_Vendor_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Nonzero numeric equality on Case_Cost_NR; "0" and "abc" both return without a criterion.
    ''' </summary>
    Public Sub SetWhere_Case_Cost_NR_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Case_Cost_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Accepts zero, so "0" selects every Case_Cost_NR above zero.
    ''' </summary>
    Public Sub SetWhere_Case_Cost_NR_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Case_Cost_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub


    ''' <summary>
    ''' IsNull on Case_Cost_NR, the last of the per-column setters.
    ''' </summary>
    Public Sub SetWhere_Case_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Case_Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub


End Class
