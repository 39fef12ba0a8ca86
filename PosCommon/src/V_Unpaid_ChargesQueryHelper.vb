Imports GalriVik

''' <summary>
''' Adds where-conditions for the V_Unpaid_Charges view to the inherited query, one method per
''' column and condition. Methods only append criteria and none removes an earlier one, so calls on
''' the same instance accumulate. Blank or unparsable text adds nothing rather than failing.
''' </summary>
Public Class V_Unpaid_ChargesQueryHelper
    Inherits BaseQueryHelper

#Region "propertyy"

    ''' <summary>
    ''' Only the blankness test trims the value. IsNumeric and CDec get the untrimmed text. For " 42
    ''' ", the blank test passes, IsNumeric accepts the padded number, the zero test compares 42
    ''' with 0, and the criterion carries the Decimal 42.
    ''' </summary>
    Public Sub SetWhere_Pymt_ID_Equals(value As String)
        ' Nothing must be checked first, because calling Trim on Nothing would raise. OrElse stops
        ' the test before Trim runs, so a Nothing value just exits.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' Text that IsNumeric rejects, such as letters, is ignored silently rather than raising an
        ' error.
        If IsNumeric(value) Then
            ' A value of zero means "no filter" and adds nothing. The text is compared as a
            ' number, so "0" and "0.00" are both skipped.
            If value <> 0 Then
                ' CDec turns the checked text into a Decimal, so this criterion holds a number
                ' rather than the caller's string.
                m_DataQuery.AddCriteria("Pymt_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' GreaterThan uses the same blank and IsNumeric gates as Equals but skips the zero gate. Any
    ''' number IsNumeric approves, including a negative one such as "-5", becomes a bound.
    ''' </summary>
    Public Sub SetWhere_Pymt_ID_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) Then
            ' Zero is not excluded here, so "0" is a valid lower bound. The text is passed
            ' unconverted, with "Decimal" naming its type.
            m_DataQuery.AddCriteria("Pymt_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' values must not be Nothing, since Count is read before anything else. An empty list adds no
    ''' criterion, so an empty selection leaves this column unrestricted instead of matching no
    ''' rows.
    ''' </summary>
    Public Sub SetWhere_Pymt_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            ' Each property is set on the object that NewQueryCriteria returns. Nothing here trims
            ' the entries, removes duplicates or checks that they are numbers, so entries reach
            ' the criterion as the caller built them.
            With DataQuery.NewQueryCriteria
                .colname = "Pymt_ID"
                .op = DataqueryOps.InQuery
                ' The list is the only input; no value or data type is set on this criterion, and
                ' the entries are passed without checking that they are numeric.
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Takes no input, so every call adds a criterion. String.Empty fills the value argument
    ''' alongside code 4; the matching IsNotNull methods use code 5.
    ''' </summary>
    Public Sub SetWhere_Pymt_ID_IsNull()
        m_DataQuery.AddCriteria("Pymt_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Nothing is checked before the criterion is added. Calling both IsNull and IsNotNull on one
    ''' instance adds both criteria, because no method here looks for a criterion already present.
    ''' </summary>
    Public Sub SetWhere_Pymt_ID_IsNotNull()
        m_DataQuery.AddCriteria("Pymt_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same blank, numeric and zero rules as the Pymt_ID Equals method. Text of "0", "0.0" or "00"
    ''' adds nothing, so this method cannot match Cust_ID against zero.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        If IsNumeric(value) Then
            If value <> 0 Then
                ' IsNumeric also accepts text such as "1E30", which is larger than a Decimal can
                ' hold. For that text CDec raises an overflow error instead of skipping the value.
                m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Zero and negative bounds pass, since only blankness and IsNumeric are checked. "0" adds a
    ''' criterion here, while the Equals method above skips it.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) Then
            ' The caller's text goes to AddCriteria unchanged. For " 10 ", the criterion carries
            ' the padded string, not the number 10.
            m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub


    Public Sub SetWhere_Cust_ID_IN_List(values As List(Of String))
        ' Only an empty list is guarded. A list of Nothing raises when Count is read, and a
        ' non-empty list is used as it stands.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Cust_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Cust_ID_IsNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Cust_ID_IsNotNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Sale_Sale_ID and Sale_ID are separate columns with separate methods. This one follows the
    ''' numeric Equals rules, in which blank, non-numeric and zero text add nothing.
    ''' </summary>
    Public Sub SetWhere_Sale_Sale_ID_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        If IsNumeric(value) Then
            If value <> 0 Then
                ' The converted Decimal goes into the criterion. For "15.0" the value is 15, so
                ' trailing zeros in the text do not matter.
                m_DataQuery.AddCriteria("Sale_Sale_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' No zero gate, so "0" is a usable lower bound for Sale_Sale_ID.
    ''' </summary>
    Public Sub SetWhere_Sale_Sale_ID_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) Then
            ' As in the other GreaterThan methods, the string goes on as typed, with "Decimal"
            ' naming its type.
            m_DataQuery.AddCriteria("Sale_Sale_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' A criterion is added only when the list has at least one entry, and Count is read without a
    ''' Nothing check.
    ''' </summary>
    Public Sub SetWhere_Sale_Sale_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Sale_Sale_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Sale_Sale_ID_IsNull()
        m_DataQuery.AddCriteria("Sale_Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a criterion on every call, like the other IsNull and IsNotNull methods.
    ''' </summary>
    Public Sub SetWhere_Sale_Sale_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sale_Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_InvoiceNo_TX_Equals(value As String)
        ' Whitespace-only text counts as empty and adds nothing. Non-blank text is passed on
        ' untrimmed, so surrounding spaces are part of the match value.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Only Nothing and whitespace-only input are rejected, so even one character such as "1"
    ''' becomes a Contains pattern. The trailing True is the same flag the other pattern matches
    ''' pass.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' Same gate as Contains. The untrimmed text is the prefix, so a leading space in the value
    ''' must also appear at the start of the column value.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub


    ''' <summary>
    ''' Surrounding spaces are kept here as well, so trailing spaces in the value become part of the
    ''' suffix to match.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_InvoiceNo_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Differs from Equals only by the trailing True. Contains, StartsWith and EndsWith pass
        ' the same flag.
        m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Dispatches on QueryOption. "C", "E", "SW", "EW" and "ENC" add the same criteria as Contains,
    ''' Equals, StartsWith, EndsWith and EqualsNoCase. Any other option adds nothing and raises no
    ''' error.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX(value As String, QueryOption As String)
        ' The value is checked before QueryOption is read. A blank value adds nothing whatever the
        ' option, even a valid one such as "C".
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Select Case QueryOption
            Case "C"
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.Contains, True)
            ' An empty QueryOption lands here as a plain exact match. A QueryOption of Nothing
            ' does too, because Visual Basic compares Nothing equal to an empty string. Select
            ' Case runs only the first Case that matches.
            Case "E", String.Empty
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps._Equals)
            Case "SW"
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.Startswith, True)
            Case "EW"
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.EndsWith, True)
            Case "ENC", String.Empty
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps._Equals, True)
        End Select

    End Sub

    ''' <summary>
    ''' Entries are used exactly as given. " A1" and "A1" would be different members of the list.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "InvoiceNo_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Passes String.Empty as the value, like every IsNull method here, with "String" as the data
    ''' type for this text column.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_IsNull()
        m_DataQuery.AddCriteria("InvoiceNo_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_InvoiceNo_TX_IsNotNull()
        m_DataQuery.AddCriteria("InvoiceNo_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Compares against the full parsed value and never sets TruncDate. DateTrunc is the variant
    ''' that does.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_Equals(value As String)
        ' The same Nothing-then-Trim gate as the text methods. Whitespace-only text exits before
        ' IsDate is reached.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' IsDate guards CDate, so text that is not a date adds nothing instead of raising a
        ' conversion error.
        If IsDate(value) Then
            ' For text without a time part, CDate gives midnight of that day. That midnight value
            ' is what the criterion holds.
            m_DataQuery.AddCriteria("Invoice_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Invoice_DT_Range(StartValue As String, EndValue As String)
        ' Defaults TruncDateField to True. Callers that need the stored time of day kept in the
        ' comparison must use the three-argument overload.
        SetWhere_Invoice_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Builds one date criterion from two strings. A blank or missing start adds nothing, even when
    ''' the end is a valid date. When both strings parse, a between criterion is added. When only
    ''' the start parses (the end is blank, Nothing or not a date), the filter falls back to an
    ''' equality on the start date instead of being dropped.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        ' Only the start is tested for blankness. The end may be Nothing, because IsDate(Nothing)
        ' returns False without raising, which leads to the single-date branch.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub
        ' IsDate guards each CDate below, so unparsable text never raises a conversion error here.
        ' Both functions read the text with the current culture's date rules, so day and month
        ' order depends on the machine.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Invoice_DT"
                .value = CDate(StartValue)
                ' The two bounds are not compared. An end earlier than the start goes into the
                ' criterion in the order given.
                .Endvalue = CDate(EndValue)
                ' The between criterion gets no DataType. Only the single-date branch below sets
                ' "DateTime".
                .op = DataqueryOps.Between
                ' TruncDateField is passed through unchanged. Only the two-argument overload fixes
                ' it to True.
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            ' This fallback also receives TruncDateField, so through the two-argument overload it
            ' is a truncated equality on the start date.
            With m_DataQuery.NewQueryCriteria
                .colname = "Invoice_DT"
                .value = CDate(StartValue)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If

    End Sub
    ''' <summary>
    ''' Same criterion as the single-date branch of Range, except that TruncDate is always True
    ''' whatever a caller would pass.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_DateTrunc(value As String)
        ' A blank value exits before IsDate runs, and non-date text skips the block. Neither case
        ' raises.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Invoice_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                ' True is written here, not taken from a parameter. DateTrunc has no overload that
                ' turns truncation off.
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub


    ''' <summary>
    ''' Takes a Date, not a string, so there is no blank or parse check. Every call adds a
    ''' criterion, including one for a Date left at its default value.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("Invoice_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' GreaterThan and LessThan on one instance both accumulate, giving a window on Invoice_DT.
    ''' Neither sets TruncDate, and both take a Date, so there is no parse step.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_LessThan(value As Date)
        m_DataQuery.AddCriteria("Invoice_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Invoice_DT_IsNull()
        ' The DateTime type comes with an empty value. Only the operator matters for this null
        ' test.
        m_DataQuery.AddCriteria("Invoice_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Invoice_DT_IsNotNull()
        m_DataQuery.AddCriteria("Invoice_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Invoice_ID follows the numeric Equals pattern. The zero test compares text with a number, so
    ''' "0.00" counts as zero and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        If IsNumeric(value) Then
            If value <> 0 Then
                ' The Decimal from CDec is stored, so "7" and "7.00" produce the same criterion.
                m_DataQuery.AddCriteria("Invoice_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' No zero gate. "0" adds a lower bound on Invoice_ID.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) Then
            ' The string goes on unconverted, unlike the Equals method just above, which stores a
            ' Decimal.
            m_DataQuery.AddCriteria("Invoice_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub


    Public Sub SetWhere_Invoice_ID_IN_List(values As List(Of String))
        ' A list that is Nothing raises here on Count. An empty list leaves Invoice_ID
        ' unrestricted.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Invoice_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Invoice_ID_IsNull()
        m_DataQuery.AddCriteria("Invoice_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Invoice_ID_IsNotNull()
        m_DataQuery.AddCriteria("Invoice_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same gates as the other ID Equals methods, so a Store_ID of zero cannot be matched through
    ''' this method.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        If IsNumeric(value) Then
            If value <> 0 Then
                m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Any number IsNumeric accepts, including zero and negatives, becomes the Store_ID lower
    ''' bound.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub


    Public Sub SetWhere_Store_ID_IN_List(values As List(Of String))
        ' Only the column, operator and list are set on the new criterion. The list is used as the
        ' caller built it.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Store_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' No TruncDate is set, so unlike Creat_DT_DateTrunc this compares the full parsed value of the
    ''' text.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
        ' Passes True for TruncDateField, as the two-argument Range overloads of the other date
        ' columns do.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' A valid end date with a blank start adds no criterion at all; a start is always required.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub
        ' When both texts parse, a single between criterion is added. When only the start parses,
        ' control falls to the equality branch below.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataqueryOps.Between
                ' The caller's flag goes through unchanged, so the three-argument overload can
                ' keep time of day in the range.
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(StartValue)
                .op = DataqueryOps._Equals
                ' The single-date branch passes the same flag, so False here gives an exact
                ' equality on the parsed start.
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Same as the single-date branch of Range with TruncDate fixed at True. There is no end value.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date, so every call adds a criterion, including one for a Date left at its default.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' No TruncDate is set on this comparison, so the passed Date is compared with its time part.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match without the trailing flag that EqualsNoCase and the pattern methods pass.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Text that is only whitespace is rejected. Text with inner or surrounding spaces is used as
    ''' given.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Option codes match the other dispatchers: an empty or Nothing option gives the exact match
    ''' without the trailing flag, and unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' The options "C", "E", "SW", "EW" and "ENC" map to the five single-purpose Creat_BY
        ' methods above and pass the same arguments.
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

    Public Sub SetWhere_Creat_BY_IN_List(values As List(Of String))
        ' Count is read directly, so the list must not be Nothing. Entries are not trimmed before
        ' use.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Creat_BY"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional. Each call adds one more IsNotNull criterion on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Full-value equality on Mod_DT. IsDate screens the text first, so an unparsable value adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
        ' Fixes TruncDateField at True. Callers needing exact times use the three-argument
        ' overload.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        ' Whitespace-only start text exits here. A start of "n/a" passes this test but fails both
        ' IsDate checks below, so it still adds nothing.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub
        ' With a valid start and end text "n/a", the first test fails on the end, and the ElseIf
        ' adds an equality on the start alone.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataqueryOps.Between
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CDate(StartValue)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If

    End Sub
    ''' <summary>
    ''' TruncDate is always True here, unlike Mod_DT_Equals, which never sets it.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' A Date parameter means no blank or parse check, so a default Date still adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Mod_DT_LessThan(value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The untrimmed value is the match text. " x" and "x" are different values for Mod_By.
    ''' </summary>
    Public Sub SetWhere_Mod_By_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Mod_By_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Mod_By_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_Mod_By_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Same arguments as Mod_By_Equals plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mod_By_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps._Equals, True)
    End Sub


    Public Sub SetWhere_Mod_By(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Unknown option codes fall through with no criterion. Blank value text never gets this
        ' far, because of the check above.
        Select Case QueryOption
            Case "C"
                m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps.Contains, True)
            Case "E", String.Empty
                ' The empty-option case lands here, because Select Case takes the first Case that
                ' matches.
                m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps._Equals)
            Case "SW"
                m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps.Startswith, True)
            Case "EW"
                m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps.EndsWith, True)
            Case "ENC", String.Empty
                m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps._Equals, True)
        End Select

    End Sub

    Public Sub SetWhere_Mod_By_IN_List(values As List(Of String))
        ' A list of Nothing raises on Count. A non-empty list goes onto the criterion without
        ' checks on its entries.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Mod_By"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Mod_By_IsNull()
        m_DataQuery.AddCriteria("Mod_By", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_By_IsNotNull()
        m_DataQuery.AddCriteria("Mod_By", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Activ_YN is matched on the text as given. Nothing limits the value to a particular set of
    ''' letters.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains is available on this column too, with the same trailing flag as the other pattern
    ''' methods.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Same as Activ_YN_Equals except for the trailing True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' An unknown QueryOption adds nothing, so a mistyped code leaves Activ_YN unfiltered instead
    ''' of failing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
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

    Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
        ' An empty list adds no criterion, so an empty selection does not narrow Activ_YN.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Activ_YN"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Sale_ID follows the numeric Equals pattern: blank, non-numeric and zero text add nothing.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        If IsNumeric(value) Then
            If value <> 0 Then
                ' CDec can raise for text that IsNumeric accepts but that exceeds the Decimal
                ' range.
                m_DataQuery.AddCriteria("Sale_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' No zero gate. "0" and negative numbers are accepted as the Sale_ID lower bound.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sale_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub


    Public Sub SetWhere_Sale_ID_IN_List(values As List(Of String))
        ' Only an empty list is guarded. Nothing raises when Count is read.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Sale_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Sale_ID_IsNull()
        m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Sale_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_Invoice_Total_NR_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        If IsNumeric(value) Then
            ' A total of exactly zero cannot be searched with this method, because zero adds
            ' nothing. IsNull, IsNotNull or GreaterThan are the remaining ways to narrow on this
            ' column.
            If value <> 0 Then
                m_DataQuery.AddCriteria("Invoice_Total_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The text goes on as typed. "1E2" passes IsNumeric and reaches AddCriteria as "1E2", not as
    ''' 100.
    ''' </summary>
    Public Sub SetWhere_Invoice_Total_NR_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Invoice_Total_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub


    Public Sub SetWhere_Invoice_Total_NR_IN_List(values As List(Of String))
        ' Entries are not checked to be numeric before going into the list criterion on this
        ' Decimal column.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Invoice_Total_NR"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Invoice_Total_NR_IsNull()
        m_DataQuery.AddCriteria("Invoice_Total_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Invoice_Total_NR_IsNotNull()
        m_DataQuery.AddCriteria("Invoice_Total_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_Payments_NR_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        If IsNumeric(value) Then
            ' A payments figure of zero is treated as no filter and adds nothing. GreaterThan with
            ' "0" is the shown way to require that some payment exists.
            If value <> 0 Then
                m_DataQuery.AddCriteria("Payments_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Any numeric text is a bound here. A negative threshold such as "-10" is also accepted and
    ''' passed on as text.
    ''' </summary>
    Public Sub SetWhere_Payments_NR_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Payments_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub


    Public Sub SetWhere_Payments_NR_IN_List(values As List(Of String))
        ' Count is read without a Nothing check, and an empty list adds nothing.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Payments_NR"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Payments_NR_IsNull()
        m_DataQuery.AddCriteria("Payments_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Payments_NR_IsNotNull()
        m_DataQuery.AddCriteria("Payments_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Full-value equality on Due_DT. Text that is not a date adds nothing.
    ''' </summary>
    Public Sub SetWhere_Due_DT_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsDate(value) Then
            m_DataQuery.AddCriteria("Due_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Due_DT_Range(StartValue As String, EndValue As String)
        ' Fixes TruncDateField at True, matching the other two-argument Range overloads.
        SetWhere_Due_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same rules as the other Range methods. A blank start adds nothing, and an end that is not a
    ''' date reduces the filter to the start date alone.
    ''' </summary>
    Public Sub SetWhere_Due_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub
        ' Both texts must parse for the between criterion. A start that does not parse adds
        ' nothing, even when the end is valid.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Due_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataqueryOps.Between
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Due_DT"
                .value = CDate(StartValue)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If

    End Sub
    ''' <summary>
    ''' Always sets TruncDate to True and DataType to "DateTime" on a single equality criterion.
    ''' </summary>
    Public Sub SetWhere_Due_DT_DateTrunc(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Due_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub


    ''' <summary>
    ''' GreaterThan and LessThan on one instance accumulate into a Due_DT window, both compared
    ''' without TruncDate.
    ''' </summary>
    Public Sub SetWhere_Due_DT_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("Due_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Due_DT_LessThan(value As Date)
        m_DataQuery.AddCriteria("Due_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Due_DT_IsNull()
        m_DataQuery.AddCriteria("Due_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Due_DT_IsNotNull()
        m_DataQuery.AddCriteria("Due_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Fractional text such as "7.5" passes IsNumeric and becomes the Decimal 7.5. Non-whole day
    ''' counts are not rejected.
    ''' </summary>
    Public Sub SetWhere_Term_Days_NR_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        If IsNumeric(value) Then
            ' Zero term days adds nothing, the same as a blank value.
            If value <> 0 Then
                m_DataQuery.AddCriteria("Term_Days_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' "0" adds a criterion here, although the Equals method above treats zero as no filter.
    ''' </summary>
    Public Sub SetWhere_Term_Days_NR_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Term_Days_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub


    Public Sub SetWhere_Term_Days_NR_IN_List(values As List(Of String))
        ' A list that is Nothing raises here. The entries are used as given.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Term_Days_NR"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Term_Days_NR_IsNull()
        m_DataQuery.AddCriteria("Term_Days_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Term_Days_NR_IsNotNull()
        m_DataQuery.AddCriteria("Term_Days_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Only Nothing and whitespace-only text are rejected. Padding around a non-blank name is kept
    ''' in the match value.
    ''' </summary>
    Public Sub SetWhere_FullName_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains with the trailing flag. A single letter is accepted as the pattern.
    ''' </summary>
    Public Sub SetWhere_FullName_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_FullName_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_FullName_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Differs from FullName_Equals only by the trailing True.
    ''' </summary>
    Public Sub SetWhere_FullName_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' The name text is never trimmed; only a whitespace-only value is rejected.
    ''' </summary>
    Public Sub SetWhere_FullName(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Option codes match the other dispatchers. Unknown codes add nothing, and an empty or
        ' Nothing option gives the plain exact match.
        Select Case QueryOption
            Case "C"
                m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.Contains, True)
            Case "E", String.Empty
                m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals)
            Case "SW"
                m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.Startswith, True)
            Case "EW"
                m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.EndsWith, True)
            Case "ENC", String.Empty
                m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals, True)
        End Select

    End Sub

    Public Sub SetWhere_FullName_IN_List(values As List(Of String))
        ' An empty list leaves FullName unrestricted rather than matching no rows.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "FullName"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_FullName_IsNull()
        m_DataQuery.AddCriteria("FullName", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_FullName_IsNotNull()
        m_DataQuery.AddCriteria("FullName", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Full-value equality. IsDate screens the text, so an unparsable value adds nothing instead of
    ''' raising.
    ''' </summary>
    Public Sub SetWhere_Finance_Charge_DT_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsDate(value) Then
            m_DataQuery.AddCriteria("Finance_Charge_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Finance_Charge_DT_Range(StartValue As String, EndValue As String)
        ' Passes True for TruncDateField, like every two-argument Range overload in this class.
        SetWhere_Finance_Charge_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same rules as the other Range methods. The end value is used only when it parses as a date.
    ''' </summary>
    Public Sub SetWhere_Finance_Charge_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub
        ' Both texts parse into one between criterion. A valid start with an unparsable end
        ' becomes an equality below.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Finance_Charge_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                ' The bounds are taken in the order given, with no check that the start comes
                ' first.
                .op = DataqueryOps.Between
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Finance_Charge_DT"
                .value = CDate(StartValue)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If

    End Sub
    ''' <summary>
    ''' TruncDate is fixed at True, so the caller has no way to keep time of day here.
    ''' </summary>
    Public Sub SetWhere_Finance_Charge_DT_DateTrunc(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Finance_Charge_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub


    ''' <summary>
    ''' Takes a Date, so every call adds a criterion with no parse or blank check.
    ''' </summary>
    Public Sub SetWhere_Finance_Charge_DT_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("Finance_Charge_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Like the other LessThan methods, no TruncDate is set on this criterion.
    ''' </summary>
    Public Sub SetWhere_Finance_Charge_DT_LessThan(value As Date)
        m_DataQuery.AddCriteria("Finance_Charge_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Finance_Charge_DT_IsNull()
        m_DataQuery.AddCriteria("Finance_Charge_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Finance_Charge_DT_IsNotNull()
        m_DataQuery.AddCriteria("Finance_Charge_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Filters on the balance still owed, not on a stored column. The column text is the expression
    ''' Invoice_Total_NR minus Payments_NR, so a charge with a total of 120.00 and payments of 45.50
    ''' is tested on 74.50. It uses code 7, like every GreaterThan method, so a value of "0"
    ''' compares each charge's remaining balance against zero.
    ''' </summary>
    Public Sub SetWhere_Unapplied_Amount_GreaterThan(value As String)
        ' Only blankness and IsNumeric gate this method. A negative threshold such as "-10" passes
        ' and is sent on as that text.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) Then
            ' Zero is not skipped here, unlike the Equals methods, so "0" is a usable threshold.
            ' The text is passed on as given rather than converted with CDec.
            m_DataQuery.AddCriteria("Invoice_Total_NR - Payments_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub


#End Region
End Class 'V_Unpaid_ChargesQueryHelper
