' Turns caller-supplied text, dates and lists into filter conditions for a scanned-lot report
' query, recording each one on the shared m_DataQuery object. Each column gets its own group of
' SetWhere_ methods. Numeric columns get equality, greater-than, in-list and null tests. Text
' columns add contains, starts-with, ends-with, a flagged EqualsNoCase variant and a dispatcher
' keyed by a short option code, while date columns add between ranges and day-truncated equality.
' Conditions build up on m_DataQuery across calls, so a caller narrows the query by calling
' several setters before it runs. Blank, non-numeric or unparseable input is skipped without
' adding a condition, so an empty form field can be passed straight in.
Imports GalriVik
''' <summary>
''' Declares no fields of its own. All filter state lives in m_DataQuery, so conditions added by
''' different setters on the same instance stay together on that object.
''' </summary>
Public Class V_ScannedLotReportQueryHelper
    Inherits BaseQueryHelper

#Region "****** WHERE CLAUSE ******"
    ''' <summary>
    ''' Adds an exact match on Lot_ID, but only after three guards. Null or whitespace-only text,
    ''' text that IsNumeric rejects, and text that converts to zero are all ignored. For example
    ''' "42" adds Lot_ID = 42 as a Decimal, while "0" or "0.0" add nothing, so this setter cannot
    ''' filter on a zero ID.
    ''' </summary>
    Public Sub SetWhere_Lot_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        ' CDbl is used only for the zero test. The value actually stored comes from the Decimal
        ' conversion on the next line.
        If CDbl(value) = 0 Then Exit Sub
        ' CType to Decimal keeps fractional text, so "42.5" is compared as 42.5 rather than
        ' rounded to a whole number.
        m_DataQuery.AddCriteria("Lot_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Unlike the Equals variant this has no zero guard, so "0" adds Lot_ID &gt; 0. The value is
    ''' handed to AddCriteria as the original string with a Decimal tag, not as a converted number.
    ''' </summary>
    Public Sub SetWhere_Lot_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        m_DataQuery.AddCriteria("Lot_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Accepts the raw strings with no trimming or numeric checks. An empty list returns at once,
    ''' and a Nothing list would raise an exception when Count is read.
    ''' </summary>
    Public Sub SetWhere_Lot_ID_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub
        ' The list of values has no single-value slot in AddCriteria's signature, so a criterion
        ' from DataQuery.NewQueryCriteria is filled field by field instead.
        Dim qCrit As DataQueryCriteria = DataQuery.NewQueryCriteria
        qCrit.colname = "Lot_ID"
        qCrit.op = DataqueryOps.InQuery
        ' Assigns the caller's list object itself rather than a copy, so the criterion sees any
        ' later changes the caller makes to that list.
        qCrit.StaticInValues = values
    End Sub
    ''' <summary>
    ''' A null test needs no input. String.Empty fills the value slot, and the Decimal tag matches
    ''' the other Lot_ID setters.
    ''' </summary>
    Public Sub SetWhere_Lot_ID_IsNull()
        m_DataQuery.AddCriteria("Lot_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Each call adds its own condition. Calling this and SetWhere_Lot_ID_IsNull on one helper
    ''' stacks two opposite tests on the same column.
    ''' </summary>
    Public Sub SetWhere_Lot_ID_IsNotNull()
        m_DataQuery.AddCriteria("Lot_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Uses the same guard chain as the Lot_ID version. "  " stops at the Trim check, "x7" at
    ''' IsNumeric and "0" at the zero test, while "7" adds Lot_Dtl_ID = 7.
    ''' </summary>
    Public Sub SetWhere_Lot_Dtl_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Lot_Dtl_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Accepts "0" and gives Lot_Dtl_ID &gt; 0, a zero-based filter that the Equals setter cannot
    ''' express.
    ''' </summary>
    Public Sub SetWhere_Lot_Dtl_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        m_DataQuery.AddCriteria("Lot_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' A list such as {"3", "9"} is stored as strings, unlike Equals, which converts to Decimal.
    ''' Entries are not checked for being numeric.
    ''' </summary>
    Public Sub SetWhere_Lot_Dtl_ID_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub
        Dim qCrit As DataQueryCriteria = DataQuery.NewQueryCriteria
        qCrit.colname = "Lot_Dtl_ID"
        qCrit.op = DataqueryOps.InQuery
        qCrit.StaticInValues = values
    End Sub
    ''' <summary>
    ''' Null and not-null tests for Lot_Dtl_ID, tagged Decimal like the other setters for this
    ''' column.
    ''' </summary>
    Public Sub SetWhere_Lot_Dtl_ID_IsNull()
        m_DataQuery.AddCriteria("Lot_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Lot_Dtl_ID_IsNotNull()
        m_DataQuery.AddCriteria("Lot_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Item_ID text "3.0" passes IsNumeric, has a nonzero CDbl value and converts to a Decimal
    ''' equal to 3, so it matches the same rows as "3".
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Item_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Only IsNumeric vouches for the string kept here. For "2.5" the criterion holds the text
    ''' "2.5" with a Decimal tag, leaving the query layer to interpret it.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' An empty list is the only input rejected. Blank or duplicate entries pass into
    ''' StaticInValues unchanged.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub
        Dim qCrit As DataQueryCriteria = DataQuery.NewQueryCriteria
        qCrit.colname = "Item_ID"
        qCrit.op = DataqueryOps.InQuery
        qCrit.StaticInValues = values
    End Sub
    ''' <summary>
    ''' Null tests for Item_ID take no argument, so they have no blank or numeric guard.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The blank check trims, but the value passed on is the untrimmed original. " A1" and "A1"
    ''' therefore give different exact-match filters on Scan_TX.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Passes True as a fifth argument. The contains, starts-with and ends-with setters and
    ''' EqualsNoCase all pass it, while the plain Equals omits it.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' For example "AB" adds a starts-with test on Scan_TX. Because the value is not trimmed, a
    ''' trailing space in "AB " becomes part of the prefix.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub
    ''' <summary>
    ''' An ends-with filter of "99" keeps rows whose Scan_TX ends in those characters, using the
    ''' flagged EndsWith operator.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Scan_TX_Equals only by the True flag. Both use the _Equals operator.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Maps an option code to an operator. "C" selects contains, "E" or an empty code selects plain
    ''' equals, "SW" starts-with, "EW" ends-with, and "ENC" the flagged equals. Any other code
    ''' matches no Case, so the call adds nothing even though the value passed the blank check.
    ''' </summary>
    Public Sub SetWhere_Scan_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Select Case QueryOption
            Case "C"
                m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps.Contains, True)
            ' Select Case takes the first matching Case. An empty QueryOption, or Nothing (which
            ' VB string comparison treats as empty), lands here and gets the unflagged equals.
            Case "E", String.Empty
                m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps._Equals)
            Case "SW"
                m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps.Startswith, True)
            Case "EW"
                m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps.EndsWith, True)
            ' The "ENC" code selects the same flagged equals that SetWhere_Scan_TX_EqualsNoCase
            ' uses.
            Case "ENC", String.Empty
                m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps._Equals, True)
        End Select
    End Sub
    ''' <summary>
    ''' Builds a Scan_TX in-list criterion from the caller's strings exactly as given, including
    ''' case and surrounding spaces.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub
        Dim qCrit As DataQueryCriteria = DataQuery.NewQueryCriteria
        qCrit.colname = "Scan_TX"
        qCrit.op = DataqueryOps.InQuery
        qCrit.StaticInValues = values
    End Sub
    ''' <summary>
    ''' IsNull and IsNotNull take no value, so they skip the blank guard. Their String tag matches
    ''' the other Scan_TX setters.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_IsNull()
        m_DataQuery.AddCriteria("Scan_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Scan_TX_IsNotNull()
        m_DataQuery.AddCriteria("Scan_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Zero amounts cannot be matched through this setter, because "0" and "0.00" both give CDbl 0
    ''' and return early. "19.99" adds Amount_NR = 19.99 as a Decimal.
    ''' </summary>
    Public Sub SetWhere_Amount_NR_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Amount_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' A negative text such as "-5" passes IsNumeric and adds Amount_NR &gt; -5. With no zero
    ''' guard, "0" selects positive amounts.
    ''' </summary>
    Public Sub SetWhere_Amount_NR_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        m_DataQuery.AddCriteria("Amount_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Amount list entries stay as strings, so "5" and "5.00" are separate entries in
    ''' StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Amount_NR_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub
        Dim qCrit As DataQueryCriteria = DataQuery.NewQueryCriteria
        qCrit.colname = "Amount_NR"
        qCrit.op = DataqueryOps.InQuery
        qCrit.StaticInValues = values
    End Sub
    ''' <summary>
    ''' Null and not-null tests on Amount_NR, tagged Decimal.
    ''' </summary>
    Public Sub SetWhere_Amount_NR_IsNull()
        m_DataQuery.AddCriteria("Amount_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Amount_NR_IsNotNull()
        m_DataQuery.AddCriteria("Amount_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' "2" adds Qty_NR = 2. "0" and "-0" both convert to zero and exit, so zero-quantity rows
    ''' cannot be selected with this setter.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Qty_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Accepts zero and negatives. "0" gives Qty_NR &gt; 0, and a blank or non-numeric text adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Quantities in the list are neither parsed nor validated before being stored.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub
        Dim qCrit As DataQueryCriteria = DataQuery.NewQueryCriteria
        qCrit.colname = "Qty_NR"
        qCrit.op = DataqueryOps.InQuery
        qCrit.StaticInValues = values
    End Sub
    ''' <summary>
    ''' Null tests for Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' "12.50" passes every guard and adds ExtPrice equal to 12.50 as a Decimal. An ExtPrice of
    ''' zero cannot be searched for here.
    ''' </summary>
    Public Sub SetWhere_ExtPrice_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("ExtPrice", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' The ExtPrice threshold is passed as text with a Decimal tag, and the comparison is strict
    ''' greater-than.
    ''' </summary>
    Public Sub SetWhere_ExtPrice_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        m_DataQuery.AddCriteria("ExtPrice", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Builds an ExtPrice in-list criterion from the list as given.
    ''' </summary>
    Public Sub SetWhere_ExtPrice_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub
        Dim qCrit As DataQueryCriteria = DataQuery.NewQueryCriteria
        qCrit.colname = "ExtPrice"
        qCrit.op = DataqueryOps.InQuery
        qCrit.StaticInValues = values
    End Sub
    ''' <summary>
    ''' Null and not-null tests for ExtPrice share the Decimal tag of the other ExtPrice setters.
    ''' </summary>
    Public Sub SetWhere_ExtPrice_IsNull()
        m_DataQuery.AddCriteria("ExtPrice", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_ExtPrice_IsNotNull()
        m_DataQuery.AddCriteria("ExtPrice", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact Creat_BY match without the extra True flag. The text is not trimmed before it is
    ''' stored.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Creat_BY pattern setters and EqualsNoCase all pass the True flag, matching the Scan_TX
    ''' group.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Same _Equals operator as SetWhere_Creat_BY_Equals. Only the True flag differs.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' For example ("adm", "SW") adds a flagged starts-with test, ("adm", "") an unflagged exact
    ''' test, and ("adm", "X") nothing. A blank value adds nothing whatever the option code.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Select Case QueryOption
            Case "C"
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            Case "E", String.Empty
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            Case "SW"
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
            Case "EW"
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            Case "ENC", String.Empty
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End Select
    End Sub
    ''' <summary>
    ''' Creat_BY in-list criterion holding the caller's list reference.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub
        Dim qCrit As DataQueryCriteria = DataQuery.NewQueryCriteria
        qCrit.colname = "Creat_BY"
        qCrit.op = DataqueryOps.InQuery
        qCrit.StaticInValues = values
    End Sub
    ''' <summary>
    ''' Null and not-null tests on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' IsDate screens the text before CType converts it to DateTime. Text without a time part
    ''' becomes midnight of that day, and unlike the DateTrunc setter no TruncDate flag is set on
    ''' this criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsDate(value) Then Exit Sub
        m_DataQuery.AddCriteria("Creat_DT", CType(value, DateTime), "DateTime", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Forwards with TruncDateField True, so ranges requested through this overload carry the
    ''' TruncDate flag.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' A blank start adds nothing. When both texts parse, a Between criterion spans start to end.
    ''' When only the start parses, including a blank or bad end, the method falls back to an Equals
    ''' on the start, which matches DateTrunc's criterion when the flag is True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim qcrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qcrit.colname = "Creat_DT"
            ' Both bounds are converted as given. An end earlier than the start is neither swapped
            ' nor rejected.
            qcrit.value = CType(StartValue, Date)
            qcrit.Endvalue = CType(EndValue, Date)
            qcrit.op = DataqueryOps.Between
            qcrit.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim qCrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qCrit.colname = "Creat_DT"
            qCrit.value = CType(StartValue, Date)
            qCrit.op = DataqueryOps._Equals
            qCrit.TruncDate = TruncDateField
            qCrit.DataType = "DateTime"
        Else
            ' Reached when the start text is not a date. Nothing is added even if EndValue is a
            ' valid date.
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Always sets TruncDate to True, with no overload that turns it off. For a valid date this
    ''' yields the criterion that SetWhere_Creat_DT_Range builds from a start alone under its
    ''' default flag.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsDate(value) Then Exit Sub
        Dim qcrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        qcrit.colname = "Creat_DT"
        qcrit.value = CType(value, Date)
        qcrit.op = DataqueryOps._Equals
        qcrit.TruncDate = True
        qcrit.DataType = "DateTime"
    End Sub
    ''' <summary>
    ''' Takes a DateTime directly, so there is no blank or parse guard. Whatever value the caller
    ''' holds becomes a strict greater-than condition.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Together with GreaterThan this gives a strict interval with no TruncDate flag, in contrast
    ''' with the Between criterion from the Range setter.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Null and not-null tests on Creat_DT use String.Empty as the value and a DateTime tag.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Mod_BY setters follow the Creat_BY pattern: an exact match without the flag, and pattern
    ''' operators and EqualsNoCase with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' For example ("ops", "C") adds a flagged contains test on Mod_BY. An unknown code adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Select Case QueryOption
            Case "C"
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ' A QueryOption of Nothing or "" reaches this branch, giving the unflagged equals.
            Case "E", String.Empty
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            Case "SW"
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
            Case "EW"
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            Case "ENC", String.Empty
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End Select
    End Sub
    ''' <summary>
    ''' Mod_BY in-list with unvalidated strings.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub
        Dim qCrit As DataQueryCriteria = DataQuery.NewQueryCriteria
        qCrit.colname = "Mod_BY"
        qCrit.op = DataqueryOps.InQuery
        qCrit.StaticInValues = values
    End Sub
    ''' <summary>
    ''' Null and not-null tests for Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact Mod_DT match against the converted DateTime. A date-only text means midnight, and
    ''' TruncDate is not set.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsDate(value) Then Exit Sub
        m_DataQuery.AddCriteria("Mod_DT", CType(value, DateTime), "DateTime", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' The default overload sets the TruncDate flag on the Mod_DT range.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Follows the same three-way rule as the Creat_DT range. Both bounds parsing gives Between,
    ''' only the start parsing gives Equals on the start, and a bad or blank start adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim qcrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qcrit.colname = "Mod_DT"
            qcrit.value = CType(StartValue, Date)
            qcrit.Endvalue = CType(EndValue, Date)
            qcrit.op = DataqueryOps.Between
            qcrit.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim qCrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qCrit.colname = "Mod_DT"
            qCrit.value = CType(StartValue, Date)
            qCrit.op = DataqueryOps._Equals
            qCrit.TruncDate = TruncDateField
            qCrit.DataType = "DateTime"
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Flags the Mod_DT equality for date truncation unconditionally once the text parses.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsDate(value) Then Exit Sub
        Dim qcrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        qcrit.colname = "Mod_DT"
        qcrit.value = CType(value, Date)
        qcrit.op = DataqueryOps._Equals
        qcrit.TruncDate = True
        qcrit.DataType = "DateTime"
    End Sub
    ''' <summary>
    ''' Mod_DT greater-than and less-than take DateTime values, so callers convert and validate
    ''' before calling.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Null tests for Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' For example "Y" adds Activ_YN = "Y" without the extra flag. A blank value adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' ("Y", "E") and ("Y", "") both give the unflagged exact match, while ("Y", "ENC") gives the
    ''' flagged one.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Select Case QueryOption
            Case "C"
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            Case "E", String.Empty
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            Case "SW"
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
            Case "EW"
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            Case "ENC", String.Empty
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End Select
    End Sub
    ''' <summary>
    ''' Activ_YN in-list holding the caller's list of codes.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub
        Dim qCrit As DataQueryCriteria = DataQuery.NewQueryCriteria
        qCrit.colname = "Activ_YN"
        qCrit.op = DataqueryOps.InQuery
        qCrit.StaticInValues = values
    End Sub
    ''' <summary>
    ''' Null and not-null tests on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact Lot_Name_TX match using the untrimmed text. The pattern setters below add the True
    ''' flag.
    ''' </summary>
    Public Sub SetWhere_Lot_Name_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Lot_Name_TX", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Lot_Name_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Lot_Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Lot_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Lot_Name_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Lot_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Lot_Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Lot_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Lot_Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' The option code chooses among the five Lot_Name_TX operators. Codes outside C, E, SW, EW and
    ''' ENC add nothing.
    ''' </summary>
    Public Sub SetWhere_Lot_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Select Case QueryOption
            Case "C"
                m_DataQuery.AddCriteria("Lot_Name_TX", value, "String", DataqueryOps.Contains, True)
            Case "E", String.Empty
                m_DataQuery.AddCriteria("Lot_Name_TX", value, "String", DataqueryOps._Equals)
            Case "SW"
                m_DataQuery.AddCriteria("Lot_Name_TX", value, "String", DataqueryOps.Startswith, True)
            Case "EW"
                m_DataQuery.AddCriteria("Lot_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            Case "ENC", String.Empty
                m_DataQuery.AddCriteria("Lot_Name_TX", value, "String", DataqueryOps._Equals, True)
        End Select
    End Sub
    ''' <summary>
    ''' Lot_Name_TX in-list criterion.
    ''' </summary>
    Public Sub SetWhere_Lot_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub
        Dim qCrit As DataQueryCriteria = DataQuery.NewQueryCriteria
        qCrit.colname = "Lot_Name_TX"
        qCrit.op = DataqueryOps.InQuery
        qCrit.StaticInValues = values
    End Sub
    Public Sub SetWhere_Lot_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Lot_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Lot_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Lot_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Vendor_ID follows the numeric guard chain. "15" adds Vendor_ID = 15, and "0", blank or
    ''' non-numeric text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Vendor_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Vendor_ID greater-than admits zero, so "0" selects every positive vendor ID.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Vendor_ID list entries are stored as strings without parsing.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub
        Dim qCrit As DataQueryCriteria = DataQuery.NewQueryCriteria
        qCrit.colname = "Vendor_ID"
        qCrit.op = DataqueryOps.InQuery
        qCrit.StaticInValues = values
    End Sub
    Public Sub SetWhere_Vendor_ID_IsNull()
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Vendor_ID_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact Receipt_DT match on the converted DateTime, with no truncation flag.
    ''' </summary>
    Public Sub SetWhere_Receipt_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsDate(value) Then Exit Sub
        m_DataQuery.AddCriteria("Receipt_DT", CType(value, DateTime), "DateTime", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Defaults TruncDateField to True for Receipt_DT ranges.
    ''' </summary>
    Public Sub SetWhere_Receipt_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Receipt_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Both dates parsing gives Between. A usable start alone gives Equals on the start with the
    ''' chosen flag and a DateTime tag, and an unparseable start adds nothing.
    ''' </summary>
    Public Sub SetWhere_Receipt_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim qcrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qcrit.colname = "Receipt_DT"
            qcrit.value = CType(StartValue, Date)
            qcrit.Endvalue = CType(EndValue, Date)
            qcrit.op = DataqueryOps.Between
            qcrit.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim qCrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qCrit.colname = "Receipt_DT"
            qCrit.value = CType(StartValue, Date)
            qCrit.op = DataqueryOps._Equals
            qCrit.TruncDate = TruncDateField
            qCrit.DataType = "DateTime"
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' A day-truncated Receipt_DT equality, added only for text that IsDate accepts.
    ''' </summary>
    Public Sub SetWhere_Receipt_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsDate(value) Then Exit Sub
        Dim qcrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        qcrit.colname = "Receipt_DT"
        qcrit.value = CType(value, Date)
        qcrit.op = DataqueryOps._Equals
        qcrit.TruncDate = True
        qcrit.DataType = "DateTime"
    End Sub
    ''' <summary>
    ''' Strict Receipt_DT bounds with no parse guard, since the argument is already a DateTime.
    ''' </summary>
    Public Sub SetWhere_Receipt_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Receipt_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Receipt_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Receipt_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Null tests for Receipt_DT.
    ''' </summary>
    Public Sub SetWhere_Receipt_DT_IsNull()
        m_DataQuery.AddCriteria("Receipt_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Receipt_DT_IsNotNull()
        m_DataQuery.AddCriteria("Receipt_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' "250.75" adds Lot_Cost_NR = 250.75, while a zero cost exits at the CDbl check.
    ''' </summary>
    Public Sub SetWhere_Lot_Cost_NR_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Lot_Cost_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Lot_Cost_NR greater-than keeps the text value and accepts zero or negatives.
    ''' </summary>
    Public Sub SetWhere_Lot_Cost_NR_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        m_DataQuery.AddCriteria("Lot_Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Lot_Cost_NR in-list stores unparsed strings.
    ''' </summary>
    Public Sub SetWhere_Lot_Cost_NR_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub
        Dim qCrit As DataQueryCriteria = DataQuery.NewQueryCriteria
        qCrit.colname = "Lot_Cost_NR"
        qCrit.op = DataqueryOps.InQuery
        qCrit.StaticInValues = values
    End Sub
    Public Sub SetWhere_Lot_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Lot_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Lot_Cost_NR_IsNotNull()
        m_DataQuery.AddCriteria("Lot_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact Lot_Completed_YN match without the flag. The value is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Lot_Completed_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Lot_Completed_YN", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Lot_Completed_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Lot_Completed_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Lot_Completed_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Lot_Completed_YN", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Lot_Completed_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Lot_Completed_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Lot_Completed_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Lot_Completed_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' For example ("N", "E") adds an unflagged exact match on Lot_Completed_YN, and an
    ''' unrecognised code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Lot_Completed_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Select Case QueryOption
            Case "C"
                m_DataQuery.AddCriteria("Lot_Completed_YN", value, "String", DataqueryOps.Contains, True)
            Case "E", String.Empty
                m_DataQuery.AddCriteria("Lot_Completed_YN", value, "String", DataqueryOps._Equals)
            Case "SW"
                m_DataQuery.AddCriteria("Lot_Completed_YN", value, "String", DataqueryOps.Startswith, True)
            Case "EW"
                m_DataQuery.AddCriteria("Lot_Completed_YN", value, "String", DataqueryOps.EndsWith, True)
            Case "ENC", String.Empty
                m_DataQuery.AddCriteria("Lot_Completed_YN", value, "String", DataqueryOps._Equals, True)
        End Select
    End Sub
    ''' <summary>
    ''' Lot_Completed_YN in-list criterion.
    ''' </summary>
    Public Sub SetWhere_Lot_Completed_YN_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub
        Dim qCrit As DataQueryCriteria = DataQuery.NewQueryCriteria
        qCrit.colname = "Lot_Completed_YN"
        qCrit.op = DataqueryOps.InQuery
        qCrit.StaticInValues = values
    End Sub
    Public Sub SetWhere_Lot_Completed_YN_IsNull()
        m_DataQuery.AddCriteria("Lot_Completed_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Lot_Completed_YN_IsNotNull()
        m_DataQuery.AddCriteria("Lot_Completed_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' "3" adds Store_ID = 3. Zero, blank or non-numeric text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Store_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Store_ID greater-than with "0" selects all positive store IDs.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Store_ID list kept as the caller's strings.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub
        Dim qCrit As DataQueryCriteria = DataQuery.NewQueryCriteria
        qCrit.colname = "Store_ID"
        qCrit.op = DataqueryOps.InQuery
        qCrit.StaticInValues = values
    End Sub
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact Vendor_Name_TX match. Leading or trailing spaces in the value remain part of the
    ''' comparison text.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatches Vendor_Name_TX filters by option code, with an empty code meaning the unflagged
    ''' exact match.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Select Case QueryOption
            Case "C"
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
            Case "E", String.Empty
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
            Case "SW"
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Startswith, True)
            Case "EW"
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            Case "ENC", String.Empty
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
        End Select
    End Sub
    ''' <summary>
    ''' Vendor_Name_TX in-list criterion.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub
        Dim qCrit As DataQueryCriteria = DataQuery.NewQueryCriteria
        qCrit.colname = "Vendor_Name_TX"
        qCrit.op = DataqueryOps.InQuery
        qCrit.StaticInValues = values
    End Sub
    Public Sub SetWhere_Vendor_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact Name_TX match, with flagged variants for patterns and EqualsNoCase below.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' ("box", "EW") adds a flagged ends-with test on Name_TX. A whitespace-only value adds nothing
    ''' regardless of the code.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Select Case QueryOption
            Case "C"
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            Case "E", String.Empty
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            Case "SW"
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
            Case "EW"
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            Case "ENC", String.Empty
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End Select
    End Sub
    ''' <summary>
    ''' Name_TX in-list criterion.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub
        Dim qCrit As DataQueryCriteria = DataQuery.NewQueryCriteria
        qCrit.colname = "Name_TX"
        qCrit.op = DataqueryOps.InQuery
        qCrit.StaticInValues = values
    End Sub
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' "8" adds Category_ID = 8. A zero category exits before AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Category_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Category_ID greater-than accepts zero and keeps the original text.
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Category_ID list entries are stored without numeric checks.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub
        Dim qCrit As DataQueryCriteria = DataQuery.NewQueryCriteria
        qCrit.colname = "Category_ID"
        qCrit.op = DataqueryOps.InQuery
        qCrit.StaticInValues = values
    End Sub
    Public Sub SetWhere_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact Category_Name_TX match using the untrimmed value.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Category_Name_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Category_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Category_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Category_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' The same five option codes apply to Category_Name_TX. Any other code adds no condition.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Select Case QueryOption
            Case "C"
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.Contains, True)
            Case "E", String.Empty
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals)
            Case "SW"
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.Startswith, True)
            Case "EW"
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            Case "ENC", String.Empty
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals, True)
        End Select
    End Sub
    ''' <summary>
    ''' Category_Name_TX in-list criterion built from the caller's list.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub
        Dim qCrit As DataQueryCriteria = DataQuery.NewQueryCriteria
        qCrit.colname = "Category_Name_TX"
        qCrit.op = DataqueryOps.InQuery
        qCrit.StaticInValues = values
    End Sub
    Public Sub SetWhere_Category_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Category_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on Category_Name_TX with a String tag, needing no argument.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Category_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

End Class
