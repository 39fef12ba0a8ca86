' Turns loosely typed search inputs into filter criteria on the invoice detail DataQuery inherited
' from BaseQueryHelper, one column per setter. Each SetWhere method first checks its input: text
' must be non-blank, numeric or parseable as a date, and a list must be non-empty. When the check
' fails the method silently does nothing, so an unused search field leaves its column unfiltered.
' Qualifying input reaches the query in one of two ways: a single AddCriteria call carrying column
' name, value, a type name of 'Decimal', 'DateTime' or 'String', and an operator; or a criterion
' taken from NewQueryCriteria and set field by field, for IN lists, ranges, truncated dates and
' bracketed pairs. Nothing here runs the query or returns a value, so callers combine filters by
' calling several setters on one helper.
Imports GalriVik
''' <summary>
''' Numeric columns get Equals, GreaterThan, IN-list and null-test setters. Date columns get Equals,
''' a Between range in two overloads, a truncated-date match, GreaterThan, LessThan and null tests.
''' Text columns get exact, pattern and flagged matches, a dispatcher driven by a short option code,
''' an IN list and null tests. Three extra setters at the top cover an alternate Invoice_ID list, a
''' status exclusion list and a status-or-null group.
''' </summary>
Public Class InvoiceDtlQueryHelper
    Inherits BaseQueryHelper


    ''' <summary>
    ''' Restricts Invoice_ID to the given ids, with the same effect as SetWhere_Invoice_ID_IN_List
    ''' further down; only the parameter name differs. ids must not be Nothing, because Count is
    ''' read before any other check.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_IN_List2(ByVal ids As List(Of String))

        ' With zero ids no criterion is requested at all, so Invoice_ID is left unrestricted
        ' instead of matching nothing. A caller that wants an empty result for an empty selection
        ' has to handle that before calling.
        If ids.Count > 0 Then
            ' The criterion comes from the query through the base class's DataQuery property and
            ' is then only configured; no AddCriteria call follows, so column, operator and values
            ' all have to be set on this same object.
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Invoice_ID"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            ' The ids go in as strings even though the other Invoice_ID setters type the column as
            ' 'Decimal'. This criterion gets no DataType.
            qryCrtra.StaticInValues = ids
        End If

    End Sub


    ''' <summary>
    ''' Excludes rows whose Ref_Invoice_Sts_CD is one of values; with two codes in the list, only
    ''' rows whose code is neither remain. An empty list excludes nothing, and a Nothing list throws
    ''' at the Count check.
    ''' </summary>
    Public Sub SetWhere_Ref_Invoice_Sts_CD_NOT_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Ref_Invoice_Sts_CD"
            qryCrtra.colname = colname
            ' Mirror image of SetWhere_Ref_Invoice_Sts_CD_IN_List for this same column: same list
            ' property, but NotInQuery instead of InQuery, the only use of that operator in this
            ' helper.
            qryCrtra.op = GalriVik.DataqueryOps.NotInQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Keeps rows whose Ref_Kitchen_Status_CD equals value or is null, by creating two criteria
    ''' bracketed as one group. A blank or whitespace-only value creates neither, leaving kitchen
    ''' status unfiltered; otherwise value is stored untrimmed, because Trim only feeds the
    ''' emptiness test.
    ''' </summary>
    Public Sub SetWhere_Ref_Kitchen_Status_CD_EqualsOrNULL(ByVal value As String)
        ' AndAlso short-circuits, so value.Trim is never called on Nothing; with the
        ' non-short-circuiting And this guard would throw for a Nothing argument. Every text guard
        ' below relies on the same ordering.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            ' The equality side compares against value exactly as passed, and no DataType is set
            ' on it.
            qryCrtra.value = value
            qryCrtra.colname = "Ref_Kitchen_Status_CD"
            qryCrtra.op = GalriVik.DataqueryOps._Equals
            ' StartParen here and EndParen on qryCrtra2 open and close the group. The two
            ' NewQueryCriteria calls come one right after the other, and in this order, so the
            ' opening marker precedes the closing one.
            qryCrtra.StartParen = True

            ' The opening criterion carries _Or and the closing one carries _And, so inside the
            ' brackets the equality and the null test are alternatives.
            qryCrtra.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or

            Dim qryCrtra2 As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            qryCrtra2.colname = "Ref_Kitchen_Status_CD"
            ' The null side has no value; only column, operator, the closing parenthesis and its
            ' connector are set.
            qryCrtra2.op = GalriVik.DataqueryOps.IsNull
            qryCrtra2.EndParen = True
            qryCrtra2.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._And

        End If
    End Sub

    ''' <summary>
    ''' Adds an exact Invoice_Dtl_ID match only for non-blank numeric text other than zero. For
    ''' example, '15' passes every test and CDec turns it into the Decimal 15. '0' or '0.00' stop at
    ''' value &lt;&gt; 0, 'abc' stops at IsNumeric, and blank text stops at the Trim test; each of
    ''' these adds nothing.
    ''' </summary>
    Public Sub SetWhere_Invoice_Dtl_ID_Equals(ByVal value As String)
        ' value <> 0 compares text with a number, so VB converts the text to Double; IsNumeric
        ' runs first, which keeps that conversion from failing. Negative text such as '-3' passes,
        ' since only zero is excluded.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            ' CDec parses with the current culture's number format, so the decimal separator
            ' expected in value depends on the machine's regional settings.
            m_DataQuery.AddCriteria("Invoice_Dtl_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds Invoice_Dtl_ID greater than value for any non-blank numeric text, zero included. So '0'
    ''' yields a greater-than-zero filter, where the Equals setter would have dropped it.
    ''' </summary>
    Public Sub SetWhere_Invoice_Dtl_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The text itself is passed rather than CDec(value): for '7' the criterion receives
            ' the string '7' along with the type name 'Decimal'.
            m_DataQuery.AddCriteria("Invoice_Dtl_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Invoice_Dtl_ID from a list of strings. No element is checked for being numeric
    ''' here, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Invoice_Dtl_ID_IN_List(ByVal values As List(Of String))

        ' Count is read first, so values may be empty but never Nothing.
        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Invoice_Dtl_ID"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Takes no input, so every call passes a null test for Invoice_Dtl_ID; the 'Decimal' type name
    ''' matches the column's other setters.
    ''' </summary>
    Public Sub SetWhere_Invoice_Dtl_ID_IsNull()
        m_DataQuery.AddCriteria("Invoice_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Unconditional like SetWhere_Invoice_Dtl_ID_IsNull, and typed 'Decimal' the same way.
    ''' </summary>
    Public Sub SetWhere_Invoice_Dtl_ID_IsNotNull()
        m_DataQuery.AddCriteria("Invoice_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same three checks as the Invoice_Dtl_ID Equals setter: '512' becomes Decimal 512, while
    ''' blank, non-numeric or zero text adds no Invoice_ID filter.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Invoice_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Numeric text, zero included, gives an Invoice_ID greater-than filter; '500' is passed as the
    ''' text '500', not converted.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Invoice_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Same criterion shape as SetWhere_Invoice_ID_IN_List2 at the top. An empty list leaves
    ''' Invoice_ID unrestricted; a Nothing list throws at Count.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Invoice_ID"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Unconditional null test on Invoice_ID, typed 'Decimal' like the column's value setters.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_IsNull()
        m_DataQuery.AddCriteria("Invoice_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Invoice_ID_IsNotNull()
        m_DataQuery.AddCriteria("Invoice_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' '88' becomes Decimal 88. Zero is the one numeric value rejected, so an Item_ID of 0 cannot
    ''' be matched through this setter.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero passes here, so '0' gives Item_ID greater than zero; the bound is passed as text.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Matches Item_ID against the listed strings. Elements are not validated, so a non-numeric
    ''' entry reaches the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Item_ID"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Item_ID, with no input to check.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Fractional text such as '1.5' passes IsNumeric and CDec and becomes 1.5. An ordered quantity
    ''' of zero cannot be matched, because '0' fails value &lt;&gt; 0.
    ''' </summary>
    Public Sub SetWhere_Order_Qty_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Order_Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero is allowed as a bound here, giving Order_Qty_NR greater than zero; negative text such
    ''' as '-2' is allowed too.
    ''' </summary>
    Public Sub SetWhere_Order_Qty_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Order_Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN filter over quantities given as strings. No numeric conversion happens here, so '2' and
    ''' '2.0' are two different list entries when they reach the query.
    ''' </summary>
    Public Sub SetWhere_Order_Qty_NR_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Order_Qty_NR"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Order_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Order_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Order_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Order_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Surrounding spaces are tolerated: ' 3 ' is not blank after Trim, passes IsNumeric and CDec,
    ''' and matches 3. Text made only of spaces is skipped.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Any numeric text works as the lower bound, including '-1'; nothing here clamps the bound to
    ''' zero or above.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Qty_NR from string values; an empty list adds no filter.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Qty_NR"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' '19.9' and '19.90' both pass CDec and yield Decimals that compare equal, so either text
    ''' gives the same exact Amnt_NR filter. '0' is skipped, so a zero amount cannot be searched
    ''' here.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' '100' gives Amnt_NR greater than 100. '0' is accepted and gives a greater-than-zero filter.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' List of amounts as strings. An empty list means no amount filter, and a Nothing list throws
    ''' at Count.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Amnt_NR"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric location key, separate from the text column Location further down. '4' becomes 4;
    ''' blank or zero input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Location_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Location_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Numeric lower bound on Location_ID, passed as text; zero is accepted.
    ''' </summary>
    Public Sub SetWhere_Location_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Location_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Location_ID; values must not be Nothing, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Location_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Location_ID"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Location_ID_IsNull()
        m_DataQuery.AddCriteria("Location_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Location_ID_IsNotNull()
        m_DataQuery.AddCriteria("Location_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Creat_DT match. IsDate checks the text and CDate converts it, both by the current
    ''' culture, so the same text can parse to different dates under different regional settings. No
    ''' truncation is requested; SetWhere_Creat_DT_DateTrunc is the variant that sets it.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Convenience overload: forwards with TruncDateField True, so a two-argument call always asks
    ''' for truncated dates.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Picks one of three outcomes. If both texts are valid dates, it adds a Between criterion from
    ''' StartValue to EndValue. If only StartValue is valid (EndValue blank, Nothing or unparsable),
    ''' it adds an equality on StartValue. If StartValue is blank or not a date, it adds nothing,
    ''' even when EndValue is valid, so a range with only an end bound cannot be set here.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' The blank test looks at StartValue only; whether EndValue counts is decided by IsDate
        ' below.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then

            ' IsDate(Nothing) is False, so a missing EndValue drops to the single-date branch
            ' instead of throwing.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qryCrtra As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                qryCrtra.colname = "Creat_DT"
                qryCrtra.value = CDate(StartValue)
                ' The two bounds are stored in the order given; a StartValue later than EndValue
                ' is not swapped.
                qryCrtra.Endvalue = CDate(EndValue)
                qryCrtra.op = GalriVik.DataqueryOps.Between
                ' TruncDateField is whatever the caller passed, True when called through the
                ' two-argument overload.
                qryCrtra.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then
                ' Single-date branch: the range collapses to an equality on StartValue with the
                ' same TruncDate choice. DataType is set to 'DateTime' here, which the Between
                ' branch does not set.
                Dim qryCrtra As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                qryCrtra.colname = "Creat_DT"
                qryCrtra.value = CDate(StartValue)
                qryCrtra.op = GalriVik.DataqueryOps._Equals
                qryCrtra.TruncDate = TruncDateField
                qryCrtra.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality on one date with TruncDate forced True. It produces the same settings as
    ''' SetWhere_Creat_DT_Range(value, Nothing): IsDate(Nothing) is False, so that call takes the
    ''' single-date branch with the default True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qryCrtra.colname = "Creat_DT"
            qryCrtra.value = CDate(value)
            qryCrtra.op = GalriVik.DataqueryOps._Equals
            qryCrtra.TruncDate = True
            qryCrtra.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date, so there is no parsing or blank check. Date is a value type, so an argument
    ''' left at its default value is still passed as the bound.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Upper-bound counterpart of SetWhere_Creat_DT_GreaterThan, also unchecked, and with no
    ''' TruncDate set.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test on Creat_DT; unlike the value setters it needs no input.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Creat_BY match without the trailing flag that EqualsNoCase passes. A whitespace-only
    ''' value is skipped, but ' ab ' is passed with its spaces.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Creat_BY. This and the other pattern setters pass True as the fifth
    ''' AddCriteria argument, the same flag that separates EqualsNoCase from Equals.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Creat_BY, also with the trailing True flag; the prefix is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Creat_BY, with the same flag and the same blank rule as the other pattern
    ''' setters.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same operator as SetWhere_Creat_BY_Equals; the trailing True is the only difference between
    ''' the two calls.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Chooses a match style from a short code: 'C' contains, 'E' equals, 'SW' starts with, 'EW'
    ''' ends with, and 'ENC' equals with the trailing True flag. Codes are compared with VB's =
    ''' operator, which treats Nothing as an empty string and, under the default Option Compare
    ''' Binary, is case-sensitive. So 'c', or any other unlisted code, adds no criterion at all.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Reached for 'E', for an empty code, and for a Nothing code, because this branch
                ' is tested before the 'ENC' one.
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' 'ENC' yields the flagged equality, the same call SetWhere_Creat_BY_EqualsNoCase
                ' makes.
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Matches any listed Creat_BY value. The strings are passed as given, with no trimming or case
    ''' handling here.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Creat_BY"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Creat_BY, needing no input.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Mod_DT match from text. Text that IsDate rejects adds nothing, and CDate is only
    ''' reached after IsDate accepts it.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Forwards with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same three outcomes as the Creat_DT range: Between when both texts parse, equality on
    ''' StartValue when only it parses, nothing when StartValue is blank or unparsable. For example,
    ''' a valid start with an empty end gives an equality on the start date, because the empty end
    ''' fails IsDate.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then

            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qryCrtra As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                qryCrtra.colname = "Mod_DT"
                qryCrtra.value = CDate(StartValue)
                ' Bounds are kept in caller order; nothing checks that EndValue is not earlier
                ' than StartValue.
                qryCrtra.Endvalue = CDate(EndValue)
                qryCrtra.op = GalriVik.DataqueryOps.Between
                qryCrtra.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then
                ' Single-date fallback, with DataType set explicitly, unlike the Between branch.
                Dim qryCrtra As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                qryCrtra.colname = "Mod_DT"
                qryCrtra.value = CDate(StartValue)
                qryCrtra.op = GalriVik.DataqueryOps._Equals
                qryCrtra.TruncDate = TruncDateField
                qryCrtra.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gives the same criterion as SetWhere_Mod_DT_Range(value, Nothing): an equality on one date
    ''' with TruncDate True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qryCrtra.colname = "Mod_DT"
            qryCrtra.value = CDate(value)
            qryCrtra.op = GalriVik.DataqueryOps._Equals
            qryCrtra.TruncDate = True
            qryCrtra.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Date-typed bound, so no parsing or blank check happens; the default Date value is passed
    ''' like any other.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Upper bound on Mod_DT from a Date argument; no TruncDate is set.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Mod_BY match; Trim only decides blankness, and the value itself goes through
    ''' untrimmed.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Mod_BY with the trailing True flag; the search text is passed exactly as
    ''' received.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Mod_BY with the same True flag as the other pattern setters.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Mod_BY; a whitespace-only suffix is rejected by the Trim test.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Mod_BY_Equals only by the fifth AddCriteria argument True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven variant for Mod_BY using the codes 'C', 'E', 'SW', 'EW' and 'ENC'. A blank or
    ''' Nothing code falls to plain equality. An unrecognised code silently adds nothing, so a
    ''' mistyped 'Sw' leaves Mod_BY unfiltered.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Taken by 'E' and by an empty or Nothing code.
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on Mod_BY; Nothing throws at Count, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Mod_BY"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Activ_YN is handled as ordinary text: any non-blank string is accepted, so 'Y', 'y' or 'Yes'
    ''' are passed unchanged, and no check on the allowed letters happens here.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on a flag column works as on any text column, with the same trailing True flag as
    ''' the other pattern setters.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Activ_YN; the value is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Activ_YN, with the same blank rule.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same as SetWhere_Activ_YN_Equals except for the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Activ_YN. For example, ('Y', 'SW') adds a starts-with criterion, ('Y',
    ''' Nothing) an exact one, and ('Y', 'X') nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Plain equality, the default when QueryOption is empty or Nothing.
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on Activ_YN, for example a list holding 'Y' and 'N'; an empty list adds no filter.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Activ_YN"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Style_TX match; whitespace-only input is skipped by the Trim test.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Style_TX with the True flag; the value is untrimmed, so a trailing space
    ''' becomes part of the searched text.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Style_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Style_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Style_TX, the same operator as the plain Equals setter.
    ''' </summary>
    Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Style_TX. Codes are matched exactly, so a lower-case 'sw' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on Style_TX from strings; values must not be Nothing.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Style_TX"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Style_TX_IsNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Style_TX_IsNotNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Size_TX match. This is a separate column from Size, which has its own setters further
    ''' down.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Size_TX, flagged True like every pattern setter here.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Size_TX; blank text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Size_TX; blank text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Size_TX. For example, ('XL', 'EW') adds an ends-with criterion, and ('XL',
    ''' '') the plain equality.
    ''' </summary>
    Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on Size_TX; an empty list leaves Size_TX unfiltered.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Size_TX"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Size_TX_IsNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Size_TX_IsNotNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on the column named Size, distinct from Size_TX above, though both are typed
    ''' 'String'.
    ''' </summary>
    Public Sub SetWhere_Size_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Size with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Size_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Size.
    ''' </summary>
    Public Sub SetWhere_Size_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Size.
    ''' </summary>
    Public Sub SetWhere_Size_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Size.
    ''' </summary>
    Public Sub SetWhere_Size_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Size with the same five codes. Any other code, including one with surrounding
    ''' spaces such as ' C', adds nothing.
    ''' </summary>
    Public Sub SetWhere_Size(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Size", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Size", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Size", value, "String", GalriVik.DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Size", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Size", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on Size; Nothing throws at Count.
    ''' </summary>
    Public Sub SetWhere_Size_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Size"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Size_IsNull()
        m_DataQuery.AddCriteria("Size", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Size_IsNotNull()
        m_DataQuery.AddCriteria("Size", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Unit_Name_TX match; input is checked only for blankness.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Unit_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Unit_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Unit_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Unit_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Unit_Name_TX; an empty code gives plain equality.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on Unit_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Unit_Name_TX"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Unit_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Unit_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Mfg_ID match. '12' becomes 12; blank, non-numeric or zero input is skipped, so Mfg_ID
    ''' 0 cannot be matched here.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Mfg_ID lower bound passed as text; '0' is accepted.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list on Mfg_ID from strings; the elements are not checked for being numeric.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Mfg_ID"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Mfg_ID, typed 'Decimal'.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IsNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mfg_ID_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Color_ID match under the numeric rule: numeric and non-zero, converted with CDec.
    ''' </summary>
    Public Sub SetWhere_Color_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Color_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Color_ID lower bound as text, with zero and negatives accepted.
    ''' </summary>
    Public Sub SetWhere_Color_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Color_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list on Color_ID; an empty list adds no filter.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Color_ID"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Color_ID.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IsNull()
        m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Color_ID_IsNotNull()
        m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Ref_Custom_ID match. '0' is skipped like every zero in the numeric Equals setters.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Ref_Custom_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Ref_Custom_ID lower bound passed as text.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ref_Custom_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list on Ref_Custom_ID.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Ref_Custom_ID"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Ref_Custom_ID_IsNull()
        m_DataQuery.AddCriteria("Ref_Custom_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Custom_ID_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Custom_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Name_TX match; the Trim test rejects whitespace-only input but does not alter what is
    ''' passed.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Name_TX. The value is checked for blankness before QueryOption is looked at,
    ''' so a blank value adds nothing whatever the code.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on Name_TX from strings.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Name_TX"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Vendor_Name_TX match.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Vendor_Name_TX with the True flag; an input of 'ab' becomes a
    ''' contains-'ab' criterion.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Vendor_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Vendor_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Vendor_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Vendor_Name_TX; 'SW' and 'EW' are two-letter codes, so 'S' alone matches none
    ''' of them and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
        End If
    End Sub

    ''' <summary>
    ''' IN list on Vendor_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Vendor_Name_TX"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Vendor_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Color_Name_TX match, the text counterpart to the numeric Color_ID setters.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Color_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Color_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Color_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Color_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Color_Name_TX; the flagged 'ENC' and the unflagged 'E' differ only in the
    ''' trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on Color_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Color_Name_TX"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Color_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Color_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Color_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Color_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' ItemNum is typed 'String' and is not checked with IsNumeric, so '00123' and '123' are passed
    ''' as different values.
    ''' </summary>
    Public Sub SetWhere_ItemNum_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on ItemNum, which lets part of an item number be searched.
    ''' </summary>
    Public Sub SetWhere_ItemNum_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on ItemNum; '12' is passed as the text '12'.
    ''' </summary>
    Public Sub SetWhere_ItemNum_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on ItemNum.
    ''' </summary>
    Public Sub SetWhere_ItemNum_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on ItemNum.
    ''' </summary>
    Public Sub SetWhere_ItemNum_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for ItemNum with the shared five codes.
    ''' </summary>
    Public Sub SetWhere_ItemNum(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on ItemNum; the strings are not normalized, so leading zeros are kept.
    ''' </summary>
    Public Sub SetWhere_ItemNum_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "ItemNum"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_ItemNum_IsNull()
        m_DataQuery.AddCriteria("ItemNum", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_ItemNum_IsNotNull()
        m_DataQuery.AddCriteria("ItemNum", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Despite its name, Ref_Unit_CD is handled as Decimal: the text must be numeric and non-zero,
    ''' and CDec converts it.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Ref_Unit_CD", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Ref_Unit_CD lower bound as text, with zero accepted.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list on Ref_Unit_CD; the values stay strings.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Ref_Unit_CD"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Ref_Unit_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Unit_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact CustomFieldTX match.
    ''' </summary>
    Public Sub SetWhere_CustomFieldTX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("CustomFieldTX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on CustomFieldTX with the True flag.
    ''' </summary>
    Public Sub SetWhere_CustomFieldTX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("CustomFieldTX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on CustomFieldTX.
    ''' </summary>
    Public Sub SetWhere_CustomFieldTX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("CustomFieldTX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on CustomFieldTX.
    ''' </summary>
    Public Sub SetWhere_CustomFieldTX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("CustomFieldTX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on CustomFieldTX.
    ''' </summary>
    Public Sub SetWhere_CustomFieldTX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("CustomFieldTX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for CustomFieldTX; an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_CustomFieldTX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("CustomFieldTX", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("CustomFieldTX", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("CustomFieldTX", value, "String", GalriVik.DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("CustomFieldTX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("CustomFieldTX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on CustomFieldTX.
    ''' </summary>
    Public Sub SetWhere_CustomFieldTX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "CustomFieldTX"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_CustomFieldTX_IsNull()
        m_DataQuery.AddCriteria("CustomFieldTX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_CustomFieldTX_IsNotNull()
        m_DataQuery.AddCriteria("CustomFieldTX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on the text column Location, separate from the numeric Location_ID above; '4'
    ''' here is compared as text.
    ''' </summary>
    Public Sub SetWhere_Location_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Location", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Location.
    ''' </summary>
    Public Sub SetWhere_Location_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Location", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Location.
    ''' </summary>
    Public Sub SetWhere_Location_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Location", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Location.
    ''' </summary>
    Public Sub SetWhere_Location_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Location", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Location.
    ''' </summary>
    Public Sub SetWhere_Location_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Location", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Location with the shared five codes.
    ''' </summary>
    Public Sub SetWhere_Location(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Location", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Location", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Location", value, "String", GalriVik.DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Location", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Location", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on Location.
    ''' </summary>
    Public Sub SetWhere_Location_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Location"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Location_IsNull()
        m_DataQuery.AddCriteria("Location", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Location_IsNotNull()
        m_DataQuery.AddCriteria("Location", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Tax_YN is plain text here, so no Y or N check is made on value.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Tax_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Tax_YN.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Tax_YN.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Tax_YN.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Tax_YN; ('N', 'E') gives a plain equality on 'N'.
    ''' </summary>
    Public Sub SetWhere_Tax_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on Tax_YN.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Tax_YN"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Tax_YN_IsNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Tax_YN_IsNotNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Item_Name_TX match.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Item_Name_TX, untrimmed.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Item_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Item_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Item_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Item_Name_TX with the shared five codes.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on Item_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Item_Name_TX"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Item_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Item_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Item_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Serial_TX match; serial text is passed as typed, spaces included.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Serial_TX.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Serial_TX.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Serial_TX.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Serial_TX.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Serial_TX with the shared five codes.
    ''' </summary>
    Public Sub SetWhere_Serial_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on Serial_TX; an empty list adds no filter.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Serial_TX"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Serial_TX_IsNull()
        m_DataQuery.AddCriteria("Serial_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Serial_TX_IsNotNull()
        m_DataQuery.AddCriteria("Serial_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Custom1_TX match.
    ''' </summary>
    Public Sub SetWhere_Custom1_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Custom1_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Custom1_TX.
    ''' </summary>
    Public Sub SetWhere_Custom1_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Custom1_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Custom1_TX.
    ''' </summary>
    Public Sub SetWhere_Custom1_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Custom1_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Custom1_TX.
    ''' </summary>
    Public Sub SetWhere_Custom1_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Custom1_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Custom1_TX.
    ''' </summary>
    Public Sub SetWhere_Custom1_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Custom1_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Custom1_TX with the shared five codes.
    ''' </summary>
    Public Sub SetWhere_Custom1_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Custom1_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Custom1_TX", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Custom1_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Custom1_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Custom1_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on Custom1_TX.
    ''' </summary>
    Public Sub SetWhere_Custom1_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Custom1_TX"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Custom1_TX_IsNull()
        m_DataQuery.AddCriteria("Custom1_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Custom1_TX_IsNotNull()
        m_DataQuery.AddCriteria("Custom1_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Discountable_YN match, handled as free text.
    ''' </summary>
    Public Sub SetWhere_Discountable_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Discountable_YN.
    ''' </summary>
    Public Sub SetWhere_Discountable_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Discountable_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Discountable_YN.
    ''' </summary>
    Public Sub SetWhere_Discountable_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Discountable_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Discountable_YN.
    ''' </summary>
    Public Sub SetWhere_Discountable_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Discountable_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Discountable_YN.
    ''' </summary>
    Public Sub SetWhere_Discountable_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Discountable_YN with the shared five codes.
    ''' </summary>
    Public Sub SetWhere_Discountable_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Discountable_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Discountable_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Discountable_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on Discountable_YN.
    ''' </summary>
    Public Sub SetWhere_Discountable_YN_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Discountable_YN"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Discountable_YN_IsNull()
        m_DataQuery.AddCriteria("Discountable_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Discountable_YN_IsNotNull()
        m_DataQuery.AddCriteria("Discountable_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Web_Link_ID is typed 'String' despite its name, so there is no numeric or zero check, and
    ''' '0' is a valid search value here.
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Link_ID", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Web_Link_ID.
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Link_ID", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Web_Link_ID.
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Link_ID", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Web_Link_ID.
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Link_ID", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Web_Link_ID.
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Link_ID", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Web_Link_ID with the shared five codes.
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Web_Link_ID", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Web_Link_ID", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Web_Link_ID", value, "String", GalriVik.DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Web_Link_ID", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Web_Link_ID", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on Web_Link_ID.
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Web_Link_ID"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Web_Link_ID_IsNull()
        m_DataQuery.AddCriteria("Web_Link_ID", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Web_Link_ID_IsNotNull()
        m_DataQuery.AddCriteria("Web_Link_ID", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Tax1_ID match. Tax1_ID through Tax6_ID have identical setters differing only in column
    ''' name; each skips zero and non-numeric text.
    ''' </summary>
    Public Sub SetWhere_Tax1_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Tax1_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Tax1_ID lower bound passed as text.
    ''' </summary>
    Public Sub SetWhere_Tax1_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Tax1_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list on Tax1_ID.
    ''' </summary>
    Public Sub SetWhere_Tax1_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Tax1_ID"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Tax1_ID_IsNull()
        m_DataQuery.AddCriteria("Tax1_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Tax1_ID_IsNotNull()
        m_DataQuery.AddCriteria("Tax1_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Tax2_ID match; '0' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Tax2_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Tax2_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Tax2_ID lower bound as text.
    ''' </summary>
    Public Sub SetWhere_Tax2_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Tax2_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list on Tax2_ID.
    ''' </summary>
    Public Sub SetWhere_Tax2_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Tax2_ID"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Tax2_ID_IsNull()
        m_DataQuery.AddCriteria("Tax2_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Tax2_ID_IsNotNull()
        m_DataQuery.AddCriteria("Tax2_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Tax3_ID match, converted with CDec.
    ''' </summary>
    Public Sub SetWhere_Tax3_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Tax3_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Tax3_ID lower bound as text.
    ''' </summary>
    Public Sub SetWhere_Tax3_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Tax3_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list on Tax3_ID.
    ''' </summary>
    Public Sub SetWhere_Tax3_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Tax3_ID"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Tax3_ID_IsNull()
        m_DataQuery.AddCriteria("Tax3_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Tax3_ID_IsNotNull()
        m_DataQuery.AddCriteria("Tax3_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Tax4_ID match, converted with CDec.
    ''' </summary>
    Public Sub SetWhere_Tax4_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Tax4_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Tax4_ID lower bound as text.
    ''' </summary>
    Public Sub SetWhere_Tax4_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Tax4_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list on Tax4_ID.
    ''' </summary>
    Public Sub SetWhere_Tax4_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Tax4_ID"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Tax4_ID_IsNull()
        m_DataQuery.AddCriteria("Tax4_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Tax4_ID_IsNotNull()
        m_DataQuery.AddCriteria("Tax4_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Tax5_ID match, converted with CDec.
    ''' </summary>
    Public Sub SetWhere_Tax5_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Tax5_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Tax5_ID lower bound as text.
    ''' </summary>
    Public Sub SetWhere_Tax5_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Tax5_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list on Tax5_ID.
    ''' </summary>
    Public Sub SetWhere_Tax5_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Tax5_ID"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Tax5_ID_IsNull()
        m_DataQuery.AddCriteria("Tax5_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Tax5_ID_IsNotNull()
        m_DataQuery.AddCriteria("Tax5_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Tax6_ID match, converted with CDec.
    ''' </summary>
    Public Sub SetWhere_Tax6_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Tax6_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Tax6_ID lower bound as text.
    ''' </summary>
    Public Sub SetWhere_Tax6_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Tax6_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list on Tax6_ID.
    ''' </summary>
    Public Sub SetWhere_Tax6_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Tax6_ID"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Tax6_ID_IsNull()
        m_DataQuery.AddCriteria("Tax6_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Tax6_ID_IsNotNull()
        m_DataQuery.AddCriteria("Tax6_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Ref_Discount_ID match; zero is skipped.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Ref_Discount_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Ref_Discount_ID lower bound as text.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ref_Discount_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list on Ref_Discount_ID.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Ref_Discount_ID"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Ref_Discount_ID_IsNull()
        m_DataQuery.AddCriteria("Ref_Discount_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Discount_ID_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Discount_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Note_TX match.
    ''' </summary>
    Public Sub SetWhere_Note_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Note_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Note_TX. The search text is untrimmed, so a trailing space becomes part
    ''' of the searched substring.
    ''' </summary>
    Public Sub SetWhere_Note_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Note_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Note_TX.
    ''' </summary>
    Public Sub SetWhere_Note_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Note_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Note_TX.
    ''' </summary>
    Public Sub SetWhere_Note_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Note_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Note_TX.
    ''' </summary>
    Public Sub SetWhere_Note_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Note_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Note_TX with the shared five codes.
    ''' </summary>
    Public Sub SetWhere_Note_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Note_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Note_TX", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Note_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Note_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Note_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on Note_TX.
    ''' </summary>
    Public Sub SetWhere_Note_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Note_TX"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Note_TX_IsNull()
        m_DataQuery.AddCriteria("Note_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Note_TX_IsNotNull()
        m_DataQuery.AddCriteria("Note_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Ref_Item_CD is typed 'String', unlike Ref_Unit_CD, so no numeric check applies here.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Ref_Item_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Ref_Item_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Ref_Item_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Ref_Item_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Ref_Item_CD with the shared five codes.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on Ref_Item_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Ref_Item_CD"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Ref_Item_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Item_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Parent_Item_ID match; '0' is skipped, so rows with a zero parent cannot be selected
    ''' through this setter.
    ''' </summary>
    Public Sub SetWhere_Parent_Item_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Parent_Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Parent_Item_ID lower bound as text, with zero accepted.
    ''' </summary>
    Public Sub SetWhere_Parent_Item_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Parent_Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list on Parent_Item_ID.
    ''' </summary>
    Public Sub SetWhere_Parent_Item_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Parent_Item_ID"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Parent_Item_ID, which needs no input.
    ''' </summary>
    Public Sub SetWhere_Parent_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Parent_Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Parent_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Parent_Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Expanded_YN match, handled as free text.
    ''' </summary>
    Public Sub SetWhere_Expanded_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Expanded_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Expanded_YN.
    ''' </summary>
    Public Sub SetWhere_Expanded_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Expanded_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Expanded_YN.
    ''' </summary>
    Public Sub SetWhere_Expanded_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Expanded_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Expanded_YN.
    ''' </summary>
    Public Sub SetWhere_Expanded_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Expanded_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Expanded_YN.
    ''' </summary>
    Public Sub SetWhere_Expanded_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Expanded_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Expanded_YN with the shared five codes.
    ''' </summary>
    Public Sub SetWhere_Expanded_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Expanded_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Expanded_YN", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Expanded_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Expanded_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Expanded_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on Expanded_YN.
    ''' </summary>
    Public Sub SetWhere_Expanded_YN_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Expanded_YN"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Expanded_YN_IsNull()
        m_DataQuery.AddCriteria("Expanded_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Expanded_YN_IsNotNull()
        m_DataQuery.AddCriteria("Expanded_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Qty_Before_Expansion_NR match. '2' becomes 2, and '0' is skipped.
    ''' </summary>
    Public Sub SetWhere_Qty_Before_Expansion_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Qty_Before_Expansion_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Lower bound on Qty_Before_Expansion_NR as text, with zero accepted.
    ''' </summary>
    Public Sub SetWhere_Qty_Before_Expansion_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Qty_Before_Expansion_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list on Qty_Before_Expansion_NR.
    ''' </summary>
    Public Sub SetWhere_Qty_Before_Expansion_NR_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Qty_Before_Expansion_NR"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Qty_Before_Expansion_NR_IsNull()
        m_DataQuery.AddCriteria("Qty_Before_Expansion_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Qty_Before_Expansion_NR_IsNotNull()
        m_DataQuery.AddCriteria("Qty_Before_Expansion_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Item_Tags_TX match.
    ''' </summary>
    Public Sub SetWhere_Item_Tags_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Tags_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Item_Tags_TX, so one tag can be found inside longer tag text.
    ''' </summary>
    Public Sub SetWhere_Item_Tags_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Tags_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Item_Tags_TX.
    ''' </summary>
    Public Sub SetWhere_Item_Tags_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Tags_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Item_Tags_TX.
    ''' </summary>
    Public Sub SetWhere_Item_Tags_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Tags_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Item_Tags_TX.
    ''' </summary>
    Public Sub SetWhere_Item_Tags_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Tags_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Item_Tags_TX with the shared five codes.
    ''' </summary>
    Public Sub SetWhere_Item_Tags_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Item_Tags_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Item_Tags_TX", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Item_Tags_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Item_Tags_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Item_Tags_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on Item_Tags_TX.
    ''' </summary>
    Public Sub SetWhere_Item_Tags_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Item_Tags_TX"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Item_Tags_TX_IsNull()
        m_DataQuery.AddCriteria("Item_Tags_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Item_Tags_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_Tags_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Production_DT match from text parsed by the current culture, with no truncation set.
    ''' </summary>
    Public Sub SetWhere_Production_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Production_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Forwards with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Production_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Production_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same three outcomes as the other range setters: Between when both texts parse, equality on
    ''' StartValue when only it parses, and nothing when StartValue is blank or unparsable.
    ''' </summary>
    Public Sub SetWhere_Production_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then

            ' An EndValue of Nothing fails IsDate, so a single start date takes the ElseIf branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qryCrtra As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                qryCrtra.colname = "Production_DT"
                qryCrtra.value = CDate(StartValue)
                ' Bounds are stored in caller order, unswapped.
                qryCrtra.Endvalue = CDate(EndValue)
                qryCrtra.op = GalriVik.DataqueryOps.Between
                qryCrtra.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then
                ' Single-date fallback with DataType set explicitly.
                Dim qryCrtra As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                qryCrtra.colname = "Production_DT"
                qryCrtra.value = CDate(StartValue)
                qryCrtra.op = GalriVik.DataqueryOps._Equals
                qryCrtra.TruncDate = TruncDateField
                qryCrtra.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same criterion as SetWhere_Production_DT_Range(value, Nothing), with TruncDate True.
    ''' </summary>
    Public Sub SetWhere_Production_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qryCrtra.colname = "Production_DT"
            qryCrtra.value = CDate(value)
            qryCrtra.op = GalriVik.DataqueryOps._Equals
            qryCrtra.TruncDate = True
            qryCrtra.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Production_DT lower bound from a Date, with no parse or guard.
    ''' </summary>
    Public Sub SetWhere_Production_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Production_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Production_DT upper bound from a Date.
    ''' </summary>
    Public Sub SetWhere_Production_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Production_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Production_DT_IsNull()
        m_DataQuery.AddCriteria("Production_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Production_DT_IsNotNull()
        m_DataQuery.AddCriteria("Production_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Order_By_NR match; '0' is skipped, so position zero cannot be selected here.
    ''' </summary>
    Public Sub SetWhere_Order_By_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Order_By_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Order_By_NR lower bound as text, with zero accepted.
    ''' </summary>
    Public Sub SetWhere_Order_By_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Order_By_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list on Order_By_NR.
    ''' </summary>
    Public Sub SetWhere_Order_By_NR_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Order_By_NR"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Order_By_NR_IsNull()
        m_DataQuery.AddCriteria("Order_By_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Order_By_NR_IsNotNull()
        m_DataQuery.AddCriteria("Order_By_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Depreciation_DT match from text, with no truncation set.
    ''' </summary>
    Public Sub SetWhere_Depreciation_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Depreciation_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Forwards with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Depreciation_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Depreciation_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Range on Depreciation_DT: Between when both texts parse, equality on StartValue when only it
    ''' parses, and nothing otherwise.
    ''' </summary>
    Public Sub SetWhere_Depreciation_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then

            ' IsDate is checked on both texts before either CDate call, so CDate never sees
            ' unparsable text.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qryCrtra As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                qryCrtra.colname = "Depreciation_DT"
                qryCrtra.value = CDate(StartValue)
                ' The end bound is stored as given, even if earlier than the start.
                qryCrtra.Endvalue = CDate(EndValue)
                qryCrtra.op = GalriVik.DataqueryOps.Between
                qryCrtra.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then
                ' Single-date fallback with DataType set explicitly.
                Dim qryCrtra As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                qryCrtra.colname = "Depreciation_DT"
                qryCrtra.value = CDate(StartValue)
                qryCrtra.op = GalriVik.DataqueryOps._Equals
                qryCrtra.TruncDate = TruncDateField
                qryCrtra.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same criterion as SetWhere_Depreciation_DT_Range(value, Nothing), with TruncDate True.
    ''' </summary>
    Public Sub SetWhere_Depreciation_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qryCrtra.colname = "Depreciation_DT"
            qryCrtra.value = CDate(value)
            qryCrtra.op = GalriVik.DataqueryOps._Equals
            qryCrtra.TruncDate = True
            qryCrtra.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Depreciation_DT lower bound from a Date.
    ''' </summary>
    Public Sub SetWhere_Depreciation_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Depreciation_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Depreciation_DT upper bound from a Date.
    ''' </summary>
    Public Sub SetWhere_Depreciation_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Depreciation_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Depreciation_DT_IsNull()
        m_DataQuery.AddCriteria("Depreciation_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Depreciation_DT_IsNotNull()
        m_DataQuery.AddCriteria("Depreciation_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Start_DT match from text, with no truncation set.
    ''' </summary>
    Public Sub SetWhere_Start_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Start_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Forwards with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Start_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Start_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Range on Start_DT with the same three outcomes as the other date ranges; a blank StartValue
    ''' adds nothing even when EndValue is valid.
    ''' </summary>
    Public Sub SetWhere_Start_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then

            ' Both texts must pass IsDate for the Between form.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qryCrtra As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                qryCrtra.colname = "Start_DT"
                qryCrtra.value = CDate(StartValue)
                ' The end bound is stored as given.
                qryCrtra.Endvalue = CDate(EndValue)
                qryCrtra.op = GalriVik.DataqueryOps.Between
                qryCrtra.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then
                ' Single-date fallback with DataType set explicitly.
                Dim qryCrtra As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                qryCrtra.colname = "Start_DT"
                qryCrtra.value = CDate(StartValue)
                qryCrtra.op = GalriVik.DataqueryOps._Equals
                qryCrtra.TruncDate = TruncDateField
                qryCrtra.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same criterion as SetWhere_Start_DT_Range(value, Nothing), with TruncDate True.
    ''' </summary>
    Public Sub SetWhere_Start_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qryCrtra.colname = "Start_DT"
            qryCrtra.value = CDate(value)
            qryCrtra.op = GalriVik.DataqueryOps._Equals
            qryCrtra.TruncDate = True
            qryCrtra.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Start_DT lower bound from a Date.
    ''' </summary>
    Public Sub SetWhere_Start_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Start_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Start_DT upper bound from a Date.
    ''' </summary>
    Public Sub SetWhere_Start_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Start_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Start_DT_IsNull()
        m_DataQuery.AddCriteria("Start_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Start_DT_IsNotNull()
        m_DataQuery.AddCriteria("Start_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Cust_ID match; '0' is skipped.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Cust_ID lower bound as text.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list on Cust_ID.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Cust_ID"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Cust_ID_IsNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Cust_ID_IsNotNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' InvoiceNo_TX is typed 'String', separate from the numeric Invoice_ID, so '0042' is compared
    ''' as text.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on InvoiceNo_TX.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on InvoiceNo_TX.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on InvoiceNo_TX.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on InvoiceNo_TX.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for InvoiceNo_TX with the shared five codes.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on InvoiceNo_TX.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "InvoiceNo_TX"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_InvoiceNo_TX_IsNull()
        m_DataQuery.AddCriteria("InvoiceNo_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_InvoiceNo_TX_IsNotNull()
        m_DataQuery.AddCriteria("InvoiceNo_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Ref_Invoice_Sts_CD match, handled as text.
    ''' </summary>
    Public Sub SetWhere_Ref_Invoice_Sts_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Ref_Invoice_Sts_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Invoice_Sts_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Ref_Invoice_Sts_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Invoice_Sts_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Ref_Invoice_Sts_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Invoice_Sts_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Ref_Invoice_Sts_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Invoice_Sts_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Ref_Invoice_Sts_CD with the shared five codes.
    ''' </summary>
    Public Sub SetWhere_Ref_Invoice_Sts_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", GalriVik.DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on Ref_Invoice_Sts_CD; the exclusion counterpart is
    ''' SetWhere_Ref_Invoice_Sts_CD_NOT_IN_List at the top.
    ''' </summary>
    Public Sub SetWhere_Ref_Invoice_Sts_CD_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Ref_Invoice_Sts_CD"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Ref_Invoice_Sts_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Invoice_Sts_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact FullName match.
    ''' </summary>
    Public Sub SetWhere_FullName_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on FullName, so part of a name can be searched.
    ''' </summary>
    Public Sub SetWhere_FullName_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on FullName.
    ''' </summary>
    Public Sub SetWhere_FullName_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on FullName.
    ''' </summary>
    Public Sub SetWhere_FullName_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on FullName.
    ''' </summary>
    Public Sub SetWhere_FullName_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for FullName with the shared five codes.
    ''' </summary>
    Public Sub SetWhere_FullName(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on FullName.
    ''' </summary>
    Public Sub SetWhere_FullName_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "FullName"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_FullName_IsNull()
        m_DataQuery.AddCriteria("FullName", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_FullName_IsNotNull()
        m_DataQuery.AddCriteria("FullName", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Ref_Kitchen_Status_CD match only; rows with a null status are not included, unlike
    ''' SetWhere_Ref_Kitchen_Status_CD_EqualsOrNULL.
    ''' </summary>
    Public Sub SetWhere_Ref_Kitchen_Status_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Kitchen_Status_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Ref_Kitchen_Status_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Kitchen_Status_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Kitchen_Status_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Ref_Kitchen_Status_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Kitchen_Status_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Kitchen_Status_CD", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Ref_Kitchen_Status_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Kitchen_Status_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Kitchen_Status_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Ref_Kitchen_Status_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Kitchen_Status_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Kitchen_Status_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Ref_Kitchen_Status_CD; none of its codes selects the status-or-null group
    ''' built by SetWhere_Ref_Kitchen_Status_CD_EqualsOrNULL.
    ''' </summary>
    Public Sub SetWhere_Ref_Kitchen_Status_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Kitchen_Status_CD", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Kitchen_Status_CD", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Kitchen_Status_CD", value, "String", GalriVik.DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Kitchen_Status_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Kitchen_Status_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on Ref_Kitchen_Status_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Kitchen_Status_CD_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Ref_Kitchen_Status_CD"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Ref_Kitchen_Status_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Kitchen_Status_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Kitchen_Status_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Kitchen_Status_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Has_Kit_DTL_YN match, handled as free text.
    ''' </summary>
    Public Sub SetWhere_Has_Kit_DTL_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Has_Kit_DTL_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Has_Kit_DTL_YN.
    ''' </summary>
    Public Sub SetWhere_Has_Kit_DTL_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Has_Kit_DTL_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Has_Kit_DTL_YN.
    ''' </summary>
    Public Sub SetWhere_Has_Kit_DTL_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Has_Kit_DTL_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Has_Kit_DTL_YN.
    ''' </summary>
    Public Sub SetWhere_Has_Kit_DTL_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Has_Kit_DTL_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Has_Kit_DTL_YN.
    ''' </summary>
    Public Sub SetWhere_Has_Kit_DTL_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Has_Kit_DTL_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Has_Kit_DTL_YN with the shared five codes.
    ''' </summary>
    Public Sub SetWhere_Has_Kit_DTL_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Has_Kit_DTL_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Has_Kit_DTL_YN", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Has_Kit_DTL_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Has_Kit_DTL_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Has_Kit_DTL_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on Has_Kit_DTL_YN.
    ''' </summary>
    Public Sub SetWhere_Has_Kit_DTL_YN_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Has_Kit_DTL_YN"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Has_Kit_DTL_YN_IsNull()
        m_DataQuery.AddCriteria("Has_Kit_DTL_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Has_Kit_DTL_YN_IsNotNull()
        m_DataQuery.AddCriteria("Has_Kit_DTL_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Has_Invoice_Item_Tags_YN match, handled as free text.
    ''' </summary>
    Public Sub SetWhere_Has_Invoice_Item_Tags_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Has_Invoice_Item_Tags_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Has_Invoice_Item_Tags_YN.
    ''' </summary>
    Public Sub SetWhere_Has_Invoice_Item_Tags_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Has_Invoice_Item_Tags_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Has_Invoice_Item_Tags_YN.
    ''' </summary>
    Public Sub SetWhere_Has_Invoice_Item_Tags_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Has_Invoice_Item_Tags_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Has_Invoice_Item_Tags_YN.
    ''' </summary>
    Public Sub SetWhere_Has_Invoice_Item_Tags_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Has_Invoice_Item_Tags_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Has_Invoice_Item_Tags_YN.
    ''' </summary>
    Public Sub SetWhere_Has_Invoice_Item_Tags_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Has_Invoice_Item_Tags_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Has_Invoice_Item_Tags_YN with the shared five codes.
    ''' </summary>
    Public Sub SetWhere_Has_Invoice_Item_Tags_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Has_Invoice_Item_Tags_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Has_Invoice_Item_Tags_YN", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Has_Invoice_Item_Tags_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Has_Invoice_Item_Tags_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Has_Invoice_Item_Tags_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on Has_Invoice_Item_Tags_YN.
    ''' </summary>
    Public Sub SetWhere_Has_Invoice_Item_Tags_YN_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Has_Invoice_Item_Tags_YN"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Has_Invoice_Item_Tags_YN_IsNull()
        m_DataQuery.AddCriteria("Has_Invoice_Item_Tags_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Has_Invoice_Item_Tags_YN_IsNotNull()
        m_DataQuery.AddCriteria("Has_Invoice_Item_Tags_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Vendor_Case_Qty_NR match; '12' becomes 12, and '0' is skipped.
    ''' </summary>
    Public Sub SetWhere_Vendor_Case_Qty_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Vendor_Case_Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Vendor_Case_Qty_NR lower bound as text, with zero accepted.
    ''' </summary>
    Public Sub SetWhere_Vendor_Case_Qty_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Vendor_Case_Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list on Vendor_Case_Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Vendor_Case_Qty_NR_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Vendor_Case_Qty_NR"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Vendor_Case_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Vendor_Case_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Vendor_Case_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_Case_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Warehouse_Case_Qty_NR match under the same non-zero numeric rule.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Case_Qty_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Warehouse_Case_Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Warehouse_Case_Qty_NR lower bound as text.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Case_Qty_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Warehouse_Case_Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list on Warehouse_Case_Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Case_Qty_NR_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Warehouse_Case_Qty_NR"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Warehouse_Case_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Warehouse_Case_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Warehouse_Case_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_Case_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Tax_Provider_Amnt_NR match. '2.50' becomes 2.50 via CDec; a zero amount cannot be
    ''' matched.
    ''' </summary>
    Public Sub SetWhere_Tax_Provider_Amnt_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Tax_Provider_Amnt_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Tax_Provider_Amnt_NR lower bound as text; '0' gives a greater-than-zero filter.
    ''' </summary>
    Public Sub SetWhere_Tax_Provider_Amnt_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Tax_Provider_Amnt_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list on Tax_Provider_Amnt_NR.
    ''' </summary>
    Public Sub SetWhere_Tax_Provider_Amnt_NR_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Tax_Provider_Amnt_NR"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Tax_Provider_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Tax_Provider_Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Tax_Provider_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Tax_Provider_Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Discontinued_YN match, handled as free text.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Discontinued_YN.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Discontinued_YN.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Discontinued_YN.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Discontinued_YN.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Discontinued_YN with the shared five codes; an unrecognised code adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on Discontinued_YN; an empty list leaves the column unfiltered.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qryCrtra As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Dim colname As String = "Discontinued_YN"
            qryCrtra.colname = colname
            qryCrtra.op = GalriVik.DataqueryOps.InQuery
            qryCrtra.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Discontinued_YN, needing no input.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_IsNull()
        m_DataQuery.AddCriteria("Discontinued_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Discontinued_YN_IsNotNull()
        m_DataQuery.AddCriteria("Discontinued_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

End Class
