''' <summary>
''' Adds WHERE criteria for the vendor catalog header columns to the inherited query. Each SetWhere
''' method adds at most one criteria. Blank or unparsable input is skipped without an error, so a
''' caller cannot tell a dropped filter from an applied one.
''' </summary>
Public Class V_VendorCatalogHeaderQueryHelper : Inherits GalriVik.BaseQueryHelper
    ''' <summary>
    ''' Turns text into a Decimal equality criteria in three gates: the blank check, the numeric and
    ''' non-zero check, then conversion. For "12", IsNumeric is True and CDbl gives 12, which is not
    ''' 0, so CDec passes 12 with the "Decimal" type name. "-3" and "0.5" pass the same way, because
    ''' only an exact zero is turned away.
    ''' </summary>
    Public Sub SetWhere_Vendor_Catalog_Header_ID_Equals(ByVal value As String)
        ' Whitespace-only input counts as empty and adds no filter. Trim is used only for this
        ' test; the untrimmed text is what gets passed on.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        ' Zero means "no filter" here: "0", "0.00" and " 0 " all return at this line. An ID of
        ' zero cannot be matched through this method, while the IN_List variant accepts "0" as a
        ' plain string.
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        ' CDec can still throw on input that passed both checks. "1E30" is numeric and non-zero
        ' but exceeds Decimal's maximum of about 7.9E28, so an OverflowException reaches the
        ' caller.
        m_DataQuery.AddCriteria("Vendor_Catalog_Header_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Builds a greater-than criteria on the header ID. The only checks are that the text is
    ''' non-blank and numeric; no range or sign rules apply.
    ''' </summary>
    Public Sub SetWhere_Vendor_Catalog_Header_ID_GreaterThan(ByVal value As String)
        ' OrElse stops before Trim when value is Nothing, so a Nothing argument returns here
        ' instead of throwing a NullReferenceException.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        ' IsNumeric is the only content check. "1E30" passes and, because nothing converts it
        ' here, it causes no OverflowException, unlike the Equals variant. "abc" returns without a
        ' criteria and without an error.
        If Not IsNumeric(value) Then Return
        ' Unlike the Equals variant, the text is passed unconverted and zero is not rejected. " 5
        ' " goes on with its spaces, and "0" is added as a criteria.
        m_DataQuery.AddCriteria("Vendor_Catalog_Header_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Builds one IN criteria on the header ID from a list of strings, rather than one criteria per
    ''' entry.
    ''' </summary>
    Public Sub SetWhere_Vendor_Catalog_Header_ID_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws a NullReferenceException on Count; pass an empty list to add no
        ' filter. The entries are not checked, so blanks, zeros and non-numbers all reach the
        ' criteria.
        If values.Count = 0 Then Return
        ' No AddCriteria call follows. The filter exists only through the object NewQueryCriteria
        ' returns, and no DataType is set on it here.
        Dim newhecrit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        ' The column name literal is repeated in every header ID method of this class. A rename
        ' has to touch each of these strings, or the filters will name different columns.
        newhecrit.colname = "Vendor_Catalog_Header_ID"
        newhecrit.op = GalriVik.DataqueryOps.InQuery
        ' The list is assigned as it is. This method neither trims, sorts nor removes duplicates
        ' from the entries, so {"5", " 5 ", "5"} arrives with all three entries.
        newhecrit.StaticInValues = values
    End Sub
    ''' <summary>
    ''' Each call adds its own null test on the header ID. Nothing here stops a caller from also
    ''' adding IsNotNull on the same column in the same query.
    ''' </summary>
    Public Sub SetWhere_Vendor_Catalog_Header_ID_IsNull()
        ' Takes no input, so nothing here can skip it; every call adds the criteria.
        Me.m_DataQuery.AddCriteria("Vendor_Catalog_Header_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Same shape as IsNull, with the same column name and "Decimal" type name; only the operator
    ''' differs.
    ''' </summary>
    Public Sub SetWhere_Vendor_Catalog_Header_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Vendor_Catalog_Header_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Uses the same three gates as the header ID Equals. For " 42 ", Trim serves only the blank
    ''' test, IsNumeric accepts the padded text, and CDec yields 42.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        ' Zero and blank add no filter, and values beyond Decimal's range throw on CDec, as in
        ' Vendor_Catalog_Header_ID_Equals.
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        ' The criteria value is a Decimal, not the caller's text, so formatting such as padding or
        ' a leading plus sign no longer exists at this point. "+7" and " 7 " both become 7.
        m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Vendor ID greater-than. It passes the caller's text itself, together with the "Decimal" type
    ''' name.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        ' Text goes through unconverted and zero is not rejected, unlike
        ' SetWhere_Vendor_ID_Equals.
        If Not IsNumeric(value) Then Return
        ' For "0" this adds a greater-than criteria carrying the text "0", whereas
        ' SetWhere_Vendor_ID_Equals("0") adds nothing at all.
        m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' IN criteria on Vendor_ID, built the same way as the header ID IN_List.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws on Count; entries are not checked.
        If values.Count = 0 Then Return
        ' The criteria object comes from the query itself, and the next three lines fill in its
        ' column, operator and list.
        Dim newhecrit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        newhecrit.colname = "Vendor_ID"
        newhecrit.op = GalriVik.DataqueryOps.InQuery
        newhecrit.StaticInValues = values
    End Sub
    ''' <summary>
    ''' Adds a null test on Vendor_ID on every call. It takes no input to validate.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Same shape as the Vendor_ID IsNull method, but with the IsNotNull operator.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact text match on Name_TX. No numeric or length rules apply to this column, and any
    ''' non-blank string is accepted.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        ' Only the blank check applies. The untrimmed value is passed, so leading or trailing
        ' spaces stay part of the match.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains filter on Name_TX. It uses the same blank check as Equals, and the search text goes
    ''' through as given.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        ' Trim is evaluated only to detect whitespace-only text; " x " reaches the criteria with
        ' both spaces.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        ' The pattern operators all pass the trailing True, like EqualsNoCase; plain Equals is the
        ' only text filter without it.
        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith filter on Name_TX, with the same blank check; the prefix text is passed
    ''' unchanged.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith filter on Name_TX; apart from the operator, the call is the same as StartsWith.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        ' A blank value returns before any criteria is built, exactly as in the other Name_TX text
        ' filters.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        ' Differs from Equals only in the trailing True argument.
        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Maps a short option code to one text filter: "C" contains, "E" or empty exact, "SW"
    ''' starts-with, "EW" ends-with, "ENC" equality with the trailing True. Any other code adds
    ''' nothing and raises no error.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' The blank test runs before QueryOption is looked at, so a blank value adds nothing
        ' whatever code is passed.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        ' Branches are tested top to bottom and the first match wins, so each call makes at most
        ' one AddCriteria call.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN criteria on Name_TX. The entries are not trimmed or checked for blanks here, unlike the
    ''' value passed to the single-value Name_TX methods.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count = 0 Then Return
        ' As in the other IN_List methods, no DataType is assigned, whereas each AddCriteria call
        ' for this column passes "String".
        Dim newhecrit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        newhecrit.colname = "Name_TX"
        newhecrit.op = GalriVik.DataqueryOps.InQuery
        newhecrit.StaticInValues = values
    End Sub
    ''' <summary>
    ''' Null test on Name_TX. Like the other IsNull methods, it takes no input and adds its criteria
    ''' on every call.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull counterpart for Name_TX, with the "String" type name.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact equality on Creat_DT from text. IsDate and CDate both follow the current culture's
    ''' date rules, so the same string can pass, fail, or give a different date under different
    ''' regional settings.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        ' Text that is non-blank but not a date returns here, so a mistyped date drops the filter
        ' without an error.
        If Not IsDate(value) Then Return
        ' Equality on the full converted value; TruncDate is not set, unlike the DateTrunc and
        ' Range methods.
        m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Two-argument overload; TruncDateField defaults to True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Forwards to the three-argument overload, so both entry points share one set of checks
        ' and branches.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' StartValue is required and EndValue is optional. With both dates, a Between criteria is
    ''' built. With only a start date, it becomes an Equality on the start, so a bad end narrows the
    ''' search to one value instead of leaving it open. If StartValue is missing or not a date,
    ''' nothing is added, even when EndValue is valid.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue gets the blank check. EndValue is judged only by IsDate below, so a
        ' blank, Nothing or unparsable end is treated the same way.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then Return
        ' IsDate(Nothing) is False, so a Nothing EndValue drops to the ElseIf. The two dates are
        ' not put in order: a start later than the end is passed as given.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            ' The criteria is filled in through the object NewQueryCriteria returns; nothing else
            ' registers it in this method.
            With m_DataQuery.NewQueryCriteria()
                ' Inside the With block, each assignment goes to the one object that
                ' NewQueryCriteria returned; no named reference to it is kept in this method.
                .colname = "Creat_DT"
                ' CDate runs only after IsDate has accepted both strings, so these conversions are
                ' not reached with text that IsDate rejected.
                .value = CDate(StartValue)
                ' Endvalue is set only in this branch; the single-date branch below never assigns
                ' it on its new criteria.
                .Endvalue = CDate(EndValue)
                .op = GalriVik.DataqueryOps.Between
                ' The caller's flag is stored as given; the two-argument overload always supplies
                ' True.
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            ' Reached when StartValue parses and EndValue does not. For example, a valid start
            ' with the end "n/a" gives an Equality on the start date, using the caller's TruncDate
            ' flag.
            With m_DataQuery.NewQueryCriteria()
                .colname = "Creat_DT"
                .value = CDate(StartValue)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = TruncDateField
                ' This branch sets DataType to "DateTime"; the Between branch above assigns no
                ' DataType.
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Builds the same criteria as the Range overload with no end date and TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        ' A blank value returns here; non-date text falls through the IsDate test below, so
        ' neither adds a criteria.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Creat_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                ' TruncDate is fixed to True here. Calling the three-argument Range overload with
                ' a Nothing end and False gives the same single-date criteria with TruncDate
                ' False.
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' No validation here. Date is a value type, so a Nothing argument arrives as Date.MinValue and
    ''' still adds a criteria.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        ' The argument is already a Date, so no parsing or culture rules apply here; the caller
        ' must produce the Date itself.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Like the GreaterThan variant, any Date is accepted, including Date.MinValue from a Nothing
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        ' Calling both GreaterThan and LessThan adds two separate criteria, not the single Between
        ' criteria that the Range overload builds. No TruncDate flag can be set through either
        ' method.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNull()
        ' Null test on Creat_DT; "DateTime" matches the type name used by the other Creat_DT
        ' AddCriteria calls.
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()
        ' IsNotNull counterpart for Creat_DT.
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact text match on Creat_BY, guarded only by the blank check.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains filter on Creat_BY, passing the trailing True like the other pattern operators.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith filter on Creat_BY; the prefix is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith filter on Creat_BY; the suffix is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Equality on Creat_BY with the trailing True, the same call shape as the Name_TX
    ''' EqualsNoCase.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Uses the same option-code mapping as SetWhere_Name_TX, applied to Creat_BY. Unknown codes
    ''' add nothing and raise no error.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN criteria on Creat_BY. A Nothing list throws on Count, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count = 0 Then Return
        ' The criteria object is filled in on the lines below; no AddCriteria call is made for it
        ' in this method.
        Dim newhecrit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        newhecrit.colname = "Creat_BY"
        newhecrit.op = GalriVik.DataqueryOps.InQuery
        newhecrit.StaticInValues = values
    End Sub
    ''' <summary>
    ''' Null test on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same parse-and-compare steps as SetWhere_Creat_DT_Equals, on Mod_DT. Blank or non-date text
    ''' adds no criteria.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        ' The culture-dependent IsDate decides whether the filter exists at all. Text that it
        ' rejects is dropped without notice.
        If Not IsDate(value) Then Return
        m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Forwards with TruncDateField True, like the other two-argument Range overloads.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same branch structure as the Creat_DT Range overload; only the column name differs. A blank
    ''' StartValue returns at once, even when EndValue is a valid date.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then Return
        ' The end date is optional. A missing or unparsable end falls to the single-date Equality
        ' below, not to an open range.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Mod_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                ' Start and end are stored in the order given. A start later than the end is not
                ' swapped here.
                .op = GalriVik.DataqueryOps.Between
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Mod_DT"
                .value = CDate(StartValue)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = TruncDateField
                ' As for Creat_DT, only the single-date branch sets DataType.
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Day-level equality on Mod_DT, with TruncDate forced to True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        ' Builds the same criteria as the Range overload with no end date and TruncDateField True.
        If IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Mod_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                ' Unlike SetWhere_Mod_DT_Equals, this criteria is built through NewQueryCriteria
                ' with TruncDate set, rather than through AddCriteria.
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Date.MinValue from a Nothing argument is accepted like any other date.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        ' Takes a Date directly, like GreaterThan. For a day-level test, DateTrunc or Range are
        ' the methods in this class that set TruncDate.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNull()
        ' Null test on Mod_DT.
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact text match on Mod_BY, with the same blank check as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains filter on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith filter on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith filter on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Equality with the trailing True on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Same option-code mapping as SetWhere_Name_TX, on Mod_BY. The blank check comes first, so an
    ''' empty value with code "C" still adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN criteria on Mod_BY; the entries reach StaticInValues without any checks.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count = 0 Then Return
        Dim newhecrit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        newhecrit.colname = "Mod_BY"
        newhecrit.op = GalriVik.DataqueryOps.InQuery
        newhecrit.StaticInValues = values
    End Sub
    ''' <summary>
    ''' Null test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        ' Any non-blank text is accepted; nothing restricts this column to particular values.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        ' With "Y", the exact match carries the text "Y" unchanged. A lowercase or padded entry
        ' goes through as typed, because no normalization happens here.
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains filter on Activ_YN; the code gives this column the same text filters as the
    ''' free-text columns.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith filter on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith filter on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Equality with the trailing True on Activ_YN. For a caller choosing between the two equality
    ''' forms, this argument is the only difference from SetWhere_Activ_YN_Equals.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option-code dispatch for Activ_YN, with the same codes and the same fall-through on unknown
    ''' codes as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN criteria on Activ_YN. A list such as {"Y", "N"} is assigned whole to StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count = 0 Then Return
        Dim newhecrit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        newhecrit.colname = "Activ_YN"
        newhecrit.op = GalriVik.DataqueryOps.InQuery
        newhecrit.StaticInValues = values
    End Sub
    ''' <summary>
    ''' Null test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Activ_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact text match on Import_Username_TX, guarded only by the blank check.
    ''' </summary>
    Public Sub SetWhere_Import_Username_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Import_Username_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains filter on Import_Username_TX.
    ''' </summary>
    Public Sub SetWhere_Import_Username_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Import_Username_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith filter on Import_Username_TX.
    ''' </summary>
    Public Sub SetWhere_Import_Username_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Import_Username_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith filter on Import_Username_TX.
    ''' </summary>
    Public Sub SetWhere_Import_Username_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Import_Username_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Equality with the trailing True on Import_Username_TX.
    ''' </summary>
    Public Sub SetWhere_Import_Username_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Import_Username_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option-code dispatch for Import_Username_TX, with the same mapping as SetWhere_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Import_Username_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Import_Username_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Import_Username_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Import_Username_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Import_Username_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Import_Username_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN criteria on Import_Username_TX.
    ''' </summary>
    Public Sub SetWhere_Import_Username_TX_IN_List(ByVal values As List(Of String))
        If values.Count = 0 Then Return
        Dim newhecrit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        newhecrit.colname = "Import_Username_TX"
        newhecrit.op = GalriVik.DataqueryOps.InQuery
        newhecrit.StaticInValues = values
    End Sub
    ''' <summary>
    ''' Null test on Import_Username_TX.
    ''' </summary>
    Public Sub SetWhere_Import_Username_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Import_Username_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Import_Username_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Import_Username_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact text match on Import_Password_TX. The value is passed to the criteria unchanged, with
    ''' no transformation in this class.
    ''' </summary>
    Public Sub SetWhere_Import_Password_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Import_Password_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains filter on Import_Password_TX.
    ''' </summary>
    Public Sub SetWhere_Import_Password_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Import_Password_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith filter on Import_Password_TX.
    ''' </summary>
    Public Sub SetWhere_Import_Password_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Import_Password_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith filter on Import_Password_TX.
    ''' </summary>
    Public Sub SetWhere_Import_Password_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Import_Password_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Equality with the trailing True on Import_Password_TX.
    ''' </summary>
    Public Sub SetWhere_Import_Password_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Import_Password_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option-code dispatch for Import_Password_TX, with the same mapping as the other text
    ''' columns.
    ''' </summary>
    Public Sub SetWhere_Import_Password_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Import_Password_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Import_Password_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Import_Password_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Import_Password_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Import_Password_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN criteria on Import_Password_TX.
    ''' </summary>
    Public Sub SetWhere_Import_Password_TX_IN_List(ByVal values As List(Of String))
        If values.Count = 0 Then Return
        Dim newhecrit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        newhecrit.colname = "Import_Password_TX"
        newhecrit.op = GalriVik.DataqueryOps.InQuery
        newhecrit.StaticInValues = values
    End Sub
    ''' <summary>
    ''' Null test on Import_Password_TX.
    ''' </summary>
    Public Sub SetWhere_Import_Password_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Import_Password_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Import_Password_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Import_Password_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact text match on Import_Code_TX. It is treated as a "String" column, so no numeric checks
    ''' apply, even when the text looks like a number.
    ''' </summary>
    Public Sub SetWhere_Import_Code_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Import_Code_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains filter on Import_Code_TX.
    ''' </summary>
    Public Sub SetWhere_Import_Code_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Import_Code_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith filter on Import_Code_TX.
    ''' </summary>
    Public Sub SetWhere_Import_Code_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Import_Code_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith filter on Import_Code_TX.
    ''' </summary>
    Public Sub SetWhere_Import_Code_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Import_Code_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Equality with the trailing True on Import_Code_TX.
    ''' </summary>
    Public Sub SetWhere_Import_Code_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Import_Code_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option-code dispatch for Import_Code_TX.
    ''' </summary>
    Public Sub SetWhere_Import_Code_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Import_Code_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Import_Code_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Import_Code_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Import_Code_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Import_Code_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN criteria on Import_Code_TX.
    ''' </summary>
    Public Sub SetWhere_Import_Code_TX_IN_List(ByVal values As List(Of String))
        If values.Count = 0 Then Return
        Dim newhecrit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        newhecrit.colname = "Import_Code_TX"
        newhecrit.op = GalriVik.DataqueryOps.InQuery
        newhecrit.StaticInValues = values
    End Sub
    ''' <summary>
    ''' Null test on Import_Code_TX.
    ''' </summary>
    Public Sub SetWhere_Import_Code_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Import_Code_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Import_Code_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Import_Code_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    Public Sub SetWhere_Store_Catalog_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        ' Zero and blank add no filter, and values beyond Decimal's range throw on CDec, as in
        ' Vendor_Catalog_Header_ID_Equals.
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        ' For "17.0", CDbl gives 17, which is non-zero, and CDec passes the Decimal 17.0.
        m_DataQuery.AddCriteria("Store_Catalog_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Store_Catalog_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        ' Text goes through unconverted and zero is not rejected, unlike the Equals variant.
        If Not IsNumeric(value) Then Return
        ' For "0", a greater-than criteria carrying the text "0" is added, because this method has
        ' no zero check.
        m_DataQuery.AddCriteria("Store_Catalog_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' IN criteria on Store_Catalog_ID. Entries are not required to be numeric, even though the
    ''' other Store_Catalog_ID methods use "Decimal".
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_IN_List(ByVal values As List(Of String))
        If values.Count = 0 Then Return
        Dim newhecrit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        newhecrit.colname = "Store_Catalog_ID"
        newhecrit.op = GalriVik.DataqueryOps.InQuery
        newhecrit.StaticInValues = values
    End Sub
    ''' <summary>
    ''' Null test on Store_Catalog_ID, with the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Store_Catalog_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Store_Catalog_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Store_Catalog_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact text match on Vendor_Name. It is a separate text column from the numeric Vendor_ID,
    ''' and this class does not tie the two together.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Vendor_Name", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains filter on Vendor_Name.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Vendor_Name", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith filter on Vendor_Name.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Vendor_Name", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith filter on Vendor_Name.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Vendor_Name", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Equality with the trailing True on Vendor_Name.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Vendor_Name", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option-code dispatch for Vendor_Name.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Vendor_Name", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Vendor_Name", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Vendor_Name", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Vendor_Name", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Vendor_Name", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN criteria on Vendor_Name.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_IN_List(ByVal values As List(Of String))
        If values.Count = 0 Then Return
        Dim newhecrit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        newhecrit.colname = "Vendor_Name"
        newhecrit.op = GalriVik.DataqueryOps.InQuery
        newhecrit.StaticInValues = values
    End Sub
    ''' <summary>
    ''' Null test on Vendor_Name.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_IsNull()
        Me.m_DataQuery.AddCriteria("Vendor_Name", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Vendor_Name_IsNotNull()
        Me.m_DataQuery.AddCriteria("Vendor_Name", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Decimal equality on Items_Last_Request_ID, following the same gates as the other numeric
    ''' Equals methods.
    ''' </summary>
    Public Sub SetWhere_Items_Last_Request_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        ' Zero and blank add no filter, and values beyond Decimal's range throw on CDec.
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        ' For "250", CDbl gives 250 and CDec passes the Decimal 250.
        m_DataQuery.AddCriteria("Items_Last_Request_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Greater-than on Items_Last_Request_ID. The value passed is the text itself.
    ''' </summary>
    Public Sub SetWhere_Items_Last_Request_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        ' Text goes through unconverted and zero is not rejected, unlike the Equals variant.
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Items_Last_Request_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' IN criteria on Items_Last_Request_ID.
    ''' </summary>
    Public Sub SetWhere_Items_Last_Request_ID_IN_List(ByVal values As List(Of String))
        If values.Count = 0 Then Return
        Dim newhecrit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        newhecrit.colname = "Items_Last_Request_ID"
        newhecrit.op = GalriVik.DataqueryOps.InQuery
        newhecrit.StaticInValues = values
    End Sub
    ''' <summary>
    ''' Null test on Items_Last_Request_ID.
    ''' </summary>
    Public Sub SetWhere_Items_Last_Request_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Items_Last_Request_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Items_Last_Request_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Items_Last_Request_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact equality on Items_LastUpdate_DT from text, with no TruncDate flag.
    ''' </summary>
    Public Sub SetWhere_Items_LastUpdate_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If Not IsDate(value) Then Return
        m_DataQuery.AddCriteria("Items_LastUpdate_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Forwards with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Items_LastUpdate_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Items_LastUpdate_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same branch structure as the Creat_DT Range overload, on Items_LastUpdate_DT.
    ''' </summary>
    Public Sub SetWhere_Items_LastUpdate_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then Return
        ' The end date is optional. A missing or unparsable end falls to the single-date Equality
        ' below, not to an open range.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Items_LastUpdate_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = GalriVik.DataqueryOps.Between
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Items_LastUpdate_DT"
                .value = CDate(StartValue)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = TruncDateField
                ' Only the single-date branch sets DataType.
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Day-level equality on Items_LastUpdate_DT, with TruncDate fixed to True.
    ''' </summary>
    Public Sub SetWhere_Items_LastUpdate_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Items_LastUpdate_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Items_LastUpdate_DT with an already-typed Date; no validation is done here.
    ''' </summary>
    Public Sub SetWhere_Items_LastUpdate_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Items_LastUpdate_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Less-than on Items_LastUpdate_DT with an already-typed Date.
    ''' </summary>
    Public Sub SetWhere_Items_LastUpdate_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Items_LastUpdate_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Null test on Items_LastUpdate_DT.
    ''' </summary>
    Public Sub SetWhere_Items_LastUpdate_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Items_LastUpdate_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Items_LastUpdate_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Items_LastUpdate_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Decimal equality on Category_Last_Request_ID.
    ''' </summary>
    Public Sub SetWhere_Category_Last_Request_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        ' Zero and blank add no filter, and values beyond Decimal's range throw on CDec.
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Category_Last_Request_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Greater-than on Category_Last_Request_ID.
    ''' </summary>
    Public Sub SetWhere_Category_Last_Request_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        ' Text goes through unconverted and zero is not rejected, unlike the Equals variant.
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Category_Last_Request_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' IN criteria on Category_Last_Request_ID.
    ''' </summary>
    Public Sub SetWhere_Category_Last_Request_ID_IN_List(ByVal values As List(Of String))
        If values.Count = 0 Then Return
        Dim newhecrit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        newhecrit.colname = "Category_Last_Request_ID"
        newhecrit.op = GalriVik.DataqueryOps.InQuery
        newhecrit.StaticInValues = values
    End Sub
    ''' <summary>
    ''' Null test on Category_Last_Request_ID.
    ''' </summary>
    Public Sub SetWhere_Category_Last_Request_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Category_Last_Request_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Category_Last_Request_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Category_Last_Request_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact equality on Category_LastUpdate_DT from text.
    ''' </summary>
    Public Sub SetWhere_Category_LastUpdate_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If Not IsDate(value) Then Return
        m_DataQuery.AddCriteria("Category_LastUpdate_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Forwards with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Category_LastUpdate_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Category_LastUpdate_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same branch structure as the Creat_DT Range overload, on Category_LastUpdate_DT.
    ''' </summary>
    Public Sub SetWhere_Category_LastUpdate_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then Return
        ' The end date is optional. A missing or unparsable end falls to the single-date Equality
        ' below, not to an open range.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Category_LastUpdate_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = GalriVik.DataqueryOps.Between
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Category_LastUpdate_DT"
                .value = CDate(StartValue)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = TruncDateField
                ' Only the single-date branch sets DataType.
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Day-level equality on Category_LastUpdate_DT, with TruncDate fixed to True.
    ''' </summary>
    Public Sub SetWhere_Category_LastUpdate_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Category_LastUpdate_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Category_LastUpdate_DT with a typed Date.
    ''' </summary>
    Public Sub SetWhere_Category_LastUpdate_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Category_LastUpdate_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Less-than on Category_LastUpdate_DT with a typed Date.
    ''' </summary>
    Public Sub SetWhere_Category_LastUpdate_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Category_LastUpdate_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Null test on Category_LastUpdate_DT.
    ''' </summary>
    Public Sub SetWhere_Category_LastUpdate_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Category_LastUpdate_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Category_LastUpdate_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Category_LastUpdate_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Decimal equality on Nutrifacts_Last_Request_ID.
    ''' </summary>
    Public Sub SetWhere_Nutrifacts_Last_Request_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        ' Zero and blank add no filter, and values beyond Decimal's range throw on CDec.
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Nutrifacts_Last_Request_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Greater-than on Nutrifacts_Last_Request_ID.
    ''' </summary>
    Public Sub SetWhere_Nutrifacts_Last_Request_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        ' Text goes through unconverted and zero is not rejected, unlike the Equals variant.
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Nutrifacts_Last_Request_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' IN criteria on Nutrifacts_Last_Request_ID.
    ''' </summary>
    Public Sub SetWhere_Nutrifacts_Last_Request_ID_IN_List(ByVal values As List(Of String))
        If values.Count = 0 Then Return
        Dim newhecrit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        newhecrit.colname = "Nutrifacts_Last_Request_ID"
        newhecrit.op = GalriVik.DataqueryOps.InQuery
        newhecrit.StaticInValues = values
    End Sub
    ''' <summary>
    ''' Null test on Nutrifacts_Last_Request_ID.
    ''' </summary>
    Public Sub SetWhere_Nutrifacts_Last_Request_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Nutrifacts_Last_Request_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Nutrifacts_Last_Request_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Nutrifacts_Last_Request_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact equality on Nutrifacts_LastUpdate_DT from text.
    ''' </summary>
    Public Sub SetWhere_Nutrifacts_LastUpdate_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If Not IsDate(value) Then Return
        m_DataQuery.AddCriteria("Nutrifacts_LastUpdate_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Forwards with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Nutrifacts_LastUpdate_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Nutrifacts_LastUpdate_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same branch structure as the Creat_DT Range overload, on Nutrifacts_LastUpdate_DT.
    ''' </summary>
    Public Sub SetWhere_Nutrifacts_LastUpdate_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then Return
        ' The end date is optional. A missing or unparsable end falls to the single-date Equality
        ' below, not to an open range.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Nutrifacts_LastUpdate_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = GalriVik.DataqueryOps.Between
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Nutrifacts_LastUpdate_DT"
                .value = CDate(StartValue)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = TruncDateField
                ' Only the single-date branch sets DataType.
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Day-level equality on Nutrifacts_LastUpdate_DT, with TruncDate fixed to True.
    ''' </summary>
    Public Sub SetWhere_Nutrifacts_LastUpdate_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Nutrifacts_LastUpdate_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Nutrifacts_LastUpdate_DT with a typed Date.
    ''' </summary>
    Public Sub SetWhere_Nutrifacts_LastUpdate_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Nutrifacts_LastUpdate_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Less-than on Nutrifacts_LastUpdate_DT with a typed Date.
    ''' </summary>
    Public Sub SetWhere_Nutrifacts_LastUpdate_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Nutrifacts_LastUpdate_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Null test on Nutrifacts_LastUpdate_DT.
    ''' </summary>
    Public Sub SetWhere_Nutrifacts_LastUpdate_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Nutrifacts_LastUpdate_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Nutrifacts_LastUpdate_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Nutrifacts_LastUpdate_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Decimal equality on Parent_Store_Catalog_ID. It is a separate column from Store_Catalog_ID,
    ''' with its own filters.
    ''' </summary>
    Public Sub SetWhere_Parent_Store_Catalog_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        ' Zero and blank add no filter, and values beyond Decimal's range throw on CDec.
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        ' For "8", the criteria value is the Decimal 8. For "0", the method has already returned,
        ' so no parent ID of zero can be matched here.
        m_DataQuery.AddCriteria("Parent_Store_Catalog_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Greater-than on Parent_Store_Catalog_ID, passing the text unconverted.
    ''' </summary>
    Public Sub SetWhere_Parent_Store_Catalog_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        ' Text goes through unconverted and zero is not rejected, unlike the Equals variant.
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Parent_Store_Catalog_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Parent_Store_Catalog_ID_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws on Count; entries are not checked.
        If values.Count = 0 Then Return
        Dim newhecrit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        newhecrit.colname = "Parent_Store_Catalog_ID"
        newhecrit.op = GalriVik.DataqueryOps.InQuery
        newhecrit.StaticInValues = values
    End Sub
    ''' <summary>
    ''' Null test on Parent_Store_Catalog_ID.
    ''' </summary>
    Public Sub SetWhere_Parent_Store_Catalog_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Parent_Store_Catalog_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull counterpart for Parent_Store_Catalog_ID, with the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Parent_Store_Catalog_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Parent_Store_Catalog_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
End Class
