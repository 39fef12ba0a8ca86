' Builds WHERE-clause filters for one table by turning caller-supplied strings, dates and lists
' into criteria on a query object that these setters share. Each public setter handles one column
' and one kind of test: numeric columns are tagged "Decimal", text columns "String", timestamp
' columns "DateTime". Setters are independent and can be called in any combination. Each call adds
' or fills at most one criterion for its column. Blank, null, non-numeric or non-date input is
' skipped without an error, so a bad filter value leaves that column unfiltered and widens the
' result.
Imports GalriVik

''' <summary>
''' Holds only filter setters; the m_DataQuery object they write into is used here but not declared
''' in this class. Most setters hand a column name, a value, a type tag and an operator to
''' m_DataQuery.AddCriteria. The IN-list, range, date-truncating and not-equal setters instead take
''' a criteria object from NewQueryCriteria and set its fields one at a time.
''' </summary>
Public Class StoreLiveTimerQueryHelper
    Inherits BaseQueryHelper


#Region "WHERE Properties"

    ''' <summary>
    ''' Sets up a not-equal test on Timer_ID. It takes an Integer, not a string as the other
    ''' Timer_ID setters do, so no string parsing or IsNumeric check happens here.
    ''' </summary>
    Public Sub SetWhere_Timer_ID_NotEqualTo(ByVal TimerID As Integer)
        ' Zero and negative ids are skipped, so SetWhere_Timer_ID_NotEqualTo(0) or (-5) leaves the
        ' filter untouched. An id of 42 produces Timer_ID NotEqual 42.
        If TimerID > 0 Then
            Dim SQLFrag As DataQueryCriteria
            ' Fills a criteria object field by field rather than calling AddCriteria. It gets the
            ' object through DataQuery.NewQueryCriteria, and no DataType tag is set on it here.
            SQLFrag = DataQuery.NewQueryCriteria
            SQLFrag.colname = "Timer_ID"
            SQLFrag.value = TimerID
            SQLFrag.op = DataqueryOps.NotEqual
        End If
    End Sub

    ''' <summary>
    ''' Exact-match filter on Time_NR. The string is converted to Decimal only after it passes every
    ''' check in the guard.
    ''' </summary>
    Public Sub SetWhere_Time_NR_Equals(ByVal value As String)

        ' The checks short-circuit left to right, so value.Trim never runs on Nothing. "value <>
        ' 0" compares the string numerically through VB's implicit conversion: "0", "0.00" and " 0
        ' " all count as zero and add nothing, while "15" passes.
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) _
            AndAlso (IsNumeric(value)) AndAlso (value <> 0) Then

            ' CDec turns the checked text into a Decimal before it is stored. For example, "007"
            ' is stored as 7 and "12.50" as 12.5.
            m_DataQuery.AddCriteria("Time_NR",
                                     CDec(value),
                                     "Decimal",
                                     DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than filter on Time_NR. Unlike the Equals setter, zero is accepted: "0" adds a
    ''' Time_NR GreaterThan criterion, while blank or non-numeric text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Time_NR_GreaterThan(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) _
           AndAlso (IsNumeric(value)) Then

            ' The original string is passed through unconverted, tagged "Decimal". Any conversion
            ' to a number happens later, wherever the "Decimal" tag is read.
            m_DataQuery.AddCriteria("Time_NR",
                                    value,
                                    "Decimal",
                                    DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN-list filter on Time_NR. An empty list adds no criterion. A Nothing list throws a
    ''' NullReferenceException at the Count check, so callers must pass a list object.
    ''' </summary>
    Public Sub SetWhere_Time_NR_IN_List(ByVal values As List(Of String))
        ' Only the count is checked. Individual entries are not tested with IsNumeric or for
        ' blanks, so a list such as {"3", "x"} is accepted as given.
        If values.Count > 0 Then

            Dim SQLFrag As DataQueryCriteria
            SQLFrag = DataQuery.NewQueryCriteria
            SQLFrag.colname = "Time_NR"
            SQLFrag.op = DataqueryOps.InQuery
            ' Assigns the caller's List reference, not a copy. Items the caller adds or removes
            ' afterwards show up in this criteria's StaticInValues.
            SQLFrag.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Adds a null test on Time_NR. It takes no comparison value, only the column, the "Decimal"
    ''' tag and the IsNull operator, and it has no guard, so each call adds one more such criterion.
    ''' </summary>
    Public Sub SetWhere_Time_NR_IsNull()
        m_DataQuery.AddCriteria("Time_NR",
                                  String.Empty,
                                  "Decimal",
                                  DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Opposite of SetWhere_Time_NR_IsNull; it also has no guard, so calling it twice adds the
    ''' IsNotNull criterion twice.
    ''' </summary>
    Public Sub SetWhere_Time_NR_IsNotNull()
        m_DataQuery.AddCriteria("Time_NR",
                                 String.Empty,
                                 "Decimal",
                                 DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact-match filter on Prev_Time_NR with the same checks as the Time_NR version. "0" or blank
    ''' is ignored, and "3" becomes Decimal 3.
    ''' </summary>
    Public Sub SetWhere_Prev_Time_NR_Equals(ByVal value As String)

        ' The zero check means this setter cannot ask for rows whose Prev_Time_NR equals zero.
        ' SetWhere_Prev_Time_NR_IsNull is the only null-related option here.
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) _
            AndAlso (IsNumeric(value)) AndAlso (value <> 0) Then

            m_DataQuery.AddCriteria("Prev_Time_NR",
                                     CDec(value),
                                     "Decimal",
                                     DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than filter on Prev_Time_NR. It passes the raw string with a "Decimal" tag and
    ''' allows zero: "0" yields Prev_Time_NR GreaterThan "0".
    ''' </summary>
    Public Sub SetWhere_Prev_Time_NR_GreaterThan(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) _
           AndAlso (IsNumeric(value)) Then

            m_DataQuery.AddCriteria("Prev_Time_NR",
                                    value,
                                    "Decimal",
                                    DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN-list filter on Prev_Time_NR. It fills a criteria object with the column, the InQuery
    ''' operator and the caller's list; an empty list is skipped and a Nothing list throws at Count.
    ''' </summary>
    Public Sub SetWhere_Prev_Time_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then

            Dim SQLFrag As DataQueryCriteria
            SQLFrag = DataQuery.NewQueryCriteria
            SQLFrag.colname = "Prev_Time_NR"
            SQLFrag.op = DataqueryOps.InQuery
            ' Shares the caller's list reference, so later changes to that list are visible
            ' through this criteria.
            SQLFrag.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Null test on Prev_Time_NR with no comparison value and no guard against repeated calls.
    ''' </summary>
    Public Sub SetWhere_Prev_Time_NR_IsNull()
        m_DataQuery.AddCriteria("Prev_Time_NR",
                                  String.Empty,
                                  "Decimal",
                                  DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Prev_Time_NR; like the other IsNotNull setters it accepts no arguments.
    ''' </summary>
    Public Sub SetWhere_Prev_Time_NR_IsNotNull()
        m_DataQuery.AddCriteria("Prev_Time_NR",
                                 String.Empty,
                                 "Decimal",
                                 DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact-match filter on Timer_Index_NR. Text must be non-blank, numeric and non-zero; "2"
    ''' stores Decimal 2, while "0" or "abc" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Timer_Index_NR_Equals(ByVal value As String)

        ' Because zero is treated as "no filter", an index of 0 cannot be matched through this
        ' setter even if such rows exist.
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) _
            AndAlso (IsNumeric(value)) AndAlso (value <> 0) Then

            m_DataQuery.AddCriteria("Timer_Index_NR",
                                     CDec(value),
                                     "Decimal",
                                     DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than filter on Timer_Index_NR. The unconverted string is handed on with the
    ''' "Decimal" tag, and zero is not excluded.
    ''' </summary>
    Public Sub SetWhere_Timer_Index_NR_GreaterThan(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) _
           AndAlso (IsNumeric(value)) Then

            m_DataQuery.AddCriteria("Timer_Index_NR",
                                    value,
                                    "Decimal",
                                    DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN-list filter on Timer_Index_NR. It sets column, InQuery operator and the caller's list on
    ''' a new criteria object, and skips empty lists.
    ''' </summary>
    Public Sub SetWhere_Timer_Index_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then

            Dim SQLFrag As DataQueryCriteria
            SQLFrag = DataQuery.NewQueryCriteria
            SQLFrag.colname = "Timer_Index_NR"
            SQLFrag.op = DataqueryOps.InQuery
            ' The list entries are strings and are not converted or checked against the column's
            ' numeric type here.
            SQLFrag.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Null test on Timer_Index_NR, tagged "Decimal", added on every call.
    ''' </summary>
    Public Sub SetWhere_Timer_Index_NR_IsNull()
        m_DataQuery.AddCriteria("Timer_Index_NR",
                                  String.Empty,
                                  "Decimal",
                                  DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Timer_Index_NR, added on every call with no arguments.
    ''' </summary>
    Public Sub SetWhere_Timer_Index_NR_IsNotNull()
        m_DataQuery.AddCriteria("Timer_Index_NR",
                                 String.Empty,
                                 "Decimal",
                                 DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equality on Name_TX. Whitespace-only text is rejected by the Trim check, but the value
    ''' passed on is the untrimmed original, so " Bob " keeps its spaces.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            ' Passes four arguments, so it leaves out the trailing True flag that the Contains,
            ' StartsWith, EndsWith and EqualsNoCase variants add.
            m_DataQuery.AddCriteria("Name_TX",
                                    value,
                                    "String",
                                    DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Contains filter on Name_TX. The trailing True passed to AddCriteria is what all the
    ''' pattern-style setters share. Blank or Nothing input adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Name_TX",
                                    value,
                                    "String",
                                    DataqueryOps.Contains,
                                    True)

        End If
    End Sub

    ''' <summary>
    ''' Starts-with filter on Name_TX. It has the same guard and trailing True flag as the Contains
    ''' variant and differs only in the operator.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Name_TX",
                                    value,
                                    "String",
                                    DataqueryOps.StartsWith,
                                    True)

        End If
    End Sub

    ''' <summary>
    ''' Ends-with filter on Name_TX with the same guard and trailing True flag. The untrimmed value
    ''' is used, so trailing spaces in the input become part of the pattern.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Name_TX",
                                    value,
                                    "String",
                                    DataqueryOps.EndsWith,
                                    True)

        End If
    End Sub

    ''' <summary>
    ''' Same column, value and _Equals operator as SetWhere_Name_TX_Equals; the only difference is
    ''' the trailing True passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Name_TX",
                                    value,
                                    "String",
                                    DataqueryOps._Equals,
                                    True)

        End If
    End Sub

    ''' <summary>
    ''' Picks the Name_TX operator from a short code. "C" gives Contains, "E" or empty gives plain
    ''' equality, "SW" StartsWith, "EW" EndsWith, and "ENC" flagged equality. Any other code, such
    ''' as "X" or lowercase "c", adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' The value guard runs before the code is looked at, so a blank value adds nothing
        ' whatever QueryOption says.
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            ' Codes are compared with "=" on strings. In VB a Nothing string equals String.Empty,
            ' so a QueryOption of Nothing falls into the plain-equality branch below.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX",
                                        value,
                                        "String",
                                        DataqueryOps.Contains,
                                        True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                ' Reached for "E", "", or Nothing. This is the same call as
                ' SetWhere_Name_TX_Equals, with no trailing flag.
                m_DataQuery.AddCriteria("Name_TX",
                                        value,
                                        "String",
                                        DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" mirrors SetWhere_Name_TX_StartsWith, including the trailing True.
                m_DataQuery.AddCriteria("Name_TX",
                                        value,
                                        "String",
                                        DataqueryOps.StartsWith,
                                        True)
            ElseIf (QueryOption = "EW") Then
                ' "EW" mirrors SetWhere_Name_TX_EndsWith.
                m_DataQuery.AddCriteria("Name_TX",
                                        value,
                                        "String",
                                        DataqueryOps.EndsWith,
                                        True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                ' "ENC" mirrors SetWhere_Name_TX_EqualsNoCase: _Equals with the trailing True
                ' flag.
                m_DataQuery.AddCriteria("Name_TX",
                                        value,
                                        "String",
                                        DataqueryOps._Equals,
                                        True)

            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list filter on Name_TX. It takes a list of strings and sets column, InQuery operator and
    ''' the list reference on a fresh criteria object. Empty lists are skipped.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then

            Dim SQLFrag As DataQueryCriteria
            SQLFrag = DataQuery.NewQueryCriteria
            SQLFrag.colname = "Name_TX"
            SQLFrag.op = DataqueryOps.InQuery
            ' Entries go through as given. Blank or whitespace strings in the list are not
            ' removed, unlike the single-value Name_TX setters, which reject blank input.
            SQLFrag.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Null test on Name_TX, tagged "String"; it is not guarded, so each call adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX",
                                  String.Empty,
                                  "String",
                                  DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Name_TX, the counterpart of SetWhere_Name_TX_IsNull.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX",
                                 String.Empty,
                                 "String",
                                 DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equality on Is_Running_YN. The text is not limited to particular letters here; any
    ''' non-blank string, such as "Y" or "yes", is passed on untrimmed.
    ''' </summary>
    Public Sub SetWhere_Is_Running_YN_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Is_Running_YN",
                                    value,
                                    "String",
                                    DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Contains filter on Is_Running_YN with the trailing True flag. Blank input is ignored.
    ''' </summary>
    Public Sub SetWhere_Is_Running_YN_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Is_Running_YN",
                                    value,
                                    "String",
                                    DataqueryOps.Contains,
                                    True)

        End If
    End Sub

    ''' <summary>
    ''' Starts-with filter on Is_Running_YN; same guard and flag as the Contains variant.
    ''' </summary>
    Public Sub SetWhere_Is_Running_YN_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Is_Running_YN",
                                    value,
                                    "String",
                                    DataqueryOps.StartsWith,
                                    True)

        End If
    End Sub

    ''' <summary>
    ''' Ends-with filter on Is_Running_YN; same guard and flag.
    ''' </summary>
    Public Sub SetWhere_Is_Running_YN_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Is_Running_YN",
                                    value,
                                    "String",
                                    DataqueryOps.EndsWith,
                                    True)

        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Is_Running_YN. It differs from SetWhere_Is_Running_YN_Equals only by the
    ''' trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Is_Running_YN_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Is_Running_YN",
                                    value,
                                    "String",
                                    DataqueryOps._Equals,
                                    True)

        End If
    End Sub

    ''' <summary>
    ''' Code-driven operator choice for Is_Running_YN with the same table as SetWhere_Name_TX: C, E
    ''' or empty, SW, EW, ENC. Unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Is_Running_YN(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            ' A Nothing QueryOption compares equal to String.Empty in VB, so it reaches the
            ' plain-equality branch rather than being ignored.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Is_Running_YN",
                                        value,
                                        "String",
                                        DataqueryOps.Contains,
                                        True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                ' Handles "E", "", and Nothing with unflagged equality.
                m_DataQuery.AddCriteria("Is_Running_YN",
                                        value,
                                        "String",
                                        DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW": StartsWith with the trailing True flag.
                m_DataQuery.AddCriteria("Is_Running_YN",
                                        value,
                                        "String",
                                        DataqueryOps.StartsWith,
                                        True)
            ElseIf (QueryOption = "EW") Then
                ' "EW": EndsWith with the trailing True flag.
                m_DataQuery.AddCriteria("Is_Running_YN",
                                        value,
                                        "String",
                                        DataqueryOps.EndsWith,
                                        True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                ' "ENC": flagged equality on Is_Running_YN.
                m_DataQuery.AddCriteria("Is_Running_YN",
                                        value,
                                        "String",
                                        DataqueryOps._Equals,
                                        True)

            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list filter on Is_Running_YN. It stores the caller's list on a new InQuery criteria; an
    ''' empty list is skipped and a Nothing list throws at Count.
    ''' </summary>
    Public Sub SetWhere_Is_Running_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then

            Dim SQLFrag As DataQueryCriteria
            SQLFrag = DataQuery.NewQueryCriteria
            SQLFrag.colname = "Is_Running_YN"
            SQLFrag.op = DataqueryOps.InQuery
            SQLFrag.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Null test on Is_Running_YN with no comparison value.
    ''' </summary>
    Public Sub SetWhere_Is_Running_YN_IsNull()
        m_DataQuery.AddCriteria("Is_Running_YN",
                                  String.Empty,
                                  "String",
                                  DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Is_Running_YN with no comparison value.
    ''' </summary>
    Public Sub SetWhere_Is_Running_YN_IsNotNull()
        m_DataQuery.AddCriteria("Is_Running_YN",
                                 String.Empty,
                                 "String",
                                 DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact timestamp match on Start_Time_DT. The text must pass IsDate; CDate then converts it
    ''' using the current culture's date format, so the same string can parse differently on
    ''' machines with different regional settings.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_Equals(ByVal value As String)

        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) AndAlso (IsDate(value)) Then

            ' No TruncDate is set here, unlike SetWhere_Start_Time_DT_DateTrunc, so the full
            ' date-time value, including any time part, is what gets compared.
            m_DataQuery.AddCriteria("Start_Time_DT",
                                     CDate(value),
                                     "DateTime",
                                     DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Convenience overload that always passes True for TruncDateField, so ranges built through it
    ''' truncate dates unless the three-argument form is used.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String)

        SetWhere_Start_Time_DT_Range(StartValue, EndValue, True)

    End Sub

    ''' <summary>
    ''' Builds either a Between or an equality criterion on Start_Time_DT, depending on which of the
    ''' two strings parse as dates. TruncDateField is copied onto the criteria in both cases.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' Only StartValue is checked for blank here. EndValue may be Nothing or blank; IsDate
        ' returns False for those, and the method then drops to the single-date branch.
        If (StartValue IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(StartValue.Trim))) Then

            ' Both ends parse: Between. Start only: equality on the start date. Start not a date:
            ' nothing is added, even if EndValue is valid.
            If IsDate(StartValue) AndAlso
                        IsDate(EndValue) Then

                Dim SQLFrag As DataQueryCriteria
                SQLFrag = m_DataQuery.NewQueryCriteria
                SQLFrag.colname = "Start_Time_DT"
                SQLFrag.value = CDate(StartValue)
                ' The two ends are stored as given; nothing here swaps them, so an end earlier
                ' than the start is kept as is.
                SQLFrag.Endvalue = CDate(EndValue)
                ' Between with TruncDate True is how a whole-day span is requested through the
                ' two-argument overload.
                SQLFrag.op = DataqueryOps.Between
                SQLFrag.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then
                ' Fallback when EndValue is missing or not a date. The range collapses to a match
                ' on the start value alone, with the same truncation flag.
                Dim SQLFrag As DataQueryCriteria
                SQLFrag = m_DataQuery.NewQueryCriteria
                SQLFrag.colname = "Start_Time_DT"
                SQLFrag.value = CDate(StartValue)
                SQLFrag.op = DataqueryOps._Equals
                SQLFrag.TruncDate = TruncDateField
                ' Sets the "DateTime" type tag on the criteria object directly, because no
                ' AddCriteria call supplies it in this path.
                SQLFrag.DataType = "DateTime"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Whole-day style match on Start_Time_DT. The same checks as the Equals setter apply, but
    ''' TruncDate is forced True and the criteria is filled field by field.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_DateTrunc(ByVal value As String)

        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) AndAlso (IsDate(value)) Then
            Dim SQLFrag As DataQueryCriteria
            SQLFrag = m_DataQuery.NewQueryCriteria

            SQLFrag.colname = "Start_Time_DT"
            SQLFrag.value = CDate(value)
            SQLFrag.op = DataqueryOps._Equals
            ' Truncation is what separates this setter from SetWhere_Start_Time_DT_Equals; both
            ' use _Equals on the same converted date.
            SQLFrag.TruncDate = True
            SQLFrag.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Greater-than filter on Start_Time_DT. It takes a Date directly, so there is no string check
    ''' and no guard; every call adds a criterion, including one for the default Date value.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_GreaterThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Start_Time_DT",
                                    value,
                                    "DateTime",
                                    DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Less-than filter on Start_Time_DT. Pairing it with SetWhere_Start_Time_DT_GreaterThan gives
    ''' an open range without the truncation flag that the Range setters use.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_LessThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Start_Time_DT",
                                    value,
                                    "DateTime",
                                    DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test on Start_Time_DT tagged "DateTime"; no argument and no guard.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_IsNull()
        m_DataQuery.AddCriteria("Start_Time_DT",
                                  String.Empty,
                                  "DateTime",
                                  DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Start_Time_DT.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_IsNotNull()
        m_DataQuery.AddCriteria("Start_Time_DT",
                                 String.Empty,
                                 "DateTime",
                                 DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Account_NR. Non-blank, numeric, non-zero text is converted with CDec; "0"
    ''' means "no filter" rather than account zero.
    ''' </summary>
    Public Sub SetWhere_Account_NR_Equals(ByVal value As String)

        ' Decimal text such as "10.5" passes IsNumeric and the zero check and is stored as 10.5;
        ' nothing requires a whole number.
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) _
            AndAlso (IsNumeric(value)) AndAlso (value <> 0) Then

            m_DataQuery.AddCriteria("Account_NR",
                                     CDec(value),
                                     "Decimal",
                                     DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than filter on Account_NR. The raw string is passed with a "Decimal" tag, and zero
    ''' is allowed.
    ''' </summary>
    Public Sub SetWhere_Account_NR_GreaterThan(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) _
           AndAlso (IsNumeric(value)) Then

            m_DataQuery.AddCriteria("Account_NR",
                                    value,
                                    "Decimal",
                                    DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN-list filter on Account_NR using the caller's list reference; empty lists are skipped.
    ''' </summary>
    Public Sub SetWhere_Account_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then

            Dim SQLFrag As DataQueryCriteria
            SQLFrag = DataQuery.NewQueryCriteria
            SQLFrag.colname = "Account_NR"
            SQLFrag.op = DataqueryOps.InQuery
            ' The list entries are not checked with IsNumeric, so non-numeric text in the list is
            ' stored unchanged.
            SQLFrag.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Null test on Account_NR, added on each call.
    ''' </summary>
    Public Sub SetWhere_Account_NR_IsNull()
        m_DataQuery.AddCriteria("Account_NR",
                                  String.Empty,
                                  "Decimal",
                                  DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Account_NR, added on each call.
    ''' </summary>
    Public Sub SetWhere_Account_NR_IsNotNull()
        m_DataQuery.AddCriteria("Account_NR",
                                 String.Empty,
                                 "Decimal",
                                 DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Issue_ID with the usual numeric guard. Blank, non-numeric or zero text adds
    ''' nothing; "88" becomes Decimal 88.
    ''' </summary>
    Public Sub SetWhere_Issue_ID_Equals(ByVal value As String)

        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) _
            AndAlso (IsNumeric(value)) AndAlso (value <> 0) Then

            m_DataQuery.AddCriteria("Issue_ID",
                                     CDec(value),
                                     "Decimal",
                                     DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than filter on Issue_ID. The string is passed unconverted with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Issue_ID_GreaterThan(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) _
           AndAlso (IsNumeric(value)) Then

            m_DataQuery.AddCriteria("Issue_ID",
                                    value,
                                    "Decimal",
                                    DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN-list filter on Issue_ID. It fills column, InQuery operator and the shared list reference;
    ''' a Nothing list throws at Count.
    ''' </summary>
    Public Sub SetWhere_Issue_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then

            Dim SQLFrag As DataQueryCriteria
            SQLFrag = DataQuery.NewQueryCriteria
            SQLFrag.colname = "Issue_ID"
            SQLFrag.op = DataqueryOps.InQuery
            SQLFrag.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Null test on Issue_ID with no comparison value.
    ''' </summary>
    Public Sub SetWhere_Issue_ID_IsNull()
        m_DataQuery.AddCriteria("Issue_ID",
                                  String.Empty,
                                  "Decimal",
                                  DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Issue_ID with no comparison value.
    ''' </summary>
    Public Sub SetWhere_Issue_ID_IsNotNull()
        m_DataQuery.AddCriteria("Issue_ID",
                                 String.Empty,
                                 "Decimal",
                                 DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equality on Issue_Key_TX. It rejects only Nothing or whitespace-only input and passes
    ''' the text untrimmed.
    ''' </summary>
    Public Sub SetWhere_Issue_Key_TX_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Issue_Key_TX",
                                    value,
                                    "String",
                                    DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Contains filter on Issue_Key_TX with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Issue_Key_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Issue_Key_TX",
                                    value,
                                    "String",
                                    DataqueryOps.Contains,
                                    True)

        End If
    End Sub

    ''' <summary>
    ''' Starts-with filter on Issue_Key_TX with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Issue_Key_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Issue_Key_TX",
                                    value,
                                    "String",
                                    DataqueryOps.StartsWith,
                                    True)

        End If
    End Sub

    ''' <summary>
    ''' Ends-with filter on Issue_Key_TX with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Issue_Key_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Issue_Key_TX",
                                    value,
                                    "String",
                                    DataqueryOps.EndsWith,
                                    True)

        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Issue_Key_TX; the same call as the Equals variant plus the trailing
    ''' True.
    ''' </summary>
    Public Sub SetWhere_Issue_Key_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Issue_Key_TX",
                                    value,
                                    "String",
                                    DataqueryOps._Equals,
                                    True)

        End If
    End Sub

    ''' <summary>
    ''' Maps QueryOption codes to Issue_Key_TX operators exactly as the other text dispatchers do.
    ''' Unrecognized codes silently add no criterion, so a mistyped code drops the filter.
    ''' </summary>
    Public Sub SetWhere_Issue_Key_TX(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            ' With value "ABC" and QueryOption "C", the result is Contains "ABC" with the trailing
            ' True flag.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Issue_Key_TX",
                                        value,
                                        "String",
                                        DataqueryOps.Contains,
                                        True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                ' Unflagged equality for "E", empty, or a Nothing QueryOption.
                m_DataQuery.AddCriteria("Issue_Key_TX",
                                        value,
                                        "String",
                                        DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW": StartsWith on Issue_Key_TX.
                m_DataQuery.AddCriteria("Issue_Key_TX",
                                        value,
                                        "String",
                                        DataqueryOps.StartsWith,
                                        True)
            ElseIf (QueryOption = "EW") Then
                ' "EW": EndsWith on Issue_Key_TX.
                m_DataQuery.AddCriteria("Issue_Key_TX",
                                        value,
                                        "String",
                                        DataqueryOps.EndsWith,
                                        True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                ' "ENC": flagged equality on Issue_Key_TX.
                m_DataQuery.AddCriteria("Issue_Key_TX",
                                        value,
                                        "String",
                                        DataqueryOps._Equals,
                                        True)

            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list filter on Issue_Key_TX. The caller's list is stored by reference on a new InQuery
    ''' criteria.
    ''' </summary>
    Public Sub SetWhere_Issue_Key_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then

            Dim SQLFrag As DataQueryCriteria
            SQLFrag = DataQuery.NewQueryCriteria
            SQLFrag.colname = "Issue_Key_TX"
            SQLFrag.op = DataqueryOps.InQuery
            SQLFrag.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Null test on Issue_Key_TX.
    ''' </summary>
    Public Sub SetWhere_Issue_Key_TX_IsNull()
        m_DataQuery.AddCriteria("Issue_Key_TX",
                                  String.Empty,
                                  "String",
                                  DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Issue_Key_TX.
    ''' </summary>
    Public Sub SetWhere_Issue_Key_TX_IsNotNull()
        m_DataQuery.AddCriteria("Issue_Key_TX",
                                 String.Empty,
                                 "String",
                                 DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equality on Work_Log_TX. Long text is passed as is; the only check is that it is not
    ''' Nothing or all whitespace.
    ''' </summary>
    Public Sub SetWhere_Work_Log_TX_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Work_Log_TX",
                                    value,
                                    "String",
                                    DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Contains filter on Work_Log_TX with the trailing True flag; blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Work_Log_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Work_Log_TX",
                                    value,
                                    "String",
                                    DataqueryOps.Contains,
                                    True)

        End If
    End Sub

    ''' <summary>
    ''' Starts-with filter on Work_Log_TX.
    ''' </summary>
    Public Sub SetWhere_Work_Log_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Work_Log_TX",
                                    value,
                                    "String",
                                    DataqueryOps.StartsWith,
                                    True)

        End If
    End Sub

    ''' <summary>
    ''' Ends-with filter on Work_Log_TX.
    ''' </summary>
    Public Sub SetWhere_Work_Log_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Work_Log_TX",
                                    value,
                                    "String",
                                    DataqueryOps.EndsWith,
                                    True)

        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Work_Log_TX.
    ''' </summary>
    Public Sub SetWhere_Work_Log_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Work_Log_TX",
                                    value,
                                    "String",
                                    DataqueryOps._Equals,
                                    True)

        End If
    End Sub

    ''' <summary>
    ''' Operator chosen by QueryOption for Work_Log_TX, with the same codes and Nothing-equals-empty
    ''' behaviour as the Name_TX dispatcher.
    ''' </summary>
    Public Sub SetWhere_Work_Log_TX(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            ' The value guard above is shared by every branch, so an empty value with "C" adds
            ' nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Work_Log_TX",
                                        value,
                                        "String",
                                        DataqueryOps.Contains,
                                        True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                ' "E", "", or Nothing: unflagged equality.
                m_DataQuery.AddCriteria("Work_Log_TX",
                                        value,
                                        "String",
                                        DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW": StartsWith with the flag.
                m_DataQuery.AddCriteria("Work_Log_TX",
                                        value,
                                        "String",
                                        DataqueryOps.StartsWith,
                                        True)
            ElseIf (QueryOption = "EW") Then
                ' "EW": EndsWith with the flag.
                m_DataQuery.AddCriteria("Work_Log_TX",
                                        value,
                                        "String",
                                        DataqueryOps.EndsWith,
                                        True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                ' "ENC": flagged equality.
                m_DataQuery.AddCriteria("Work_Log_TX",
                                        value,
                                        "String",
                                        DataqueryOps._Equals,
                                        True)

            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list filter on Work_Log_TX; an empty list adds nothing and a Nothing list throws.
    ''' </summary>
    Public Sub SetWhere_Work_Log_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then

            Dim SQLFrag As DataQueryCriteria
            SQLFrag = DataQuery.NewQueryCriteria
            SQLFrag.colname = "Work_Log_TX"
            SQLFrag.op = DataqueryOps.InQuery
            SQLFrag.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Null test on Work_Log_TX.
    ''' </summary>
    Public Sub SetWhere_Work_Log_TX_IsNull()
        m_DataQuery.AddCriteria("Work_Log_TX",
                                  String.Empty,
                                  "String",
                                  DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Work_Log_TX.
    ''' </summary>
    Public Sub SetWhere_Work_Log_TX_IsNotNull()
        m_DataQuery.AddCriteria("Work_Log_TX",
                                 String.Empty,
                                 "String",
                                 DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on UserID. The value arrives as a string and is converted with CDec after the
    ''' non-blank, numeric and non-zero checks.
    ''' </summary>
    Public Sub SetWhere_UserID_Equals(ByVal value As String)

        ' A UserID of "0" is treated as absent, so it cannot select rows stored with user zero
        ' through this setter.
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) _
            AndAlso (IsNumeric(value)) AndAlso (value <> 0) Then

            m_DataQuery.AddCriteria("UserID",
                                     CDec(value),
                                     "Decimal",
                                     DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than filter on UserID. The string passes through unconverted, and "0" is accepted.
    ''' </summary>
    Public Sub SetWhere_UserID_GreaterThan(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) _
           AndAlso (IsNumeric(value)) Then

            m_DataQuery.AddCriteria("UserID",
                                    value,
                                    "Decimal",
                                    DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN-list filter on UserID, sharing the caller's list reference.
    ''' </summary>
    Public Sub SetWhere_UserID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then

            Dim SQLFrag As DataQueryCriteria
            SQLFrag = DataQuery.NewQueryCriteria
            SQLFrag.colname = "UserID"
            SQLFrag.op = DataqueryOps.InQuery
            SQLFrag.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Null test on UserID.
    ''' </summary>
    Public Sub SetWhere_UserID_IsNull()
        m_DataQuery.AddCriteria("UserID",
                                  String.Empty,
                                  "Decimal",
                                  DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on UserID.
    ''' </summary>
    Public Sub SetWhere_UserID_IsNotNull()
        m_DataQuery.AddCriteria("UserID",
                                 String.Empty,
                                 "Decimal",
                                 DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Timer_ID from a string. Unlike SetWhere_Timer_ID_NotEqualTo, it accepts text
    ''' and blocks only zero, so "-3" passes and is stored as Decimal -3.
    ''' </summary>
    Public Sub SetWhere_Timer_ID_Equals(ByVal value As String)

        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) _
            AndAlso (IsNumeric(value)) AndAlso (value <> 0) Then

            m_DataQuery.AddCriteria("Timer_ID",
                                     CDec(value),
                                     "Decimal",
                                     DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than filter on Timer_ID. Raw string, "Decimal" tag, zero allowed.
    ''' </summary>
    Public Sub SetWhere_Timer_ID_GreaterThan(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) _
           AndAlso (IsNumeric(value)) Then

            m_DataQuery.AddCriteria("Timer_ID",
                                    value,
                                    "Decimal",
                                    DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN-list filter on Timer_ID. Entries stay as strings and share the caller's list reference.
    ''' </summary>
    Public Sub SetWhere_Timer_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then

            Dim SQLFrag As DataQueryCriteria
            SQLFrag = DataQuery.NewQueryCriteria
            SQLFrag.colname = "Timer_ID"
            SQLFrag.op = DataqueryOps.InQuery
            SQLFrag.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Null test on Timer_ID.
    ''' </summary>
    Public Sub SetWhere_Timer_ID_IsNull()
        m_DataQuery.AddCriteria("Timer_ID",
                                  String.Empty,
                                  "Decimal",
                                  DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Timer_ID.
    ''' </summary>
    Public Sub SetWhere_Timer_ID_IsNotNull()
        m_DataQuery.AddCriteria("Timer_ID",
                                 String.Empty,
                                 "Decimal",
                                 DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equality on Activ_YN. Any non-blank text is accepted; the setter does not restrict it
    ''' to particular flag letters.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Activ_YN",
                                    value,
                                    "String",
                                    DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Contains filter on Activ_YN with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Activ_YN",
                                    value,
                                    "String",
                                    DataqueryOps.Contains,
                                    True)

        End If
    End Sub

    ''' <summary>
    ''' Starts-with filter on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Activ_YN",
                                    value,
                                    "String",
                                    DataqueryOps.StartsWith,
                                    True)

        End If
    End Sub

    ''' <summary>
    ''' Ends-with filter on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Activ_YN",
                                    value,
                                    "String",
                                    DataqueryOps.EndsWith,
                                    True)

        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Activ_YN; differs from SetWhere_Activ_YN_Equals only by the trailing
    ''' True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Activ_YN",
                                    value,
                                    "String",
                                    DataqueryOps._Equals,
                                    True)

        End If
    End Sub

    ''' <summary>
    ''' QueryOption-driven filter on Activ_YN using the shared code table. "e" in lowercase is not
    ''' recognized, because the "=" comparisons here are case-sensitive under the default Option
    ''' Compare Binary.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            If QueryOption = "C" Then
                ' "C": Contains with the trailing True flag.
                m_DataQuery.AddCriteria("Activ_YN",
                                        value,
                                        "String",
                                        DataqueryOps.Contains,
                                        True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                ' "E", empty, or Nothing: unflagged equality.
                m_DataQuery.AddCriteria("Activ_YN",
                                        value,
                                        "String",
                                        DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW": StartsWith.
                m_DataQuery.AddCriteria("Activ_YN",
                                        value,
                                        "String",
                                        DataqueryOps.StartsWith,
                                        True)
            ElseIf (QueryOption = "EW") Then
                ' "EW": EndsWith.
                m_DataQuery.AddCriteria("Activ_YN",
                                        value,
                                        "String",
                                        DataqueryOps.EndsWith,
                                        True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                ' "ENC": flagged equality on Activ_YN.
                m_DataQuery.AddCriteria("Activ_YN",
                                        value,
                                        "String",
                                        DataqueryOps._Equals,
                                        True)

            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list filter on Activ_YN; the caller's list is stored by reference and an empty list is
    ''' skipped.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then

            Dim SQLFrag As DataQueryCriteria
            SQLFrag = DataQuery.NewQueryCriteria
            SQLFrag.colname = "Activ_YN"
            SQLFrag.op = DataqueryOps.InQuery
            SQLFrag.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Null test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN",
                                  String.Empty,
                                  "String",
                                  DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN",
                                 String.Empty,
                                 "String",
                                 DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact timestamp match on Mod_DT. The text must pass IsDate and is converted with CDate; no
    ''' truncation flag is set, so a time part in the stored value affects the match.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)

        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) AndAlso (IsDate(value)) Then

            m_DataQuery.AddCriteria("Mod_DT",
                                     CDate(value),
                                     "DateTime",
                                     DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Two-argument Mod_DT range; it forwards with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)

        SetWhere_Mod_DT_Range(StartValue, EndValue, True)

    End Sub

    ''' <summary>
    ''' Same decision as the Start_Time_DT range: both dates give Between, start only gives
    ''' equality, and an unparsable start gives nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' A blank StartValue stops here even when EndValue is a valid date, so an open-ended "up
        ' to" range cannot be built through this method; use SetWhere_Mod_DT_LessThan for that.
        If (StartValue IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(StartValue.Trim))) Then

            If IsDate(StartValue) AndAlso
                        IsDate(EndValue) Then

                Dim SQLFrag As DataQueryCriteria
                SQLFrag = m_DataQuery.NewQueryCriteria
                SQLFrag.colname = "Mod_DT"
                SQLFrag.value = CDate(StartValue)
                ' Stores the converted end date next to the start for the Between operator.
                SQLFrag.Endvalue = CDate(EndValue)
                SQLFrag.op = DataqueryOps.Between
                SQLFrag.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then
                ' Start-only fallback: equality on the start value, tagged "DateTime" directly on
                ' the criteria.
                Dim SQLFrag As DataQueryCriteria
                SQLFrag = m_DataQuery.NewQueryCriteria
                SQLFrag.colname = "Mod_DT"
                SQLFrag.value = CDate(StartValue)
                SQLFrag.op = DataqueryOps._Equals
                SQLFrag.TruncDate = TruncDateField
                SQLFrag.DataType = "DateTime"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Truncated equality on Mod_DT. Forcing TruncDate True separates it from
    ''' SetWhere_Mod_DT_Equals.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)

        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) AndAlso (IsDate(value)) Then
            Dim SQLFrag As DataQueryCriteria
            SQLFrag = m_DataQuery.NewQueryCriteria

            SQLFrag.colname = "Mod_DT"
            SQLFrag.value = CDate(value)
            SQLFrag.op = DataqueryOps._Equals
            ' TruncDate is fixed at True here, whereas the Range overloads let the caller choose.
            SQLFrag.TruncDate = True
            SQLFrag.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Greater-than filter on Mod_DT from an already-typed Date, so there is no parsing and no
    ''' guard.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT",
                                    value,
                                    "DateTime",
                                    DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Less-than filter on Mod_DT; every call adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT",
                                    value,
                                    "DateTime",
                                    DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT",
                                  String.Empty,
                                  "DateTime",
                                  DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT",
                                 String.Empty,
                                 "DateTime",
                                 DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Creat_DT after an IsDate check and a CDate conversion under current culture
    ''' settings.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)

        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) AndAlso (IsDate(value)) Then

            m_DataQuery.AddCriteria("Creat_DT",
                                     CDate(value),
                                     "DateTime",
                                     DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Two-argument Creat_DT range; it defaults to truncated comparison by passing True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)

        SetWhere_Creat_DT_Range(StartValue, EndValue, True)

    End Sub

    ''' <summary>
    ''' Creat_DT range builder. Between when both strings parse as dates, equality on the start when
    ''' only it parses, nothing otherwise.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If (StartValue IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(StartValue.Trim))) Then

            ' EndValue is checked only with IsDate, which returns False for Nothing or blank, so a
            ' missing end quietly turns the range into a start-date match.
            If IsDate(StartValue) AndAlso
                        IsDate(EndValue) Then

                Dim SQLFrag As DataQueryCriteria
                SQLFrag = m_DataQuery.NewQueryCriteria
                SQLFrag.colname = "Creat_DT"
                SQLFrag.value = CDate(StartValue)
                SQLFrag.Endvalue = CDate(EndValue)
                ' Uses the Between operator with start and end stored on the same criteria.
                SQLFrag.op = DataqueryOps.Between
                SQLFrag.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then
                ' Single-date fallback for Creat_DT, tagged "DateTime" on the criteria object.
                Dim SQLFrag As DataQueryCriteria
                SQLFrag = m_DataQuery.NewQueryCriteria
                SQLFrag.colname = "Creat_DT"
                SQLFrag.value = CDate(StartValue)
                SQLFrag.op = DataqueryOps._Equals
                SQLFrag.TruncDate = TruncDateField
                SQLFrag.DataType = "DateTime"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Truncated equality on Creat_DT, built field by field with TruncDate forced True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)

        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) AndAlso (IsDate(value)) Then
            Dim SQLFrag As DataQueryCriteria
            SQLFrag = m_DataQuery.NewQueryCriteria

            SQLFrag.colname = "Creat_DT"
            SQLFrag.value = CDate(value)
            SQLFrag.op = DataqueryOps._Equals
            SQLFrag.TruncDate = True
            SQLFrag.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Greater-than filter on Creat_DT from a Date argument, with no validation.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT",
                                    value,
                                    "DateTime",
                                    DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Less-than filter on Creat_DT from a Date argument.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT",
                                    value,
                                    "DateTime",
                                    DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test on Creat_DT.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT",
                                  String.Empty,
                                  "DateTime",
                                  DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Creat_DT.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT",
                                 String.Empty,
                                 "DateTime",
                                 DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equality on Creat_BY. Non-blank text is passed untrimmed, tagged "String".
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Creat_BY",
                                    value,
                                    "String",
                                    DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Contains filter on Creat_BY with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Creat_BY",
                                    value,
                                    "String",
                                    DataqueryOps.Contains,
                                    True)

        End If
    End Sub

    ''' <summary>
    ''' Starts-with filter on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Creat_BY",
                                    value,
                                    "String",
                                    DataqueryOps.StartsWith,
                                    True)

        End If
    End Sub

    ''' <summary>
    ''' Ends-with filter on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Creat_BY",
                                    value,
                                    "String",
                                    DataqueryOps.EndsWith,
                                    True)

        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Creat_BY",
                                    value,
                                    "String",
                                    DataqueryOps._Equals,
                                    True)

        End If
    End Sub

    ''' <summary>
    ''' Creat_BY filter whose operator comes from QueryOption: C, E or empty, SW, EW, ENC. Other
    ''' codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            If QueryOption = "C" Then
                ' "C": Contains on Creat_BY.
                m_DataQuery.AddCriteria("Creat_BY",
                                        value,
                                        "String",
                                        DataqueryOps.Contains,
                                        True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                ' "E", empty, or Nothing: plain equality.
                m_DataQuery.AddCriteria("Creat_BY",
                                        value,
                                        "String",
                                        DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW": StartsWith.
                m_DataQuery.AddCriteria("Creat_BY",
                                        value,
                                        "String",
                                        DataqueryOps.StartsWith,
                                        True)
            ElseIf (QueryOption = "EW") Then
                ' "EW": EndsWith.
                m_DataQuery.AddCriteria("Creat_BY",
                                        value,
                                        "String",
                                        DataqueryOps.EndsWith,
                                        True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                ' "ENC": flagged equality.
                m_DataQuery.AddCriteria("Creat_BY",
                                        value,
                                        "String",
                                        DataqueryOps._Equals,
                                        True)

            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list filter on Creat_BY holding the caller's list reference.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then

            Dim SQLFrag As DataQueryCriteria
            SQLFrag = DataQuery.NewQueryCriteria
            SQLFrag.colname = "Creat_BY"
            SQLFrag.op = DataqueryOps.InQuery
            SQLFrag.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Null test on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY",
                                  String.Empty,
                                  "String",
                                  DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY",
                                 String.Empty,
                                 "String",
                                 DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equality on Mod_BY, with the same blank check and untrimmed value as the other text
    ''' setters.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Mod_BY",
                                    value,
                                    "String",
                                    DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Contains filter on Mod_BY with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Mod_BY",
                                    value,
                                    "String",
                                    DataqueryOps.Contains,
                                    True)

        End If
    End Sub

    ''' <summary>
    ''' Starts-with filter on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Mod_BY",
                                    value,
                                    "String",
                                    DataqueryOps.StartsWith,
                                    True)

        End If
    End Sub

    ''' <summary>
    ''' Ends-with filter on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Mod_BY",
                                    value,
                                    "String",
                                    DataqueryOps.EndsWith,
                                    True)

        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Mod_BY",
                                    value,
                                    "String",
                                    DataqueryOps._Equals,
                                    True)

        End If
    End Sub

    ''' <summary>
    ''' QueryOption dispatcher for Mod_BY. Blank values are rejected before any code is checked.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            If QueryOption = "C" Then
                ' "C": Contains.
                m_DataQuery.AddCriteria("Mod_BY",
                                        value,
                                        "String",
                                        DataqueryOps.Contains,
                                        True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                ' "E", empty, or Nothing: plain equality.
                m_DataQuery.AddCriteria("Mod_BY",
                                        value,
                                        "String",
                                        DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW": StartsWith.
                m_DataQuery.AddCriteria("Mod_BY",
                                        value,
                                        "String",
                                        DataqueryOps.StartsWith,
                                        True)
            ElseIf (QueryOption = "EW") Then
                ' "EW": EndsWith.
                m_DataQuery.AddCriteria("Mod_BY",
                                        value,
                                        "String",
                                        DataqueryOps.EndsWith,
                                        True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                ' "ENC": flagged equality.
                m_DataQuery.AddCriteria("Mod_BY",
                                        value,
                                        "String",
                                        DataqueryOps._Equals,
                                        True)

            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list filter on Mod_BY; an empty list is skipped and a Nothing list throws at Count.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then

            Dim SQLFrag As DataQueryCriteria
            SQLFrag = DataQuery.NewQueryCriteria
            SQLFrag.colname = "Mod_BY"
            SQLFrag.op = DataqueryOps.InQuery
            SQLFrag.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Null test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY",
                                  String.Empty,
                                  "String",
                                  DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY",
                                 String.Empty,
                                 "String",
                                 DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Cust_ID. Numeric, non-zero text becomes a Decimal; "0" or blank leaves
    ''' Cust_ID unfiltered.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)

        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) _
            AndAlso (IsNumeric(value)) AndAlso (value <> 0) Then

            m_DataQuery.AddCriteria("Cust_ID",
                                     CDec(value),
                                     "Decimal",
                                     DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than filter on Cust_ID. The string is passed unconverted with a "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) _
           AndAlso (IsNumeric(value)) Then

            m_DataQuery.AddCriteria("Cust_ID",
                                    value,
                                    "Decimal",
                                    DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN-list filter on Cust_ID using the caller's list by reference.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then

            Dim SQLFrag As DataQueryCriteria
            SQLFrag = DataQuery.NewQueryCriteria
            SQLFrag.colname = "Cust_ID"
            SQLFrag.op = DataqueryOps.InQuery
            SQLFrag.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Null test on Cust_ID.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IsNull()
        m_DataQuery.AddCriteria("Cust_ID",
                                  String.Empty,
                                  "Decimal",
                                  DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Cust_ID.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IsNotNull()
        m_DataQuery.AddCriteria("Cust_ID",
                                 String.Empty,
                                 "Decimal",
                                 DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equality on Phone_TX. The text is not normalized: "555 1234" and "5551234" stay
    ''' different values.
    ''' </summary>
    Public Sub SetWhere_Phone_TX_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Phone_TX",
                                    value,
                                    "String",
                                    DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Contains filter on Phone_TX with the trailing True flag; a partial number such as "1234" is
    ''' passed as typed.
    ''' </summary>
    Public Sub SetWhere_Phone_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Phone_TX",
                                    value,
                                    "String",
                                    DataqueryOps.Contains,
                                    True)

        End If
    End Sub

    ''' <summary>
    ''' Starts-with filter on Phone_TX.
    ''' </summary>
    Public Sub SetWhere_Phone_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Phone_TX",
                                    value,
                                    "String",
                                    DataqueryOps.StartsWith,
                                    True)

        End If
    End Sub

    ''' <summary>
    ''' Ends-with filter on Phone_TX.
    ''' </summary>
    Public Sub SetWhere_Phone_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Phone_TX",
                                    value,
                                    "String",
                                    DataqueryOps.EndsWith,
                                    True)

        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Phone_TX.
    ''' </summary>
    Public Sub SetWhere_Phone_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Phone_TX",
                                    value,
                                    "String",
                                    DataqueryOps._Equals,
                                    True)

        End If
    End Sub

    ''' <summary>
    ''' Operator chosen by QueryOption for Phone_TX, using the same code table as the other text
    ''' columns.
    ''' </summary>
    Public Sub SetWhere_Phone_TX(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            If QueryOption = "C" Then
                ' "C": Contains.
                m_DataQuery.AddCriteria("Phone_TX",
                                        value,
                                        "String",
                                        DataqueryOps.Contains,
                                        True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                ' "E", empty, or Nothing: plain equality.
                m_DataQuery.AddCriteria("Phone_TX",
                                        value,
                                        "String",
                                        DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW": StartsWith.
                m_DataQuery.AddCriteria("Phone_TX",
                                        value,
                                        "String",
                                        DataqueryOps.StartsWith,
                                        True)
            ElseIf (QueryOption = "EW") Then
                ' "EW": EndsWith.
                m_DataQuery.AddCriteria("Phone_TX",
                                        value,
                                        "String",
                                        DataqueryOps.EndsWith,
                                        True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                ' "ENC": flagged equality.
                m_DataQuery.AddCriteria("Phone_TX",
                                        value,
                                        "String",
                                        DataqueryOps._Equals,
                                        True)

            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list filter on Phone_TX; it stores the caller's list and skips an empty one.
    ''' </summary>
    Public Sub SetWhere_Phone_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then

            Dim SQLFrag As DataQueryCriteria
            SQLFrag = DataQuery.NewQueryCriteria
            SQLFrag.colname = "Phone_TX"
            SQLFrag.op = DataqueryOps.InQuery
            SQLFrag.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Null test on Phone_TX.
    ''' </summary>
    Public Sub SetWhere_Phone_TX_IsNull()
        m_DataQuery.AddCriteria("Phone_TX",
                                  String.Empty,
                                  "String",
                                  DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Phone_TX.
    ''' </summary>
    Public Sub SetWhere_Phone_TX_IsNotNull()
        m_DataQuery.AddCriteria("Phone_TX",
                                 String.Empty,
                                 "String",
                                 DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equality on Contact_Name_TX; blank input is ignored and other text passes untrimmed.
    ''' </summary>
    Public Sub SetWhere_Contact_Name_TX_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Contact_Name_TX",
                                    value,
                                    "String",
                                    DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Contains filter on Contact_Name_TX with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Contact_Name_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Contact_Name_TX",
                                    value,
                                    "String",
                                    DataqueryOps.Contains,
                                    True)

        End If
    End Sub

    ''' <summary>
    ''' Starts-with filter on Contact_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Contact_Name_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Contact_Name_TX",
                                    value,
                                    "String",
                                    DataqueryOps.StartsWith,
                                    True)

        End If
    End Sub

    ''' <summary>
    ''' Ends-with filter on Contact_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Contact_Name_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Contact_Name_TX",
                                    value,
                                    "String",
                                    DataqueryOps.EndsWith,
                                    True)

        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Contact_Name_TX; it differs from the Equals variant only by the trailing
    ''' True.
    ''' </summary>
    Public Sub SetWhere_Contact_Name_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Contact_Name_TX",
                                    value,
                                    "String",
                                    DataqueryOps._Equals,
                                    True)

        End If
    End Sub

    ''' <summary>
    ''' QueryOption dispatcher for Contact_Name_TX. An unknown code or blank value adds no
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Contact_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (Not (String.IsNullOrEmpty(value.Trim))) Then
            If QueryOption = "C" Then
                ' "C": Contains.
                m_DataQuery.AddCriteria("Contact_Name_TX",
                                        value,
                                        "String",
                                        DataqueryOps.Contains,
                                        True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                ' "E", empty, or Nothing: plain equality.
                m_DataQuery.AddCriteria("Contact_Name_TX",
                                        value,
                                        "String",
                                        DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW": StartsWith.
                m_DataQuery.AddCriteria("Contact_Name_TX",
                                        value,
                                        "String",
                                        DataqueryOps.StartsWith,
                                        True)
            ElseIf (QueryOption = "EW") Then
                ' "EW": EndsWith.
                m_DataQuery.AddCriteria("Contact_Name_TX",
                                        value,
                                        "String",
                                        DataqueryOps.EndsWith,
                                        True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                ' "ENC": flagged equality.
                m_DataQuery.AddCriteria("Contact_Name_TX",
                                        value,
                                        "String",
                                        DataqueryOps._Equals,
                                        True)

            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list filter on Contact_Name_TX. It assigns the caller's list reference to the criteria,
    ''' so later edits to that list are visible through it.
    ''' </summary>
    Public Sub SetWhere_Contact_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then

            Dim SQLFrag As DataQueryCriteria
            SQLFrag = DataQuery.NewQueryCriteria
            SQLFrag.colname = "Contact_Name_TX"
            SQLFrag.op = DataqueryOps.InQuery
            SQLFrag.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Null test on Contact_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Contact_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Contact_Name_TX",
                                  String.Empty,
                                  "String",
                                  DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Contact_Name_TX; it is not guarded, so repeated calls add repeated
    ''' criteria.
    ''' </summary>
    Public Sub SetWhere_Contact_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Contact_Name_TX",
                                 String.Empty,
                                 "String",
                                 DataqueryOps.IsNotNull)
    End Sub

#End Region
End Class
