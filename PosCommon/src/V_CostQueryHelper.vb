' Builds WHERE-clause criteria for a set of columns (Price_id, Amnt_NR, Ref_Price_CD, Store_ID,
' the start, end, creation and modification columns, and others), with one family of SetWhere_
' methods per column. Methods that take raw text check it first: Nothing, blank, not numeric or
' not a date as the column needs. If a check fails they return without touching the query, so an
' empty search field drops out of the filter. Most methods pass a column name, value, type name
' and operator to m_DataQuery.AddCriteria. The range, date-truncation, IN-list and OR-NULL methods
' instead take a DataQueryCriteria from NewQueryCriteria and set its fields, using StartParen and
' EndParen to bracket several tests together.
Imports GalriVik


''' <summary>
''' Declares no fields of its own; every method works through m_DataQuery and DataQuery, which are
''' not declared in this class, and each setter is independent of the others.
''' </summary>
Public Class V_CostQueryHelper
    Inherits BaseQueryHelper


    ''' <summary>
    ''' Convenience function to add user input into Store_ID where clause.
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Store_ID_OR_ALL_STORES_Equals(ByVal value As String)

        ' Guards run in a fixed order: Nothing first so that value.Trim cannot fail on a null
        ' reference, then blank or whitespace-only text, then non-numeric text; any failure leaves
        ' the query untouched.
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' IsNumeric runs before CDbl, so non-numeric text is ignored, as it is in the other
        ' numeric setters.
        If Not IsNumeric(value) Then Exit Sub
        ' Any spelling of zero, such as "0" or "0.00", also exits because CDbl turns both into 0,
        ' so asking for store 0 through this method builds no group at all.
        If CDbl(value) = 0 Then Exit Sub


        '--------------------------------------------------------------------       
        'outer criteria open paren 

        'Search Criteria for specific store 
        Dim StoreSearchCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            ' First of three Store_ID criteria: it carries StartParen and the _Or condition, and
            ' keeps the caller's text as its value without converting it to a number.
            StoreSearchCriteria.colname = "Store_ID"
            StoreSearchCriteria.value = value
            StoreSearchCriteria.op = DataqueryOps._Equals
            StoreSearchCriteria.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
            StoreSearchCriteria.StartParen = True

        'Search Criteria for ALL Stores 
        Dim AllStoresSearchCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            ' The second test always uses the literal 0 rather than the input, and it has no paren
            ' flag, so it sits inside the group between the opening and closing criteria.
            AllStoresSearchCriteria.colname = "Store_ID"
            AllStoresSearchCriteria.value = 0    'ALL Stores are denoted by '0' store #
            AllStoresSearchCriteria.op = DataqueryOps._Equals
            AllStoresSearchCriteria.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or

            'outer criteria close paren 
        Dim scEndParen As DataQueryCriteria = DataQuery.NewQueryCriteria()
            ' The closing criterion tests Store_ID for null, sets no value and carries EndParen;
            ' for input "5" the bracketed group holds Store_ID = 5, Store_ID = 0 and Store_ID IS
            ' NULL.
            scEndParen.colname = "Store_ID"
            scEndParen.op = DataqueryOps.IsNull
            scEndParen.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
            scEndParen.EndParen = True
            '--------------------------------------------------------------------

    End Sub
    Public Sub SetWhere_Store_ID_EqualsExact(ByVal value As String)

        ' Same guards as SetWhere_Store_ID_Equals except the zero check, so "0" here does add
        ' Store_ID = 0, which the other two Store_ID equality methods refuse.
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub

        ' CDec turns the validated text into a Decimal before it is stored, to match the "Decimal"
        ' type name passed alongside it.
        m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Takes a typed DateTime, so there is no text validation and every call configures both
    ''' criteria below; together they bracket End_Time_DT &gt; value and End_Time_DT IS NULL.
    ''' </summary>
    Public Sub SetWhere_End_Time_DT_Greater_Than_OR_NULL(ByVal value As DateTime)

        '--------------------------------------------------------------------       
        'outer criteria open paren 
        Dim scStartParen As DataQueryCriteria = DataQuery.NewQueryCriteria()
            ' StartParen opens the bracket here; this criterion carries _Or, while the closing
            ' null test below carries _And.
            scStartParen.colname = "End_Time_DT"
            scStartParen.value = value
            scStartParen.op = DataqueryOps.GreaterThan
            scStartParen.StartParen = True
            scStartParen.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or

        '-----------------------------------------
        'CMASTER-14759
        'Search Criteria for NULL 
        Dim IsNullSearchCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            ' No value is set because a null test needs none; EndParen closes the bracket opened
            ' above, so the two criteria have to be changed or removed together.
            IsNullSearchCriteria.colname = "End_Time_DT"
            IsNullSearchCriteria.op = DataqueryOps.IsNull
            IsNullSearchCriteria.EndParen = True
            IsNullSearchCriteria.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And


        '-----------------------------------------

    End Sub
    ''' <summary>
    ''' Mirror of the Greater_Than_OR_NULL method with LessThan: for a cutoff value the bracket
    ''' holds End_Time_DT &lt; value and End_Time_DT IS NULL.
    ''' </summary>
    Public Sub SetWhere_End_Time_DT_Less_Than_OR_NULL(ByVal value As DateTime)

        '--------------------------------------------------------------------       
        'outer criteria open paren 
        Dim scStartParen As DataQueryCriteria = DataQuery.NewQueryCriteria()
        scStartParen.colname = "End_Time_DT"
        scStartParen.value = value
        scStartParen.op = DataqueryOps.LessThan
        scStartParen.StartParen = True
        scStartParen.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or

        '-----------------------------------------
        'CMASTER-14759
        'Search Criteria for NULL 
        Dim IsNullSearchCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
        ' Closing half of the bracket; the StartParen set above has no other partner, so dropping
        ' this criterion would leave the bracket open.
        IsNullSearchCriteria.colname = "End_Time_DT"
        IsNullSearchCriteria.op = DataqueryOps.IsNull
        IsNullSearchCriteria.EndParen = True
        IsNullSearchCriteria.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And


        '-----------------------------------------

    End Sub


    '----------------------------------------------------------------
    ' Price_id 
    ' ----------------------------------------------------------------


    Public Sub SetWhere_Price_id_Equals(ByVal value As String)

        ' Numeric Equals setters share one guard chain (Nothing, blank, non-numeric, then zero),
        ' and each guard exits without touching the query.
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        ' Zero counts as no selection: "0", "0.0" and "-0" all pass IsNumeric and then exit here,
        ' so this setter cannot filter for a zero Price_id.
        If CDbl(value) = 0 Then Exit Sub

        ' CDbl above is used only for the zero test; the stored value comes from CDec, so "007" is
        ' added as the Decimal 7.
        m_DataQuery.AddCriteria("Price_id", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub

    Public Sub SetWhere_Price_id_GreaterThan(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' No zero check in the GreaterThan setters, so "0" adds Price_id > 0 instead of being
        ' skipped.
        If Not IsNumeric(value) Then Exit Sub

        ' Unlike the Equals setter, the validated text itself is passed rather than a CDec result,
        ' with the "Decimal" type name travelling beside it.
        m_DataQuery.AddCriteria("Price_id", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub

    Public Sub SetWhere_Price_id_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing, since Count is read without a check; an empty list adds
        ' nothing, otherwise an InQuery criterion is configured with the list as StaticInValues
        ' and AddCriteria is not called.
        If values.Count > 0 Then
            Dim temp As DataQueryCriteria = DataQuery.NewQueryCriteria()
            temp.colname = "Price_id"
            temp.op = DataqueryOps.InQuery
            temp.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Price_id_IsNull()

        ' Takes no input, so it runs on every call; String.Empty is given as the value because a
        ' null test compares against no operand.
        m_DataQuery.AddCriteria("Price_id", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_Price_id_IsNotNull()

        ' Same shape as SetWhere_Price_id_IsNull with the operator reversed.
        m_DataQuery.AddCriteria("Price_id", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub



    '----------------------------------------------------------------
    ' Amnt_NR 
    ' ----------------------------------------------------------------


    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)

        ' Amnt_NR has the same numeric setters as Price_id; a zero amount such as "0.00" is
        ' dropped by the CDbl test, so this setter cannot select rows whose amount is zero.
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub

        ' CDec keeps the decimal digits exactly, so "19.99" is stored as a Decimal rather than as
        ' the nearest Double.
        m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub

    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' After IsNumeric the caller's text is passed on unconverted, so the query receives the
        ' string as typed rather than a number.
        If Not IsNumeric(value) Then Exit Sub

        m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub

    Public Sub SetWhere_Amnt_NR_IN_List(ByVal values As List(Of String))
        ' Same precondition as the other IN-list setters: the list itself must not be Nothing; a
        ' list with zero entries leaves the query unchanged.
        If values.Count > 0 Then
            Dim temp As DataQueryCriteria = DataQuery.NewQueryCriteria()
            temp.colname = "Amnt_NR"
            temp.op = DataqueryOps.InQuery
            temp.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Amnt_NR_IsNull()

        ' Runs on every call without checks, passing String.Empty as the value for the null test.
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_Amnt_NR_IsNotNull()

        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub



    '----------------------------------------------------------------
    ' Ref_Price_CD 
    ' ----------------------------------------------------------------


    Public Sub SetWhere_Ref_Price_CD_Equals(ByVal value As String)

        ' Text setters check only for Nothing and blank input; the untrimmed value is stored, so "
        ' AB " keeps its spaces even though the blank test trimmed it.
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' No fifth argument here; that missing flag is the only thing separating this call from
        ' the one in SetWhere_Ref_Price_CD_EqualsNoCase.
        m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps._Equals)

    End Sub

    Public Sub SetWhere_Ref_Price_CD_Contains(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' Contains, StartsWith and EndsWith all pass True as the fifth argument, the same flag
        ' that the EqualsNoCase setter uses for its case-insensitive match.
        m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.Contains, True)

    End Sub
    Public Sub SetWhere_Ref_Price_CD_StartsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.StartsWith, True)

    End Sub
    Public Sub SetWhere_Ref_Price_CD_EndsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' Same pattern as StartsWith, with the EndsWith operator and the True flag.
        m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.EndsWith, True)

    End Sub
    Public Sub SetWhere_Ref_Price_CD_EqualsNoCase(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        'Casee Insensitive 

        m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps._Equals, True)

    End Sub


    ''' <summary>
    ''' Picks one of the five single-operator calls from a short code; the codes are compared as
    ''' plain strings in order, and an unrecognised code such as "X" falls into the empty Else and
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD(ByVal value As String, ByVal QueryOption As String)

        'Values for QueryOption  
        '   "C" = Contains 
        '   "E" = Equals     *** This is the Default Query Option ***
        '   "SW" = Starts With 
        '   "EW" = Ends With 
        '   "ENC" = Equals - No Case 

        If value Is Nothing Then Exit Sub
        ' The value guard runs before the option is examined, so a blank value adds nothing
        ' whatever the option is.
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub


        ' In Visual Basic a QueryOption of Nothing compares equal to String.Empty, so it lands in
        ' the "E" branch and gets the plain Equals call without the True flag.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.Contains, True)

        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then '  we have an empty tab page maybe - not sure. 
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps._Equals)

        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.StartsWith, True)

        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.EndsWith, True)

        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   '' CASE INSENSITIVE 
            ' An empty option never gets here because the "E" branch already matched it; only
            ' "ENC" reaches this call.
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps._Equals, True)

        Else

        End If

    End Sub


    Public Sub SetWhere_Ref_Price_CD_IN_List(ByVal values As List(Of String))

        ' Requires a non-Nothing list, because Count is read unguarded; zero entries means no
        ' criterion is configured.
        If values.Count > 0 Then
            Dim temp As DataQueryCriteria = DataQuery.NewQueryCriteria()
            temp.colname = "Ref_Price_CD"
            temp.op = DataqueryOps.InQuery
            temp.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Ref_Price_CD_IsNull()

        ' Unconditional null test; the "String" type name matches the one used by the other
        ' Ref_Price_CD setters.
        m_DataQuery.AddCriteria("Ref_Price_CD", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_Ref_Price_CD_IsNotNull()

        m_DataQuery.AddCriteria("Ref_Price_CD", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub


    '----------------------------------------------------------------
    ' Start_Time_DT 
    ' ----------------------------------------------------------------


    Public Sub SetWhere_Start_Time_DT_Equals(ByVal Value As String)

        ' Date setters call IsDate before CDate, so text that is not a date adds nothing instead
        ' of raising a conversion error.
        If Value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(Value.Trim) Then Exit Sub
        If Not IsDate(Value) Then Exit Sub

        ' CDate keeps any time part of the text and no TruncDate flag is set, unlike
        ' SetWhere_Start_Time_DT_DateTrunc, which forces it True.
        m_DataQuery.AddCriteria("Start_Time_DT", CDate(Value), "DateTime", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' The two-argument form always truncates, by passing True to the three-argument overload.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        '=========================================================
        Me.SetWhere_Start_Time_DT_Range(StartValue, EndValue, True)  'Call the overloaded version of the routine with TruncDateField value "True"

    End Sub

    Public Sub SetWhere_Start_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' Only StartValue is checked for Nothing and blank; EndValue may be Nothing or empty, in
        ' which case IsDate returns False and the single-date branch below is taken.
        If StartValue Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub

        ' When both texts are valid dates, one Between criterion is configured with value and
        ' Endvalue; a reversed pair is stored as given, not swapped.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            'do between startvalue and endvalue
            Dim newdate As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            newdate.colname = "Start_Time_DT"
            newdate.value = CDate(StartValue)
            newdate.Endvalue = CDate(EndValue)
            newdate.op = DataqueryOps.Between
            newdate.TruncDate = TruncDateField

        ElseIf IsDate(StartValue) Then
            ' A valid start with a missing or invalid end falls back to an _Equals criterion on
            ' the start date; an invalid start adds nothing, even when EndValue is a good date.
            Dim newdate As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            newdate.colname = "Start_Time_DT"
            newdate.value = CDate(StartValue)
            newdate.op = DataqueryOps._Equals
            newdate.TruncDate = TruncDateField
            newdate.DataType = "DateTime"
        Else
            'do nothing   return
        End If

    End Sub

    ''' <summary>
    ''' Whole-day equality: TruncDate is forced True, so a value that also carries a time of day is
    ''' still configured as a day match.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_DateTrunc(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsDate(value) Then Exit Sub

        Dim newdate As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        newdate.colname = "Start_Time_DT"
        newdate.value = CDate(value)
        newdate.op = DataqueryOps._Equals
        newdate.TruncDate = True
        newdate.DataType = "DateTime"


    End Sub

    ''' <summary>
    ''' Typed Date input means no validation and no skip, so each call adds Start_Time_DT &gt;
    ''' value; CDate on a Date returns it unchanged.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_GreaterThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Start_Time_DT", CDate(value), "DateTime", DataqueryOps.GreaterThan)


    End Sub
    Public Sub SetWhere_Start_Time_DT_LessThan(ByVal value As Date)

        ' Same as GreaterThan with the LessThan operator; no guard, so each call adds one
        ' criterion.
        m_DataQuery.AddCriteria("Start_Time_DT", CDate(value), "DateTime", DataqueryOps.LessThan)

    End Sub
    Public Sub SetWhere_Start_Time_DT_IsNull()

        ' Unconditional null test on Start_Time_DT using the "DateTime" type name.
        m_DataQuery.AddCriteria("Start_Time_DT", String.Empty, "DateTime", DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_Start_Time_DT_IsNotNull()

        m_DataQuery.AddCriteria("Start_Time_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)

    End Sub


    '----------------------------------------------------------------
    ' End_Time_DT 
    ' ----------------------------------------------------------------


    Public Sub SetWhere_End_Time_DT_Equals(ByVal Value As String)

        ' Validates with IsDate before CDate, so unparseable text is ignored rather than throwing.
        If Value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(Value.Trim) Then Exit Sub
        If Not IsDate(Value) Then Exit Sub

        ' Stores the full converted DateTime, including any time part, without a TruncDate flag.
        m_DataQuery.AddCriteria("End_Time_DT", CDate(Value), "DateTime", DataqueryOps._Equals)

    End Sub

    Public Sub SetWhere_End_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        'Note: see the overloaded version of the routine below which handles a range of dates. 

        'Call the overloaded version of the routine with TruncDateField value "True"
        Me.SetWhere_End_Time_DT_Range(StartValue, EndValue, True)

    End Sub


    Public Sub SetWhere_End_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' Only StartValue is guarded here; a Nothing or blank EndValue fails IsDate and steers
        ' execution to the single-date branch.
        If StartValue Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub

        ' Both dates valid: Between with value as the lower bound and Endvalue as the upper, plus
        ' whatever TruncDateField the caller chose.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            'do between startvalue and endvalue
            Dim newdate As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            newdate.colname = "End_Time_DT"
            newdate.value = CDate(StartValue)
            newdate.Endvalue = CDate(EndValue)
            newdate.op = DataqueryOps.Between
            newdate.TruncDate = TruncDateField

        ElseIf IsDate(StartValue) Then
            ' Start valid, end not: an _Equals criterion on the start alone, which also sets
            ' DataType; an invalid start skips both branches.
            Dim newdate As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            newdate.colname = "End_Time_DT"
            newdate.value = CDate(StartValue)
            newdate.op = DataqueryOps._Equals
            newdate.TruncDate = TruncDateField
            newdate.DataType = "DateTime"
        Else
            'do nothing   return
        End If

    End Sub

    Public Sub SetWhere_End_Time_DT_DateTrunc(ByVal value As String)

        'Permit search criteria value with only a date value. In this case <fieldname> = <date> resolves to the complete 24 hrs. of that day.

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsDate(value) Then Exit Sub

        ' Builds the criterion directly instead of calling AddCriteria, because AddCriteria is
        ' never given a TruncDate setting anywhere in this class.
        Dim newdate As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        newdate.colname = "End_Time_DT"
        newdate.value = CDate(value)
        newdate.op = DataqueryOps._Equals
        newdate.TruncDate = True
        newdate.DataType = "DateTime"


    End Sub

    Public Sub SetWhere_End_Time_DT_GreaterThan(ByVal value As Date)

        ' No guard on typed Date input, so every call adds End_Time_DT > value; unlike
        ' SetWhere_End_Time_DT_Greater_Than_OR_NULL, there is no null alternative.
        m_DataQuery.AddCriteria("End_Time_DT", CDate(value), "DateTime", DataqueryOps.GreaterThan)


    End Sub
    Public Sub SetWhere_End_Time_DT_LessThan(ByVal value As Date)

        ' Plain LessThan on End_Time_DT, with no bracket and no null test.
        m_DataQuery.AddCriteria("End_Time_DT", CDate(value), "DateTime", DataqueryOps.LessThan)

    End Sub
    Public Sub SetWhere_End_Time_DT_IsNull()

        ' Unconditional; String.Empty is given as the value for the null test.
        m_DataQuery.AddCriteria("End_Time_DT", String.Empty, "DateTime", DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_End_Time_DT_IsNotNull()

        m_DataQuery.AddCriteria("End_Time_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)


    End Sub

    '----------------------------------------------------------------
    ' Item_ID 
    ' ----------------------------------------------------------------


    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)

        ' Item_ID equality follows the numeric chain: Nothing, blank, non-numeric, then zero, each
        ' leaving the query untouched.
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        ' CDbl is used only for the zero check, so "0" or "0.000" adds no Item_ID filter.
        If CDbl(value) = 0 Then Exit Sub

        ' The stored value is the CDec result, so leading zeros and trailing spaces in the text do
        ' not reach the query.
        m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub

    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' No zero check here, so "0" adds Item_ID > 0.
        If Not IsNumeric(value) Then Exit Sub

        ' The raw text goes through after IsNumeric, not a converted Decimal.
        m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub

    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        ' Needs a non-Nothing list; an empty list means no IN criterion is configured.
        If values.Count > 0 Then
            Dim temp As DataQueryCriteria = DataQuery.NewQueryCriteria()
            temp.colname = "Item_ID"
            temp.op = DataqueryOps.InQuery
            temp.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Item_ID_IsNull()

        ' Unconditional null test on Item_ID.
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_Item_ID_IsNotNull()

        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub



    '----------------------------------------------------------------
    ' Store_ID 
    ' ----------------------------------------------------------------


    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)

        ' SetWhere_Store_ID_Equals drops zero, SetWhere_Store_ID_EqualsExact keeps it, and
        ' SetWhere_Store_ID_OR_ALL_STORES_Equals adds the 0 and null tests instead; pick the one
        ' that matches how store 0 should be treated.
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub

        ' CDec gives a Decimal to match the "Decimal" type name.
        m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub

    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub

        ' No zero check, and the validated text is passed unconverted.
        m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub

    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        ' A Nothing list fails at Count; an empty one adds nothing.
        If values.Count > 0 Then
            Dim temp As DataQueryCriteria = DataQuery.NewQueryCriteria()
            temp.colname = "Store_ID"
            temp.op = DataqueryOps.InQuery
            temp.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Store_ID_IsNull()

        ' Unconditional; takes no input and cannot skip.
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_Store_ID_IsNotNull()

        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub



    '----------------------------------------------------------------
    ' Creat_BY 
    ' ----------------------------------------------------------------


    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)

        ' Only Nothing and blank input are rejected; any other text, including one with
        ' surrounding spaces, is stored exactly as given.
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' Plain Equals without the True flag that the EqualsNoCase setter passes.
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)

    End Sub

    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' The True flag is shared by Contains, StartsWith, EndsWith and EqualsNoCase, and only the
        ' plain Equals setter leaves it off.
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)

    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)

    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)

    End Sub
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        'Casee Insensitive 

        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)

    End Sub


    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)

        'Values for QueryOption  
        '   "C" = Contains 
        '   "E" = Equals     *** This is the Default Query Option ***
        '   "SW" = Starts With 
        '   "EW" = Ends With 
        '   "ENC" = Equals - No Case 

        If value Is Nothing Then Exit Sub
        ' A blank value exits before QueryOption is read, so the option cannot force a criterion
        ' on empty input.
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub


        ' Codes are compared in order; "E", an empty string and Nothing all reach the plain Equals
        ' branch, and any other code not listed adds nothing.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)

        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then '  we have an empty tab page maybe - not sure. 
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)

        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)

        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)

        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   '' CASE INSENSITIVE 
            ' Reached only with "ENC", because an empty option has already matched the "E" branch.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)

        Else

        End If

    End Sub


    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))

        ' The list must not be Nothing; zero entries leaves the query unchanged.
        If values.Count > 0 Then
            Dim temp As DataQueryCriteria = DataQuery.NewQueryCriteria()
            temp.colname = "Creat_BY"
            temp.op = DataqueryOps.InQuery
            temp.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_IsNull()

        ' Unconditional null test on Creat_BY.
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_Creat_BY_IsNotNull()

        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub


    '----------------------------------------------------------------
    ' Mod_BY 
    ' ----------------------------------------------------------------


    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)

        ' Same text guards as Creat_BY: Nothing and whitespace-only input are skipped, and the
        ' stored value is untrimmed.
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)

    End Sub

    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' Contains with the True flag, as in the StartsWith, EndsWith and EqualsNoCase setters.
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)

    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)

    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)

    End Sub
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        'Casee Insensitive 

        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)

    End Sub


    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)

        'Values for QueryOption  
        '   "C" = Contains 
        '   "E" = Equals     *** This is the Default Query Option ***
        '   "SW" = Starts With 
        '   "EW" = Ends With 
        '   "ENC" = Equals - No Case 

        If value Is Nothing Then Exit Sub
        ' The value is checked before the option, so blank input adds nothing for every
        ' QueryOption.
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub


        ' "E", empty and Nothing all map to plain Equals; an unlisted code falls through to the
        ' empty Else and adds nothing.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)

        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then '  we have an empty tab page maybe - not sure. 
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)

        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)

        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)

        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   '' CASE INSENSITIVE 
            ' Only "ENC" arrives here; an empty string is already taken by the "E" branch above.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)

        Else

        End If

    End Sub


    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))

        ' A Nothing list is not allowed, because Count is read unguarded; an empty list adds
        ' nothing.
        If values.Count > 0 Then
            Dim temp As DataQueryCriteria = DataQuery.NewQueryCriteria()
            temp.colname = "Mod_BY"
            temp.op = DataqueryOps.InQuery
            temp.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_IsNull()

        ' Unconditional; String.Empty is passed as the value for the null test.
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_Mod_BY_IsNotNull()

        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub


    '----------------------------------------------------------------
    ' Creat_DT 
    ' ----------------------------------------------------------------


    Public Sub SetWhere_Creat_DT_Equals(ByVal Value As String)

        ' IsDate screens the text first, so CDate below only sees parseable input.
        If Value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(Value.Trim) Then Exit Sub
        If Not IsDate(Value) Then Exit Sub

        ' No truncation flag here, so the stored value keeps whatever time the text carried.
        m_DataQuery.AddCriteria("Creat_DT", CDate(Value), "DateTime", DataqueryOps._Equals)

    End Sub

    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        'Note: see the overloaded version of the routine below which handles a range of dates. 

        'Call the overloaded version of the routine with TruncDateField value "True"
        Me.SetWhere_Creat_DT_Range(StartValue, EndValue, True)

    End Sub


    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' Guards StartValue only; EndValue may be Nothing, and IsDate then returns False.
        If StartValue Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub

        ' With two valid dates, a single Between criterion is configured from value to Endvalue,
        ' in the order the caller gave them.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            'do between startvalue and endvalue
            Dim newdate As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            newdate.colname = "Creat_DT"
            newdate.value = CDate(StartValue)
            newdate.Endvalue = CDate(EndValue)
            newdate.op = DataqueryOps.Between
            newdate.TruncDate = TruncDateField

        ElseIf IsDate(StartValue) Then
            ' Falls back to an _Equals criterion on the start date when the end is missing or not
            ' a date; nothing is added if the start is invalid.
            Dim newdate As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            newdate.colname = "Creat_DT"
            newdate.value = CDate(StartValue)
            newdate.op = DataqueryOps._Equals
            newdate.TruncDate = TruncDateField
            newdate.DataType = "DateTime"
        Else
            'do nothing   return
        End If

    End Sub

    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)

        'Permit search criteria value with only a date value. In this case <fieldname> = <date> resolves to the complete 24 hrs. of that day.

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsDate(value) Then Exit Sub

        ' TruncDate is set True unconditionally, which AddCriteria is never asked to do anywhere
        ' in this class.
        Dim newdate As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        newdate.colname = "Creat_DT"
        newdate.value = CDate(value)
        newdate.op = DataqueryOps._Equals
        newdate.TruncDate = True
        newdate.DataType = "DateTime"


    End Sub

    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)

        ' Typed Date, so there is no validation or skip; every call adds Creat_DT > value.
        m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps.GreaterThan)


    End Sub
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)

        ' Typed Date, so every call adds Creat_DT < value.
        m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps.LessThan)

    End Sub
    Public Sub SetWhere_Creat_DT_IsNull()

        ' Unconditional null test using the "DateTime" type name.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()

        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)

    End Sub


    '----------------------------------------------------------------
    ' Mod_DT 
    ' ----------------------------------------------------------------


    Public Sub SetWhere_Mod_DT_Equals(ByVal Value As String)

        ' Non-date text is screened out by IsDate before CDate can throw.
        If Value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(Value.Trim) Then Exit Sub
        If Not IsDate(Value) Then Exit Sub

        m_DataQuery.AddCriteria("Mod_DT", CDate(Value), "DateTime", DataqueryOps._Equals)

    End Sub

    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        'Note: see the overloaded version of the routine below which handles a range of dates. 

        'Call the overloaded version of the routine with TruncDateField value "True"
        Me.SetWhere_Mod_DT_Range(StartValue, EndValue, True)

    End Sub


    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' Only StartValue is required; a Nothing or blank EndValue simply steers execution to the
        ' single-date branch.
        If StartValue Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub

        ' Both ends valid: a Between criterion with value, Endvalue and the caller's
        ' TruncDateField.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            'do between startvalue and endvalue
            Dim newdate As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            newdate.colname = "Mod_DT"
            newdate.value = CDate(StartValue)
            newdate.Endvalue = CDate(EndValue)
            newdate.op = DataqueryOps.Between
            newdate.TruncDate = TruncDateField

        ElseIf IsDate(StartValue) Then
            ' End unusable: equality on the start date alone, with DataType set; an unusable start
            ' skips both branches.
            Dim newdate As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            newdate.colname = "Mod_DT"
            newdate.value = CDate(StartValue)
            newdate.op = DataqueryOps._Equals
            newdate.TruncDate = TruncDateField
            newdate.DataType = "DateTime"
        Else
            'do nothing   return
        End If

    End Sub

    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)

        'Permit search criteria value with only a date value. In this case <fieldname> = <date> resolves to the complete 24 hrs. of that day.

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsDate(value) Then Exit Sub

        ' Forces TruncDate True, so a value carrying a time of day is still configured as a day
        ' match.
        Dim newdate As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        newdate.colname = "Mod_DT"
        newdate.value = CDate(value)
        newdate.op = DataqueryOps._Equals
        newdate.TruncDate = True
        newdate.DataType = "DateTime"


    End Sub

    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)

        ' No guard; each call adds Mod_DT > value.
        m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps.GreaterThan)


    End Sub
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)

        ' No guard; each call adds Mod_DT < value.
        m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps.LessThan)

    End Sub
    Public Sub SetWhere_Mod_DT_IsNull()

        ' Unconditional null test on Mod_DT.
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_Mod_DT_IsNotNull()

        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)

    End Sub


    '----------------------------------------------------------------
    ' Activ_YN 
    ' ----------------------------------------------------------------


    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)

        ' Activ_YN is treated as text: only Nothing and blank input are skipped, and the value is
        ' stored untrimmed.
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' Plain Equals without the True flag passed by the EqualsNoCase variant.
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)

    End Sub

    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' Contains with the True flag; the setters below differ only in operator.
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)

    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)

    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)

    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        'Casee Insensitive 

        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)

    End Sub


    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)

        'Values for QueryOption  
        '   "C" = Contains 
        '   "E" = Equals     *** This is the Default Query Option ***
        '   "SW" = Starts With 
        '   "EW" = Ends With 
        '   "ENC" = Equals - No Case 

        If value Is Nothing Then Exit Sub
        ' Blank values exit before QueryOption is read.
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub


        ' "E", empty and Nothing select plain Equals; unlisted codes add nothing.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)

        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then '  we have an empty tab page maybe - not sure. 
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)

        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)

        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)

        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   '' CASE INSENSITIVE 
            ' Only "ENC" reaches this branch, since an empty option was already taken by "E".
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)

        Else

        End If

    End Sub


    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))

        ' The list must be non-Nothing; zero entries means no criterion is configured.
        If values.Count > 0 Then
            Dim temp As DataQueryCriteria = DataQuery.NewQueryCriteria()
            temp.colname = "Activ_YN"
            temp.op = DataqueryOps.InQuery
            temp.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_IsNull()

        ' Unconditional null test on Activ_YN.
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_Activ_YN_IsNotNull()

        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub


    '----------------------------------------------------------------
    ' Part_ID 
    ' ----------------------------------------------------------------


    Public Sub SetWhere_Part_ID_Equals(ByVal value As String)

        ' Part_ID equality uses the numeric chain, and zero in any spelling exits before a
        ' criterion is added.
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub

        ' CDec supplies the Decimal value; CDbl above served only the zero test.
        m_DataQuery.AddCriteria("Part_ID", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub

    Public Sub SetWhere_Part_ID_GreaterThan(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' No zero check, so "0" adds Part_ID > 0 as text.
        If Not IsNumeric(value) Then Exit Sub

        m_DataQuery.AddCriteria("Part_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub

    Public Sub SetWhere_Part_ID_IN_List(ByVal values As List(Of String))
        ' A Nothing list fails at Count; an empty one adds nothing.
        If values.Count > 0 Then
            Dim temp As DataQueryCriteria = DataQuery.NewQueryCriteria()
            temp.colname = "Part_ID"
            temp.op = DataqueryOps.InQuery
            temp.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Part_ID_IsNull()

        ' Unconditional null test on Part_ID.
        m_DataQuery.AddCriteria("Part_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_Part_ID_IsNotNull()

        m_DataQuery.AddCriteria("Part_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub



    '----------------------------------------------------------------
    ' Vendor_ID 
    ' ----------------------------------------------------------------


    Public Sub SetWhere_Vendor_ID_Equals(ByVal value As String)

        ' Vendor_ID equality uses the same four guards, so a Vendor_ID of zero cannot be searched
        ' through this setter.
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub

        ' Stored as a Decimal via CDec, matching the "Decimal" type name.
        m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub

    Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Only IsNumeric guards the GreaterThan value; zero and negatives pass through as text.
        If Not IsNumeric(value) Then Exit Sub

        m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub

    Public Sub SetWhere_Vendor_ID_IN_List(ByVal values As List(Of String))
        ' Needs a non-Nothing list; an empty list is ignored.
        If values.Count > 0 Then
            Dim temp As DataQueryCriteria = DataQuery.NewQueryCriteria()
            temp.colname = "Vendor_ID"
            temp.op = DataqueryOps.InQuery
            temp.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Vendor_ID_IsNull()

        ' Unconditional null test on Vendor_ID.
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_Vendor_ID_IsNotNull()

        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub

    '----------------------------------------------------------------
    ' Vendor_Name_TX
    ' ----------------------------------------------------------------

    Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)

        ' Text guards only: Nothing and blank are skipped, and the name is stored with any
        ' surrounding spaces.
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' Plain Equals, without the True flag that SetWhere_Vendor_Name_TX_EqualsNoCase passes.
        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)

    End Sub

    Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' Contains passes True, as do StartsWith, EndsWith and EqualsNoCase.
        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)

    End Sub
    Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)

    End Sub
    Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)

    End Sub
    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        'Casee Insensitive 

        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)

    End Sub


    Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)

        'Values for QueryOption  
        '   "C" = Contains 
        '   "E" = Equals     *** This is the Default Query Option ***
        '   "SW" = Starts With 
        '   "EW" = Ends With 
        '   "ENC" = Equals - No Case 

        If value Is Nothing Then Exit Sub
        ' The value guard comes first, so no option can add a criterion for blank input.
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub


        ' "E", empty and Nothing all give plain Equals; any code not in the list adds nothing.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)

        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then '  we have an empty tab page maybe - not sure. 
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)

        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)

        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)

        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   '' CASE INSENSITIVE 
            ' Only "ENC" gets here, because an empty option already matched the "E" branch.
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)

        Else

        End If

    End Sub


    Public Sub SetWhere_Vendor_Name_TX_IN_List(ByVal values As List(Of String))

        ' Count is read without a Nothing check, so the caller must pass a list; zero entries
        ' leaves the query unchanged.
        If values.Count > 0 Then
            Dim temp As DataQueryCriteria = DataQuery.NewQueryCriteria()
            temp.colname = "Vendor_Name_TX"
            temp.op = DataqueryOps.InQuery
            temp.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Vendor_Name_TX_IsNull()

        ' Unconditional null test on Vendor_Name_TX.
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_Vendor_Name_TX_IsNotNull()

        ' Reverse of IsNull on Vendor_Name_TX, and it also runs on every call.
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub


End Class
