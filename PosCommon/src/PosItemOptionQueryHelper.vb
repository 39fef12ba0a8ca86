' Adds filter criteria, one column at a time, to the query object inherited from BaseQueryHelper,
' so that callers can build a WHERE clause from loosely typed user input. Numeric-tagged columns
' take a string that must pass IsNumeric, date-tagged columns take a string that must pass IsDate
' or a ready Date, and text-tagged columns accept any non-blank string under several match
' operators. Each call adds at most one criterion and calls accumulate on the same shared query,
' so several setters used together narrow the result. Input that is blank or fails its check is
' dropped silently and adds nothing.
Imports GalriVik

Public Class PosItemOptionQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Adds an equality test on Item_Options_ID after the value has passed three checks: it is not
    ''' blank, it is numeric, and it is not zero. For example, "12" passes all three: CDbl gives 12,
    ''' which is not 0, so CDec(12) is added with the "Decimal" tag. "0", "0.00", "   " and "abc"
    ''' each add nothing, so a caller cannot filter for a zero key through this method.
    ''' </summary>
    Public Sub SetWhere_Item_Options_ID_Equals(ByVal value As String)

        ' Trim is used only for the emptiness test. The untrimmed string is what reaches IsNumeric
        ' and the conversions. A Nothing value stops at the IsNot check, so Trim never runs on it.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The zero check uses CDbl while the stored value uses CDec. Both see the same numeric
            ' text, so "0" and "0.0" are treated alike as zero.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                Me.m_DataQuery.AddCriteria("Item_Options_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals form, this has no zero guard, so "0" adds a greater-than-zero test. It
    ''' also passes the original string rather than a converted Decimal, with only the "Decimal" tag
    ''' marking its type.
    ''' </summary>
    Public Sub SetWhere_Item_Options_ID_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                Me.m_DataQuery.AddCriteria("Item_Options_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds an IN criterion by hand on the object that NewQueryCriteria returns. It sets no
    ''' DataType, and the list entries stay unconverted strings. An empty list adds nothing. A
    ''' Nothing list throws a NullReferenceException at Count, because no null guard precedes it.
    ''' </summary>
    Public Sub SetWhere_Item_Options_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            ' The criterion is built through the DataQuery property here, while the single-value
            ' setters go through the m_DataQuery field. Both are inherited members.
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Item_Options_ID"
            qc.op = DataqueryOps.InQuery
            ' The caller's list object is assigned directly. Any later change to that list by the
            ' caller is therefore visible through this criterion.
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' The IsNull/IsNotNull pair pass String.Empty as the value. Only the operator differs between
    ''' the two, and both need no input, so they always add a criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Options_ID_IsNull()

        Me.m_DataQuery.AddCriteria("Item_Options_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Item_Options_ID_IsNotNull()

        Me.m_DataQuery.AddCriteria("Item_Options_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Follows the same numeric-equality rules as the other ID setters. Blank, non-numeric and zero
    ''' inputs such as "", "x" or "0" add nothing, while "7" adds Options_Category_ID = 7 as a
    ''' Decimal.
    ''' </summary>
    Public Sub SetWhere_Options_Category_ID_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                Me.m_DataQuery.AddCriteria("Options_Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts any numeric string, including zero and negatives; for example, "-1" adds
    ''' Options_Category_ID &gt; "-1". The value is passed on as the string, not converted.
    ''' </summary>
    Public Sub SetWhere_Options_Category_ID_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                Me.m_DataQuery.AddCriteria("Options_Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list is ignored rather than producing an IN with no members. A Nothing list throws
    ''' at Count.
    ''' </summary>
    Public Sub SetWhere_Options_Category_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Options_Category_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds a test that Options_Category_ID has no value. No input is checked because none is
    ''' taken.
    ''' </summary>
    Public Sub SetWhere_Options_Category_ID_IsNull()

        Me.m_DataQuery.AddCriteria("Options_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Options_Category_ID_IsNotNull()

        Me.m_DataQuery.AddCriteria("Options_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Equality on Item_ID goes through the same not-blank, numeric and non-zero gate. With "3.5",
    ''' CDbl gives 3.5, so CDec(3.5) is added. The Decimal tag does not require a whole number.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                Me.m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The only check on the greater-than bound is IsNumeric, so "0" is allowed here even though
    ''' Item_ID Equals rejects it.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                Me.m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The entries are not checked for being numeric. A list such as {"5", "abc"} is assigned as it
    ''' is, and each string reaches the IN criterion unchanged.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Item_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' The null and not-null tests carry the "Decimal" tag, matching the other Item_ID setters.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()

        Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Item_ID_IsNotNull()

        Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' For Options_Value_ID, "15" adds an equality with 15D, while "0" is skipped by the CDbl
    ''' check. To match a zero key, use the IN_List form with "0", which has no such check.
    ''' </summary>
    Public Sub SetWhere_Options_Value_ID_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                Me.m_DataQuery.AddCriteria("Options_Value_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a greater-than test on Options_Value_ID for any numeric text. Zero is not excluded, and
    ''' the original string is kept as the value.
    ''' </summary>
    Public Sub SetWhere_Options_Value_ID_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                Me.m_DataQuery.AddCriteria("Options_Value_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Assigns the list unchecked under the InQuery operator. Count must be above zero for anything
    ''' to be added.
    ''' </summary>
    Public Sub SetWhere_Options_Value_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Options_Value_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds the null test for Options_Value_ID using the shared String.Empty placeholder value.
    ''' </summary>
    Public Sub SetWhere_Options_Value_ID_IsNull()

        Me.m_DataQuery.AddCriteria("Options_Value_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Options_Value_ID_IsNotNull()

        Me.m_DataQuery.AddCriteria("Options_Value_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Plain equality on Options_Value_TX. Only the three-argument AddCriteria overload is used,
    ''' with no trailing True flag. EqualsNoCase differs from this method only by passing that flag.
    ''' </summary>
    Public Sub SetWhere_Options_Value_TX_Equals(ByVal value As String)

        ' A value made only of spaces counts as blank and is skipped. A value with content is
        ' passed through untrimmed, so " Red" and "Red" are different inputs.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Options_Value_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith and EndsWith each pass True as the fifth AddCriteria argument. Contains
    ''' here adds a Contains test on Options_Value_TX with the value as given.
    ''' </summary>
    Public Sub SetWhere_Options_Value_TX_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Options_Value_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Startswith test on Options_Value_TX. The operator member is spelled Startswith in
    ''' DataqueryOps.
    ''' </summary>
    Public Sub SetWhere_Options_Value_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Options_Value_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an EndsWith test on Options_Value_TX, with the trailing True argument, as in Contains.
    ''' </summary>
    Public Sub SetWhere_Options_Value_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Options_Value_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same _Equals operator as the plain Equals method but adds the trailing True. That
    ''' flag is the only difference between the two calls.
    ''' </summary>
    Public Sub SetWhere_Options_Value_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Options_Value_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Chooses the operator from a short code. "C" gives Contains, "E" or an empty code gives plain
    ''' equality, "SW" gives StartsWith, "EW" gives EndsWith, and "ENC" gives equality with the
    ''' trailing True. Under VB string comparison a Nothing code equals "", so it also takes the
    ''' plain-equality branch. Any other code, such as "X", adds nothing.
    ''' </summary>
    Public Sub SetWhere_Options_Value_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Options_Value_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = "") Then
                Me.m_DataQuery.AddCriteria("Options_Value_TX", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                Me.m_DataQuery.AddCriteria("Options_Value_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf (QueryOption = "EW") Then
                Me.m_DataQuery.AddCriteria("Options_Value_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = "") Then
                Me.m_DataQuery.AddCriteria("Options_Value_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an IN test on Options_Value_TX with the strings exactly as the caller supplied them.
    ''' </summary>
    Public Sub SetWhere_Options_Value_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Options_Value_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' The text null tests carry the "String" tag and the String.Empty placeholder value.
    ''' </summary>
    Public Sub SetWhere_Options_Value_TX_IsNull()

        Me.m_DataQuery.AddCriteria("Options_Value_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Options_Value_TX_IsNotNull()

        Me.m_DataQuery.AddCriteria("Options_Value_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Order_BY_NR is filtered like the ID columns. "4" adds Order_BY_NR = 4D, while "0" adds
    ''' nothing, so a zero sort position is not reachable through Equals.
    ''' </summary>
    Public Sub SetWhere_Order_BY_NR_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                Me.m_DataQuery.AddCriteria("Order_BY_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A greater-than bound on Order_BY_NR may be zero. For example, "0" adds Order_BY_NR &gt; "0",
    ''' with the value left as a string.
    ''' </summary>
    Public Sub SetWhere_Order_BY_NR_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                Me.m_DataQuery.AddCriteria("Order_BY_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an IN test on Order_BY_NR with unconverted string members. A Nothing list throws at
    ''' Count.
    ''' </summary>
    Public Sub SetWhere_Order_BY_NR_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Order_BY_NR"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds the Order_BY_NR null test with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Order_BY_NR_IsNull()

        Me.m_DataQuery.AddCriteria("Order_BY_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Order_BY_NR_IsNotNull()

        Me.m_DataQuery.AddCriteria("Order_BY_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Adds an exact equality on Creat_DT from a string that IsDate accepts. It does not set
    ''' TruncDate, so any time part that CDate produces takes part in the comparison.
    ''' SetWhere_Creat_DT_DateTrunc is the form that sets the truncation flag.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Strings that IsDate rejects, such as "31/31/2020", are skipped silently.
            If IsDate(value) Then
                Me.m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The two-argument overload always asks for date truncation by passing True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)

        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' The start value decides whether anything is added. If both ends parse, a Between criterion
    ''' is built. If only the start parses, the call falls back to an equality on that single date.
    ''' If the start is blank or not a date, nothing is added, even when the end is valid. For
    ''' example, ("2020-01-01", "") has an end that fails IsDate, so it becomes an equality on the
    ''' start date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' IsDate on a Nothing or empty end value returns False, which routes the call to the
            ' single-date branch rather than throwing.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                qc.colname = "Creat_DT"
                qc.value = CDate(StartValue)
                ' The Between criterion gets an end value but no DataType. The single-date branch
                ' below sets "DateTime" explicitly.
                qc.Endvalue = CDate(EndValue)
                qc.op = DataqueryOps.Between
                ' TruncDate comes from the caller here, so the three-argument overload can request
                ' an untruncated range.
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                qc.colname = "Creat_DT"
                qc.value = CDate(StartValue)
                qc.op = DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as Equals, but the criterion is built directly and TruncDate is always True, so the
    ''' comparison is flagged for truncation regardless of the time of day in value.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                qc.colname = "Creat_DT"
                qc.value = CDate(value)
                qc.op = DataqueryOps._Equals
                qc.TruncDate = True
                qc.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date rather than a string, so there is no parsing or blank check. Every call adds a
    ''' criterion, including one with the default Date value.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)

        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Adds a strict less-than on Creat_DT. Pair it with GreaterThan to form an open interval
    ''' without the TruncDate behaviour of the Range overloads.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)

        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Adds the Creat_DT null test with the "DateTime" tag and the String.Empty placeholder value.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()

        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()

        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Creat_BY with no trailing flag. Any non-blank text is accepted.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Contains test on Creat_BY with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Startswith test on Creat_BY, which is also flagged True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an EndsWith test on Creat_BY, which is also flagged True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on Creat_BY with the trailing True, the one difference from
    ''' SetWhere_Creat_BY_Equals.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on the option code as the other text columns do. For example, ("adm", "SW") adds
    ''' Creat_BY Startswith "adm", and ("adm", "Z") adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = "") Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
            ElseIf (QueryOption = "EW") Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = "") Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an IN test on Creat_BY. The list is used as supplied, and an empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Creat_BY"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds the Creat_BY null test with the "String" tag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()

        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()

        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Adds an exact, untruncated equality on Mod_DT for any string IsDate accepts.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                Me.m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Delegates with truncation turned on, as the Creat_DT counterpart does.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)

        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Uses the same start-driven rules as the Creat_DT range. A valid pair becomes Between, a
    ''' valid start alone becomes equality, and a missing start adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both ends must parse for the Between form. A failing end is not an error; it only
            ' changes the branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                qc.colname = "Mod_DT"
                qc.value = CDate(StartValue)
                qc.Endvalue = CDate(EndValue)
                qc.op = DataqueryOps.Between
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                qc.colname = "Mod_DT"
                qc.value = CDate(StartValue)
                qc.op = DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Always flags truncation on a Mod_DT equality, whatever the caller's value holds for time of
    ''' day.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                qc.colname = "Mod_DT"
                qc.value = CDate(value)
                qc.op = DataqueryOps._Equals
                qc.TruncDate = True
                qc.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' No validation happens here because the parameter is already a Date, so every call adds a
    ''' Mod_DT greater-than test.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)

        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Adds a strict less-than on Mod_DT from a Date argument, again with no checks.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)

        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Adds the Mod_DT null test with the "DateTime" tag.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()

        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()

        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Adds plain equality on Mod_BY for any non-blank text.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Contains test on Mod_BY with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Startswith test on Mod_BY, flagged True like the other pattern operators.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an EndsWith test on Mod_BY, also flagged True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds equality with the trailing True, the form that the "ENC" code also produces.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same code table as the other text dispatchers. An empty or Nothing code gives plain
    ''' equality on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = "") Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
            ElseIf (QueryOption = "EW") Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = "") Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an IN test on Mod_BY. A Nothing list throws at Count rather than being skipped.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Mod_BY"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds the Mod_BY null test using the String.Empty placeholder value.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()

        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()

        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Activ_YN is filtered as free text. The value is not limited to any set of letters, so any
    ''' non-blank string becomes an equality test.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Contains test on Activ_YN with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Startswith test on Activ_YN, flagged True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an EndsWith test on Activ_YN, flagged True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds equality with the trailing True, so it differs from Activ_YN Equals only by that flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' For example, ("Y", "") adds Activ_YN = "Y" through the plain-equality branch, because an
    ''' empty code is matched together with "E".
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = "") Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf (QueryOption = "EW") Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = "") Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an IN test on Activ_YN, such as {"Y", "N"}. The strings are passed unchanged.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Activ_YN"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds the Activ_YN null test with the "String" tag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()

        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()

        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Store_ID is tagged "String", not "Decimal", so it skips the numeric and zero checks used by
    ''' the other ID setters. For example, "0" is accepted here as an equality value.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Store_ID", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Contains test on Store_ID, flagged True, so partial identifiers can be searched.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Store_ID", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Startswith test on Store_ID, flagged True.
    ''' </summary>
    Public Sub SetWhere_Store_ID_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Store_ID", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an EndsWith test on Store_ID, flagged True.
    ''' </summary>
    Public Sub SetWhere_Store_ID_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Store_ID", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Store_ID equality with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Store_ID_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Store_ID", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches by option code like the other text columns. "ENC" gives the flagged equality, and
    ''' an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Store_ID(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Store_ID", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = "") Then
                Me.m_DataQuery.AddCriteria("Store_ID", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                Me.m_DataQuery.AddCriteria("Store_ID", value, "String", DataqueryOps.Startswith, True)
            ElseIf (QueryOption = "EW") Then
                Me.m_DataQuery.AddCriteria("Store_ID", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = "") Then
                Me.m_DataQuery.AddCriteria("Store_ID", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an IN test on Store_ID with the caller's strings as they are.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Store_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds the Store_ID null test with the "String" tag, unlike the "Decimal" tag used for the
    ''' numeric ID columns.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()

        Me.m_DataQuery.AddCriteria("Store_ID", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Store_ID_IsNotNull()

        Me.m_DataQuery.AddCriteria("Store_ID", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Adds plain equality on Default_YN for any non-blank text.
    ''' </summary>
    Public Sub SetWhere_Default_YN_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Contains test on Default_YN with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Default_YN_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Startswith test on Default_YN, flagged True.
    ''' </summary>
    Public Sub SetWhere_Default_YN_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an EndsWith test on Default_YN, flagged True.
    ''' </summary>
    Public Sub SetWhere_Default_YN_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Default_YN equality with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Default_YN_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' A blank value stops before the option code is examined, so ("", "C") adds nothing, whatever
    ''' the code.
    ''' </summary>
    Public Sub SetWhere_Default_YN(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = "") Then
                Me.m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                Me.m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf (QueryOption = "EW") Then
                Me.m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = "") Then
                Me.m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an IN test on Default_YN. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Default_YN_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Default_YN"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds the Default_YN null test with the "String" tag.
    ''' </summary>
    Public Sub SetWhere_Default_YN_IsNull()

        Me.m_DataQuery.AddCriteria("Default_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Default_YN_IsNotNull()

        Me.m_DataQuery.AddCriteria("Default_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Adds plain equality on Required_YN after the shared non-blank check.
    ''' </summary>
    Public Sub SetWhere_Required_YN_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Required_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Contains test on Required_YN with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Required_YN_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Required_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Startswith test on Required_YN, flagged True.
    ''' </summary>
    Public Sub SetWhere_Required_YN_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Required_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an EndsWith test on Required_YN, flagged True.
    ''' </summary>
    Public Sub SetWhere_Required_YN_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Required_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Required_YN equality carrying the True flag.
    ''' </summary>
    Public Sub SetWhere_Required_YN_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Required_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same option-code table as the other text dispatchers. For example, ("N", "EW") adds
    ''' an EndsWith "N" test on Required_YN.
    ''' </summary>
    Public Sub SetWhere_Required_YN(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Required_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = "") Then
                Me.m_DataQuery.AddCriteria("Required_YN", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                Me.m_DataQuery.AddCriteria("Required_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf (QueryOption = "EW") Then
                Me.m_DataQuery.AddCriteria("Required_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = "") Then
                Me.m_DataQuery.AddCriteria("Required_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an IN test on Required_YN with the list as given.
    ''' </summary>
    Public Sub SetWhere_Required_YN_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Required_YN"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds the Required_YN null test with the String.Empty placeholder value.
    ''' </summary>
    Public Sub SetWhere_Required_YN_IsNull()

        Me.m_DataQuery.AddCriteria("Required_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Required_YN_IsNotNull()

        Me.m_DataQuery.AddCriteria("Required_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Adds plain equality on Multi_Select_YN for any non-blank text.
    ''' </summary>
    Public Sub SetWhere_Multi_Select_YN_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Multi_Select_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Contains test on Multi_Select_YN with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Multi_Select_YN_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Multi_Select_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Startswith test on Multi_Select_YN, flagged True.
    ''' </summary>
    Public Sub SetWhere_Multi_Select_YN_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Multi_Select_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an EndsWith test on Multi_Select_YN, flagged True.
    ''' </summary>
    Public Sub SetWhere_Multi_Select_YN_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Multi_Select_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Multi_Select_YN equality with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Multi_Select_YN_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Multi_Select_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches by option code. Codes are compared exactly as written, so "sw" does not match
    ''' "SW".
    ''' </summary>
    Public Sub SetWhere_Multi_Select_YN(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Multi_Select_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = "") Then
                Me.m_DataQuery.AddCriteria("Multi_Select_YN", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                Me.m_DataQuery.AddCriteria("Multi_Select_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf (QueryOption = "EW") Then
                Me.m_DataQuery.AddCriteria("Multi_Select_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = "") Then
                Me.m_DataQuery.AddCriteria("Multi_Select_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an IN test on Multi_Select_YN. A Nothing list throws at Count.
    ''' </summary>
    Public Sub SetWhere_Multi_Select_YN_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Multi_Select_YN"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds the Multi_Select_YN null test with the "String" tag.
    ''' </summary>
    Public Sub SetWhere_Multi_Select_YN_IsNull()

        Me.m_DataQuery.AddCriteria("Multi_Select_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Multi_Select_YN_IsNotNull()

        Me.m_DataQuery.AddCriteria("Multi_Select_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Default_Qty_NR equality skips zero. "2" adds Default_Qty_NR = 2D, while "0" adds nothing, so
    ''' a zero default quantity needs IN_List or a null test instead.
    ''' </summary>
    Public Sub SetWhere_Default_Qty_NR_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                Me.m_DataQuery.AddCriteria("Default_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The greater-than bound on Default_Qty_NR allows zero; for example, "0" adds Default_Qty_NR
    ''' &gt; "0".
    ''' </summary>
    Public Sub SetWhere_Default_Qty_NR_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                Me.m_DataQuery.AddCriteria("Default_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an IN test on Default_Qty_NR with unconverted string members.
    ''' </summary>
    Public Sub SetWhere_Default_Qty_NR_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Default_Qty_NR"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds the Default_Qty_NR null test with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Default_Qty_NR_IsNull()

        Me.m_DataQuery.AddCriteria("Default_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Default_Qty_NR_IsNotNull()

        Me.m_DataQuery.AddCriteria("Default_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Negative amounts pass the zero check. "-1.25" gives CDbl -1.25, which is not 0, so
    ''' CDec(-1.25) is added. Only an exact zero such as "0" or "0.00" is skipped.
    ''' </summary>
    Public Sub SetWhere_Adjust_Price_NR_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                Me.m_DataQuery.AddCriteria("Adjust_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The greater-than bound on Adjust_Price_NR accepts zero and negatives, and the value is kept
    ''' as the caller's string.
    ''' </summary>
    Public Sub SetWhere_Adjust_Price_NR_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                Me.m_DataQuery.AddCriteria("Adjust_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an IN test on Adjust_Price_NR. Because the entries are not checked, "0" can be listed
    ''' here even though Equals rejects it.
    ''' </summary>
    Public Sub SetWhere_Adjust_Price_NR_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Adjust_Price_NR"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds the Adjust_Price_NR null test with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Adjust_Price_NR_IsNull()

        Me.m_DataQuery.AddCriteria("Adjust_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Adjust_Price_NR_IsNotNull()

        Me.m_DataQuery.AddCriteria("Adjust_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Adds plain equality on Options_Value_Name_TX, with the untrimmed value.
    ''' </summary>
    Public Sub SetWhere_Options_Value_Name_TX_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Options_Value_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Contains test on Options_Value_Name_TX with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Options_Value_Name_TX_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Options_Value_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Startswith test on Options_Value_Name_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Options_Value_Name_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Options_Value_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an EndsWith test on Options_Value_Name_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Options_Value_Name_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Options_Value_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an Options_Value_Name_TX equality with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Options_Value_Name_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Options_Value_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same code table as the other text dispatchers. "C" adds Contains, and an empty or
    ''' Nothing code adds plain equality on the name column.
    ''' </summary>
    Public Sub SetWhere_Options_Value_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Options_Value_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = "") Then
                Me.m_DataQuery.AddCriteria("Options_Value_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                Me.m_DataQuery.AddCriteria("Options_Value_Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf (QueryOption = "EW") Then
                Me.m_DataQuery.AddCriteria("Options_Value_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = "") Then
                Me.m_DataQuery.AddCriteria("Options_Value_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an IN test on Options_Value_Name_TX with the strings exactly as supplied.
    ''' </summary>
    Public Sub SetWhere_Options_Value_Name_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Options_Value_Name_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds the Options_Value_Name_TX null test with the "String" tag.
    ''' </summary>
    Public Sub SetWhere_Options_Value_Name_TX_IsNull()

        Me.m_DataQuery.AddCriteria("Options_Value_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Options_Value_Name_TX_IsNotNull()

        Me.m_DataQuery.AddCriteria("Options_Value_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Adds plain equality on Options_Category_Name_TX for any non-blank text.
    ''' </summary>
    Public Sub SetWhere_Options_Category_Name_TX_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Contains test on Options_Category_Name_TX with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Options_Category_Name_TX_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Startswith test on Options_Category_Name_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Options_Category_Name_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an EndsWith test on Options_Category_Name_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Options_Category_Name_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an Options_Category_Name_TX equality with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Options_Category_Name_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches by option code. Each accepted code adds exactly one criterion, and an
    ''' unrecognised code adds none.
    ''' </summary>
    Public Sub SetWhere_Options_Category_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = "") Then
                Me.m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                Me.m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf (QueryOption = "EW") Then
                Me.m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = "") Then
                Me.m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an IN test on Options_Category_Name_TX. An empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Options_Category_Name_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Options_Category_Name_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds the Options_Category_Name_TX null test with the String.Empty placeholder value.
    ''' </summary>
    Public Sub SetWhere_Options_Category_Name_TX_IsNull()

        Me.m_DataQuery.AddCriteria("Options_Category_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Options_Category_Name_TX_IsNotNull()

        Me.m_DataQuery.AddCriteria("Options_Category_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Options_Item_ID equality follows the numeric ID rules. "9" adds 9D, while blank, non-numeric
    ''' or zero input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Options_Item_ID_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                Me.m_DataQuery.AddCriteria("Options_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The greater-than bound on Options_Item_ID accepts zero and keeps the original string.
    ''' </summary>
    Public Sub SetWhere_Options_Item_ID_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                Me.m_DataQuery.AddCriteria("Options_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an IN test on Options_Item_ID with unchecked string members.
    ''' </summary>
    Public Sub SetWhere_Options_Item_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Options_Item_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds the Options_Item_ID null test with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Options_Item_ID_IsNull()

        Me.m_DataQuery.AddCriteria("Options_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Options_Item_ID_IsNotNull()

        Me.m_DataQuery.AddCriteria("Options_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Adds plain equality on Show_On_POS_YN for any non-blank text.
    ''' </summary>
    Public Sub SetWhere_Show_On_POS_YN_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Contains test on Show_On_POS_YN with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Show_On_POS_YN_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Startswith test on Show_On_POS_YN, flagged True.
    ''' </summary>
    Public Sub SetWhere_Show_On_POS_YN_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an EndsWith test on Show_On_POS_YN, flagged True.
    ''' </summary>
    Public Sub SetWhere_Show_On_POS_YN_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Show_On_POS_YN equality with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Show_On_POS_YN_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches by option code like every other text column. ("Y", "ENC") adds the flagged
    ''' equality, and ("Y", "E") adds the plain one.
    ''' </summary>
    Public Sub SetWhere_Show_On_POS_YN(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = "") Then
                Me.m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                Me.m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf (QueryOption = "EW") Then
                Me.m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = "") Then
                Me.m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an IN test on Show_On_POS_YN with the list as given. A Nothing list throws at Count.
    ''' </summary>
    Public Sub SetWhere_Show_On_POS_YN_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Show_On_POS_YN"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds the Show_On_POS_YN null test with the "String" tag.
    ''' </summary>
    Public Sub SetWhere_Show_On_POS_YN_IsNull()

        Me.m_DataQuery.AddCriteria("Show_On_POS_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds the not-null test. Like every null-state setter here, it takes no input and always adds
    ''' its criterion.
    ''' </summary>
    Public Sub SetWhere_Show_On_POS_YN_IsNotNull()

        Me.m_DataQuery.AddCriteria("Show_On_POS_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

End Class
