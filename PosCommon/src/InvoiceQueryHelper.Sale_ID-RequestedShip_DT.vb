' Builds the filter conditions for an invoice query: each public method checks its input and, if
' it passes, records one condition on a single invoice column through m_DataQuery. It does this
' either by calling AddCriteria or by filling the fields of a DataQueryCriteria returned from
' NewQueryCriteria. Text columns get equals, contains, starts-with, ends-with, no-case and
' option-code variants. Numeric columns get equals and greater-than, and date columns get equals,
' range, truncated-date, greater-than and less-than; the text and numeric columns also get an IN
' list. The methods keep no state of their own, so a caller stacks conditions by calling several
' of them on the same helper, and blank or unparseable text is skipped without error.
Imports GalriVik

Partial Public Class InvoiceQueryHelper
    Inherits BaseQueryHelper
    ''' <summary>
    ''' Adds an IN condition on Sale_ID from a caller-built list of strings. The list must not be
    ''' Nothing, because Count is read first. An empty list adds nothing, and the entries are not
    ''' checked as numbers.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            ' Unlike the single-value methods, this path sets column, operator and values directly
            ' on the criteria object from NewQueryCriteria instead of calling AddCriteria.
            cr.colname = "Sale_ID" : cr.op = DataqueryOps.InQuery : cr.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Sale_ID_IsNull()
        ' A null test needs no comparison value, so String.Empty fills the value slot while the
        ' "Decimal" type matches the other Sale_ID test.
        Me.m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Sale_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Nothing, empty and whitespace-only input is ignored. The AndAlso chain tests for Nothing
    ''' before calling Trim, so Trim never runs on a null reference. The untrimmed value is what
    ''' gets passed on, so " abc" keeps its leading space.
    ''' </summary>
    Public Sub SetWhere_Note_TX_Equals(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Note_TX", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Contains, StartsWith and EndsWith all pass a trailing True to AddCriteria, the same flag
    ''' that separates EqualsNoCase from Equals.
    ''' </summary>
    Public Sub SetWhere_Note_TX_Contains(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Note_TX", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub

    Public Sub SetWhere_Note_TX_StartsWith(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Note_TX", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Note_TX_EndsWith(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Note_TX", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Uses the same operator as SetWhere_Note_TX_Equals; the only difference is the fifth
    ''' AddCriteria argument, True.
    ''' </summary>
    Public Sub SetWhere_Note_TX_EqualsNoCase(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Note_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Chooses the operator from a short code: "C" contains, "E" or empty equals, "SW" starts with,
    ''' "EW" ends with, and "ENC" equals with the True flag. Branches are tested in order, so an
    ''' empty option is taken by the "E" branch. A Nothing option compares equal to String.Empty
    ''' under Visual Basic string comparison and lands there too. Any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Note_TX(ByVal value As String, ByVal QueryOption As String)

        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If (QueryOption = "C") Then
                Me.m_DataQuery.AddCriteria("Note_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Note_TX", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                Me.m_DataQuery.AddCriteria("Note_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                Me.m_DataQuery.AddCriteria("Note_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Note_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same shape as the Sale_ID list method: a Nothing list throws on Count, and an empty list
    ''' leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Note_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Note_TX" : cr.op = DataqueryOps.InQuery : cr.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Matches rows whose Note_TX is null; the value argument is String.Empty because the operator
    ''' alone carries the test.
    ''' </summary>
    Public Sub SetWhere_Note_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Note_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Note_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Note_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' IsNumeric runs before CDbl and CDec, so text such as "abc" is skipped instead of throwing. A
    ''' value that parses to zero, such as "0" or "0.00", is also skipped, so this method cannot
    ''' filter for a zero ID. "12" passes every check and is stored as the Decimal 12.
    ''' </summary>
    Public Sub SetWhere_Cust_Card_ID_Equals(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) = True AndAlso CDbl(value) <> 0.0 Then
            Me.m_DataQuery.AddCriteria("Cust_Card_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Unlike the Equals variant, zero is allowed, so "0" adds a greater-than test against zero.
    ''' The value is passed as the original string rather than converted with CDec.
    ''' </summary>
    Public Sub SetWhere_Cust_Card_ID_GreaterThan(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) = True Then
            Me.m_DataQuery.AddCriteria("Cust_Card_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If

    End Sub

    ''' <summary>
    ''' Builds a Cust_Card_ID IN condition from the given strings; an empty list is a no-op and a
    ''' Nothing list throws on Count.
    ''' </summary>
    Public Sub SetWhere_Cust_Card_ID_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Cust_Card_ID" : cr.op = DataqueryOps.InQuery : cr.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Cust_Card_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Cust_Card_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Cust_Card_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Cust_Card_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Order_Notes_TX gets the same text filters as Note_TX, and each of them ignores Nothing,
    ''' empty and blank input.
    ''' </summary>
    Public Sub SetWhere_Order_Notes_TX_Equals(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Order_Notes_TX", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    Public Sub SetWhere_Order_Notes_TX_Contains(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Order_Notes_TX", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub

    Public Sub SetWhere_Order_Notes_TX_StartsWith(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Order_Notes_TX", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Order_Notes_TX_EndsWith(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Order_Notes_TX", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Equality with the trailing True flag; for example, "Rush" and "rush" reach AddCriteria
    ''' unchanged, and only the flag differs from the plain Equals method.
    ''' </summary>
    Public Sub SetWhere_Order_Notes_TX_EqualsNoCase(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Order_Notes_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Uses the same option codes as SetWhere_Note_TX. An unlisted code such as "X" passes the
    ''' blank check but reaches no branch, so the call changes nothing.
    ''' </summary>
    Public Sub SetWhere_Order_Notes_TX(ByVal value As String, ByVal QueryOption As String)

        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If (QueryOption = "C") Then
                Me.m_DataQuery.AddCriteria("Order_Notes_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Order_Notes_TX", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                Me.m_DataQuery.AddCriteria("Order_Notes_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                Me.m_DataQuery.AddCriteria("Order_Notes_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Order_Notes_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    Public Sub SetWhere_Order_Notes_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Order_Notes_TX" : cr.op = DataqueryOps.InQuery : cr.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Order_Notes_TX, with String.Empty standing in the value position and "String"
    ''' as the column type.
    ''' </summary>
    Public Sub SetWhere_Order_Notes_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Order_Notes_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Order_Notes_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Order_Notes_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on InvoiceNo_TX. Spaces around the value are kept, because only the blank check
    ''' uses Trim.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_Equals(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    Public Sub SetWhere_InvoiceNo_TX_Contains(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub

    Public Sub SetWhere_InvoiceNo_TX_StartsWith(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub

    Public Sub SetWhere_InvoiceNo_TX_EndsWith(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    Public Sub SetWhere_InvoiceNo_TX_EqualsNoCase(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' The branch order makes empty and Nothing options both resolve to "E", the plain equality
    ''' test; "ENC" is the only code that produces the flagged equality.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX(ByVal value As String, ByVal QueryOption As String)

        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If (QueryOption = "C") Then
                Me.m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                Me.m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                Me.m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' IN condition on InvoiceNo_TX; the strings are assigned to StaticInValues without trimming or
    ''' blank checks.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "InvoiceNo_TX" : cr.op = DataqueryOps.InQuery : cr.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_InvoiceNo_TX_IsNull()
        Me.m_DataQuery.AddCriteria("InvoiceNo_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_InvoiceNo_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("InvoiceNo_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' IsDate runs before CDate, so unparseable text is skipped instead of throwing. Both follow
    ''' the current culture's date rules, and any time part in the text is kept in the stored value.
    ''' </summary>
    Public Sub SetWhere_Pack_DT_Equals(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) = True Then
            Me.m_DataQuery.AddCriteria("Pack_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' This two-argument overload forwards with TruncDateField set to True.
    ''' </summary>
    Public Sub SetWhere_Pack_DT_Range(ByVal StartValue As String, ByVal EndValue As String)

        SetWhere_Pack_DT_Range(StartValue, EndValue, True)

    End Sub

    ''' <summary>
    ''' Builds a Between criteria when both ends parse as dates. If only StartValue parses, because
    ''' EndValue is blank, Nothing or invalid, it falls back to an equality test on the start date
    ''' with the same TruncDate setting. A blank or invalid StartValue adds nothing even when
    ''' EndValue is a valid date.
    ''' </summary>
    Public Sub SetWhere_Pack_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If Not (StartValue Is Nothing) AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' The two ends are not compared with each other, so a start later than the end is
            ' stored in the order given.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim cr As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                cr.colname = "Pack_DT"
                cr.value = CDate(StartValue)
                cr.Endvalue = CDate(EndValue)
                cr.op = DataqueryOps.Between
                cr.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim cr As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                cr.colname = "Pack_DT"
                cr.value = CDate(StartValue)
                cr.op = DataqueryOps._Equals
                cr.TruncDate = TruncDateField
                cr.DataType = "DateTime"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Equality on Pack_DT with TruncDate forced to True. This gives the same fields as
    ''' SetWhere_Pack_DT_Range called with only a start date and the default flag.
    ''' </summary>
    Public Sub SetWhere_Pack_DT_DateTrunc(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) = True Then
            Dim cr As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            cr.colname = "Pack_DT"
            cr.value = CDate(value)
            cr.op = DataqueryOps._Equals
            cr.TruncDate = True
            cr.DataType = "DateTime"
        End If

    End Sub

    ''' <summary>
    ''' Takes a Date rather than text, so there is no parsing or blank check and the condition is
    ''' added on every call.
    ''' </summary>
    Public Sub SetWhere_Pack_DT_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Pack_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Same as the greater-than method but with LessThan; calling both gives a window whose bounds
    ''' are passed without TruncDate.
    ''' </summary>
    Public Sub SetWhere_Pack_DT_LessThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Pack_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Pack_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Pack_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Pack_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Pack_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Pack_BY after the usual Nothing, empty and whitespace checks.
    ''' </summary>
    Public Sub SetWhere_Pack_BY_Equals(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Pack_BY", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    Public Sub SetWhere_Pack_BY_Contains(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Pack_BY", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub

    Public Sub SetWhere_Pack_BY_StartsWith(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Pack_BY", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Pack_BY_EndsWith(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Pack_BY", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Pack_BY_EqualsNoCase(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Pack_BY", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Option-code dispatch for Pack_BY. For example, ("ab", "SW") adds StartsWith with the True
    ''' flag, while ("ab", "") adds plain equality.
    ''' </summary>
    Public Sub SetWhere_Pack_BY(ByVal value As String, ByVal QueryOption As String)

        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If (QueryOption = "C") Then
                Me.m_DataQuery.AddCriteria("Pack_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Pack_BY", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                Me.m_DataQuery.AddCriteria("Pack_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                Me.m_DataQuery.AddCriteria("Pack_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Pack_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' IN list for Pack_BY; it must be given a list object, and zero entries add no condition.
    ''' </summary>
    Public Sub SetWhere_Pack_BY_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Pack_BY" : cr.op = DataqueryOps.InQuery : cr.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Pack_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Pack_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Pack_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Pack_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' As with the other numeric Equals methods, a zero discount cannot be searched for: "0" fails
    ''' the CDbl check, while "2.5" is stored as the Decimal 2.5.
    ''' </summary>
    Public Sub SetWhere_Invoice_Discount_NR_Equals(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) = True AndAlso CDbl(value) <> 0.0 Then
            Me.m_DataQuery.AddCriteria("Invoice_Discount_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Zero passes here because there is no CDbl check, and the raw string goes to AddCriteria with
    ''' the "Decimal" type.
    ''' </summary>
    Public Sub SetWhere_Invoice_Discount_NR_GreaterThan(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) = True Then
            Me.m_DataQuery.AddCriteria("Invoice_Discount_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If

    End Sub

    Public Sub SetWhere_Invoice_Discount_NR_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Invoice_Discount_NR" : cr.op = DataqueryOps.InQuery : cr.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Invoice_Discount_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Invoice_Discount_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Invoice_Discount_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Invoice_Discount_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Filters on EnteredBy_User_ID. Non-numeric text and values equal to zero are both dropped
    ''' before CDec runs.
    ''' </summary>
    Public Sub SetWhere_EnteredBy_User_ID_Equals(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) = True AndAlso CDbl(value) <> 0.0 Then
            Me.m_DataQuery.AddCriteria("EnteredBy_User_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' "-1" is numeric and is not rejected, so it adds a greater-than test against that value.
    ''' </summary>
    Public Sub SetWhere_EnteredBy_User_ID_GreaterThan(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) = True Then
            Me.m_DataQuery.AddCriteria("EnteredBy_User_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If

    End Sub

    Public Sub SetWhere_EnteredBy_User_ID_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "EnteredBy_User_ID" : cr.op = DataqueryOps.InQuery : cr.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_EnteredBy_User_ID_IsNull()
        Me.m_DataQuery.AddCriteria("EnteredBy_User_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_EnteredBy_User_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("EnteredBy_User_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Order_DT equality keeps any time part of the parsed date, unlike
    ''' SetWhere_Order_DT_DateTrunc, which sets TruncDate.
    ''' </summary>
    Public Sub SetWhere_Order_DT_Equals(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) = True Then
            Me.m_DataQuery.AddCriteria("Order_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If

    End Sub

    Public Sub SetWhere_Order_DT_Range(ByVal StartValue As String, ByVal EndValue As String)

        ' This overload defaults TruncDateField to True, the same default as the other date range
        ' overloads.
        SetWhere_Order_DT_Range(StartValue, EndValue, True)

    End Sub

    ''' <summary>
    ''' Between when both strings parse as dates, otherwise equality on the start date alone. For
    ''' example, a valid start with an empty end gives an _Equals criteria with DataType "DateTime".
    ''' </summary>
    Public Sub SetWhere_Order_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If Not (StartValue Is Nothing) AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim cr As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                cr.colname = "Order_DT"
                cr.value = CDate(StartValue)
                cr.Endvalue = CDate(EndValue)
                cr.op = DataqueryOps.Between
                cr.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim cr As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                cr.colname = "Order_DT"
                cr.value = CDate(StartValue)
                cr.op = DataqueryOps._Equals
                cr.TruncDate = TruncDateField
                cr.DataType = "DateTime"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Adds a truncated-date equality on Order_DT, and only when the text passes IsDate.
    ''' </summary>
    Public Sub SetWhere_Order_DT_DateTrunc(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) = True Then
            Dim cr As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            cr.colname = "Order_DT"
            cr.value = CDate(value)
            cr.op = DataqueryOps._Equals
            cr.TruncDate = True
            cr.DataType = "DateTime"
        End If

    End Sub

    ''' <summary>
    ''' The Date parameter cannot be blank, so no guard is needed and the criteria is always added.
    ''' </summary>
    Public Sub SetWhere_Order_DT_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Order_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Order_DT_LessThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Order_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null and not-null tests on Order_DT pass String.Empty as the value with the "DateTime" type.
    ''' </summary>
    Public Sub SetWhere_Order_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Order_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Order_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Order_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on RequestedShip_DT; whitespace-only or unparseable text is skipped, and valid text
    ''' is converted with CDate before it is added.
    ''' </summary>
    Public Sub SetWhere_RequestedShip_DT_Equals(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) = True Then
            Me.m_DataQuery.AddCriteria("RequestedShip_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If

    End Sub

    Public Sub SetWhere_RequestedShip_DT_Range(ByVal StartValue As String, ByVal EndValue As String)

        SetWhere_RequestedShip_DT_Range(StartValue, EndValue, True)

    End Sub

    ''' <summary>
    ''' If EndValue fails IsDate, the second branch still records the start date as an equality
    ''' test, so a half-filled range never becomes an open-ended comparison.
    ''' </summary>
    Public Sub SetWhere_RequestedShip_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If Not (StartValue Is Nothing) AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim cr As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                cr.colname = "RequestedShip_DT"
                cr.value = CDate(StartValue)
                cr.Endvalue = CDate(EndValue)
                cr.op = DataqueryOps.Between
                cr.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim cr As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                cr.colname = "RequestedShip_DT"
                cr.value = CDate(StartValue)
                cr.op = DataqueryOps._Equals
                cr.TruncDate = TruncDateField
                cr.DataType = "DateTime"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same fields as the equality fallback in the range method, but TruncDate is always True here.
    ''' </summary>
    Public Sub SetWhere_RequestedShip_DT_DateTrunc(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) = True Then
            Dim cr As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            cr.colname = "RequestedShip_DT"
            cr.value = CDate(value)
            cr.op = DataqueryOps._Equals
            cr.TruncDate = True
            cr.DataType = "DateTime"
        End If

    End Sub

    ''' <summary>
    ''' Adds the greater-than bound on every call, since the Date argument needs no parsing.
    ''' </summary>
    Public Sub SetWhere_RequestedShip_DT_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("RequestedShip_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Adds the less-than bound on every call. Paired with the greater-than method, it gives a
    ''' range that excludes both end points as passed.
    ''' </summary>
    Public Sub SetWhere_RequestedShip_DT_LessThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("RequestedShip_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test on RequestedShip_DT. No not-null variant for this column appears alongside it.
    ''' </summary>
    Public Sub SetWhere_RequestedShip_DT_IsNull()
        Me.m_DataQuery.AddCriteria("RequestedShip_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

End Class
