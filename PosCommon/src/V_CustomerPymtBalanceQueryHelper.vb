' Builds the WHERE conditions for a query over customer payment balance rows by turning
' caller-supplied strings, dates and lists into criteria on the query object inherited from
' BaseQueryHelper. Each public method targets one column and one comparison. It validates its
' input, then either calls m_DataQuery.AddCriteria with a column name, value, type tag and
' DataqueryOps operator, or fills in an object returned by NewQueryCriteria. Numeric columns are
' tagged "Decimal", text columns "String" and the two timestamp columns "DateTime". Calls
' accumulate on the same instance, and most setters that take a value skip blank or unparseable
' input silently rather than raising.
Imports GalriVik

''' <summary>
''' Keeps no fields of its own. Every method works on the query state held by the base class,
''' through either the m_DataQuery field or the DataQuery property, so the conditions applied depend
''' on which setters were called on this instance beforehand.
''' </summary>
Public Class V_CustomerPymtBalanceQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Accepts only text that is non-blank, passes IsNumeric and is not zero. For example, "42"
    ''' adds Sale_ID = 42 as a Decimal, while "0", "abc" or "   " add nothing, so zero can never be
    ''' matched through this method. Parsing follows the current culture's number format.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_Equals(ByVal value As String)
        ' AndAlso short-circuits, so Trim is never called on Nothing and CDbl runs only after
        ' IsNumeric has accepted the text.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec turns the text into a Decimal to match the "Decimal" tag. A 30-digit string
            ' passes IsNumeric and CDbl but is outside Decimal's range, so CDec would throw
            ' OverflowException here.
            m_DataQuery.AddCriteria("Sale_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals variant, zero is allowed, so "0" adds Sale_ID &gt; 0. The original string,
    ''' not a converted number, is handed to AddCriteria with the "Decimal" tag, so any conversion
    ''' happens inside AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sale_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Configures the object returned by NewQueryCriteria with the InQuery operator and the
    ''' caller's list as StaticInValues. The items are not checked for being numeric, and no
    ''' DataType is set. An empty list changes nothing, and a Nothing list raises
    ''' NullReferenceException at Count.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' Reaches the query through the DataQuery property, while the AddCriteria-based
            ' setters use the m_DataQuery field.
            Dim criteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "Sale_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional: each call adds one IsNull criterion, passing String.Empty as the value
    ''' because there is no operand to compare against.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IsNull()
        m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Mirrors the IsNull setter. Calling both for the same column adds both conditions, and
    ''' nothing here prevents that.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same gate as the Sale_ID setter. Negative numbers pass because only zero is excluded, so
    ''' "-5" adds Cust_ID = -5, while Nothing, blank, non-numeric and zero input are ignored.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Any numeric threshold is accepted, including zero and negatives. For example, "-1" adds
    ''' Cust_ID &gt; -1 with the raw string as its value.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Produces the same kind of InQuery criterion as the other IN_List setters. A non-numeric
    ''' string in the list reaches this numeric column unchanged, since only the list's Count is
    ''' checked.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "Cust_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Cust_ID_IsNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Cust_ID_IsNotNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Because zero is skipped, "0.00" adds nothing. A nonzero amount such as "19.990" becomes a
    ''' Decimal equal to 19.99, so trailing zeros in the input make no difference to the value
    ''' compared.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero passes here, so "0" adds Amnt_NR &gt; 0, a condition that the Equals setter's zero rule
    ''' never produces for this column.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' The amounts go in as the caller's strings, not as Decimals, unlike the Equals setter, which
    ''' converts with CDec.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "Amnt_NR"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Each call adds a criterion with no input check; repeated calls add repeated conditions.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Text setters reject only Nothing and whitespace-only input, and they pass the original
    ''' untrimmed value, so " AB " keeps its spaces. This setter omits the fifth AddCriteria
    ''' argument that SetWhere_PymtType_EqualsNoCase sets to True.
    ''' </summary>
    Public Sub SetWhere_PymtType_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("PymtType", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains, StartsWith and EndsWith all pass True as the fifth AddCriteria argument. The text
    ''' is passed exactly as typed, with no wildcard handling done in this class.
    ''' </summary>
    Public Sub SetWhere_PymtType_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("PymtType", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Same validation as Contains; only the DataqueryOps operator differs.
    ''' </summary>
    Public Sub SetWhere_PymtType_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("PymtType", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_PymtType_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("PymtType", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Identical to the Equals setter except for the trailing True, which is also what the "ENC"
    ''' option of SetWhere_PymtType sends.
    ''' </summary>
    Public Sub SetWhere_PymtType_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("PymtType", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on a short option code: "C" for Contains, "E" or empty for plain equals, "SW" for
    ''' starts-with, "EW" for ends-with, and "ENC" for the True-flagged equals. Any other code, such
    ''' as "X", adds nothing, even when the value is valid.
    ''' </summary>
    Public Sub SetWhere_PymtType(ByVal value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("PymtType", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("PymtType", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("PymtType", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("PymtType", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("PymtType", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A list whose only items are blank strings still has a Count above zero, so it produces an
    ''' InQuery criterion.
    ''' </summary>
    Public Sub SetWhere_PymtType_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "PymtType"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds the condition on every call, using the "String" tag to match the other PymtType
    ''' setters.
    ''' </summary>
    Public Sub SetWhere_PymtType_IsNull()
        m_DataQuery.AddCriteria("PymtType", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_PymtType_IsNotNull()
        m_DataQuery.AddCriteria("PymtType", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' IsDate gates the input, so text that does not parse as a date in the current culture adds
    ''' nothing. CDate of a date-only string yields midnight, and no truncation is requested here,
    ''' unlike SetWhere_Pay_DT_DateTrunc.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Pay_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The two-argument overload defaults TruncDateField to True.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Pay_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' StartValue decides whether anything is added; EndValue only chooses the operator. A
    ''' parseable start and end give Pay_DT Between start and end. A parseable start with a Nothing,
    ''' blank or unparseable end falls back to Pay_DT = start. A blank or unparseable start adds
    ''' nothing, even when EndValue is valid.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' IsDate(Nothing) returns False, so a missing EndValue raises no exception and routes
            ' the call to the ElseIf branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Filled field by field because this case needs Endvalue and TruncDate, which none
                ' of the AddCriteria calls in this class pass.
                Dim criteria = m_DataQuery.NewQueryCriteria()
                criteria.colname = "Pay_DT"
                criteria.value = CDate(StartValue)
                ' Start and end are not reordered or compared, so a start later than the end is
                ' passed on exactly as given.
                criteria.Endvalue = CDate(EndValue)
                criteria.op = DataqueryOps.Between
                ' No DataType is set in this branch, while the single-date branch below sets
                ' "DateTime".
                criteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' Reached when only the start parses; it becomes an equality on that single date,
                ' still carrying the caller's truncation flag.
                Dim criteria = m_DataQuery.NewQueryCriteria()
                criteria.colname = "Pay_DT"
                criteria.value = CDate(StartValue)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = TruncDateField
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Does the same as the single-date fallback of SetWhere_Pay_DT_Range with TruncDateField True,
    ''' but takes one value. TruncDate is always True and DataType is always "DateTime".
    ''' </summary>
    Public Sub SetWhere_Pay_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim criteria = m_DataQuery.NewQueryCriteria()
            criteria.colname = "Pay_DT"
            criteria.value = CDate(value)
            criteria.op = DataqueryOps._Equals
            criteria.TruncDate = True
            criteria.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Takes an already typed Date, so there is no parsing or blank check. Even the default Date
    ''' value, which is what Nothing becomes for a Date parameter, is added as a criterion.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Pay_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Combined with SetWhere_Pay_DT_GreaterThan, this adds two independent conditions on the exact
    ''' timestamp, without the TruncDate flag that the Range setters set.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Pay_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Pay_DT_IsNull()
        m_DataQuery.AddCriteria("Pay_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Pay_DT_IsNotNull()
        m_DataQuery.AddCriteria("Pay_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' This is the exact-match counterpart for Creat_DT. CDate of a date-only string yields
    ''' midnight, and no truncation is requested here; SetWhere_Creat_DT_DateTrunc is the variant
    ''' that sets TruncDate.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Like the Pay_DT version, this overload defaults truncation to True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Follows the same rules as the Pay_DT range: a valid start is required, a valid end turns the
    ''' condition into Between, and an invalid or missing end degrades it to equality on the start
    ''' date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' When both values parse, they are passed in the order given, with no check that the
            ' start precedes the end.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim criteria = m_DataQuery.NewQueryCriteria()
                criteria.colname = "Creat_DT"
                criteria.value = CDate(StartValue)
                criteria.Endvalue = CDate(EndValue)
                criteria.op = DataqueryOps.Between
                ' The caller's TruncDateField value is copied to TruncDate, and DataType is left
                ' unset on this path.
                criteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' Fallback when only StartValue parses: a single equality criterion with DataType
                ' "DateTime".
                Dim criteria = m_DataQuery.NewQueryCriteria()
                criteria.colname = "Creat_DT"
                criteria.value = CDate(StartValue)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = TruncDateField
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Always sets TruncDate True and DataType "DateTime"; blank or unparseable input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim criteria = m_DataQuery.NewQueryCriteria()
            criteria.colname = "Creat_DT"
            criteria.value = CDate(value)
            criteria.op = DataqueryOps._Equals
            criteria.TruncDate = True
            criteria.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Accepts any Date without validation, so Date.MinValue is passed through like any other
    ''' value.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Strict-less-than counterpart of the GreaterThan setter; each call adds its own condition.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Reg_Num_NR uses the same numeric gate, so "0" is skipped and "3" becomes the
    ''' Decimal 3.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Reg_Num_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The raw string is sent, and zero is allowed, so "0" adds Reg_Num_NR &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Num_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Only Count is checked; the items are passed on as strings with no numeric test and no
    ''' DataType.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "Reg_Num_NR"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Reg_Num_NR_IsNull()
        m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Reg_Num_NR_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same nonzero-numeric rule as the other Decimal columns. For example, "1001" adds pos_sale_nr
    ''' = 1001 as a Decimal, and "0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_pos_sale_nr_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("pos_sale_nr", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The threshold is not converted or range-checked here, unlike the CDec conversion in the
    ''' Equals setter.
    ''' </summary>
    Public Sub SetWhere_pos_sale_nr_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("pos_sale_nr", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list fails at Count with NullReferenceException, as in every IN_List setter in
    ''' this class.
    ''' </summary>
    Public Sub SetWhere_pos_sale_nr_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "pos_sale_nr"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_pos_sale_nr_IsNull()
        m_DataQuery.AddCriteria("pos_sale_nr", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_pos_sale_nr_IsNotNull()
        m_DataQuery.AddCriteria("pos_sale_nr", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Card_No_TX is handled as text: Nothing or whitespace-only input is ignored, and other input
    ''' is compared as given, including leading or trailing spaces.
    ''' </summary>
    Public Sub SetWhere_Card_No_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Matches a fragment anywhere in the column, passing True as the fifth argument like the other
    ''' pattern setters.
    ''' </summary>
    Public Sub SetWhere_Card_No_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Card_No_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Card_No_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same call as Equals plus the True flag, matching what "ENC" produces in SetWhere_Card_No_TX.
    ''' </summary>
    Public Sub SetWhere_Card_No_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The option codes are the same as those of SetWhere_PymtType. An empty or Nothing code gives
    ''' plain equals, and an unrecognised code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Card_No_TX(ByVal value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Items are stored as strings, which suits this text column; an empty list is skipped.
    ''' </summary>
    Public Sub SetWhere_Card_No_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "Card_No_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Card_No_TX_IsNull()
        m_DataQuery.AddCriteria("Card_No_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Card_No_TX_IsNotNull()
        m_DataQuery.AddCriteria("Card_No_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Ref_Sale_Pay_CD equality takes the untrimmed value, so "A1" and "A1 " produce different
    ''' criteria.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Ref_Sale_Pay_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds a starts-with criterion with the True flag; the prefix is sent exactly as typed.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Sale_Pay_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Sale_Pay_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option-code dispatcher for Ref_Sale_Pay_CD. "SW", for example, becomes Startswith with True,
    ''' and "E" becomes equals without the flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD(ByVal value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds its criterion through NewQueryCriteria, like the other list setters, instead of
    ''' calling AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "Ref_Sale_Pay_CD"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Ref_Sale_Pay_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Sale_Pay_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Invoice_ID is numeric, so blank, non-numeric and zero input are dropped; "-2" passes and
    ''' adds Invoice_ID = -2.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Invoice_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike equality, zero is a valid threshold here, and the value stays a string.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Invoice_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Invoice_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "Invoice_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds the IsNull condition on every call, with a placeholder empty value and the "Decimal"
    ''' tag.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_IsNull()
        m_DataQuery.AddCriteria("Invoice_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Invoice_ID_IsNotNull()
        m_DataQuery.AddCriteria("Invoice_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Pymt_ID equality uses the same three checks in order: not Nothing or blank, IsNumeric, then
    ''' nonzero via CDbl.
    ''' </summary>
    Public Sub SetWhere_Pymt_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Pymt_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Any value IsNumeric accepts is forwarded as text, including "0" and negatives.
    ''' </summary>
    Public Sub SetWhere_Pymt_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Pymt_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' List members are not filtered, so duplicates or blanks in the list are passed on as they
    ''' are.
    ''' </summary>
    Public Sub SetWhere_Pymt_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "Pymt_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Pymt_ID_IsNull()
        m_DataQuery.AddCriteria("Pymt_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Pymt_ID_IsNotNull()
        m_DataQuery.AddCriteria("Pymt_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' InvoiceNo_TX is a text column, so numeric-looking input such as "007" is kept as the string
    ''' "007", with its leading zeros, rather than converted.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_InvoiceNo_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_InvoiceNo_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' Ends-with match with the True flag; a whitespace-only value never reaches AddCriteria.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_InvoiceNo_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option-code table as the other text columns; only "C", "E", empty or Nothing, "SW",
    ''' "EW" and "ENC" add anything.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX(ByVal value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty list leaves the query unchanged rather than adding an IN clause with no values.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "InvoiceNo_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_InvoiceNo_TX_IsNull()
        m_DataQuery.AddCriteria("InvoiceNo_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_InvoiceNo_TX_IsNotNull()
        m_DataQuery.AddCriteria("InvoiceNo_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Pay_CD equality passes no fifth argument, while the NoCase, Contains, StartsWith and
    ''' EndsWith variants pass True.
    ''' </summary>
    Public Sub SetWhere_Pay_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Pay_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Pay_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Pay_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Pay_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Pay_CD", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Pay_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Pay_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Pay_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Pay_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' With value "Z" and option "EW", this adds Pay_CD EndsWith "Z" with the True flag; with
    ''' option "X", it adds nothing.
    ''' </summary>
    Public Sub SetWhere_Pay_CD(ByVal value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Pay_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Pay_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Pay_CD", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Pay_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Pay_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The caller's list object is assigned to StaticInValues after the Count check only.
    ''' </summary>
    Public Sub SetWhere_Pay_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "Pay_CD"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Pay_CD_IsNull()
        m_DataQuery.AddCriteria("Pay_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Pay_CD_IsNotNull()
        m_DataQuery.AddCriteria("Pay_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Doc_Num_TX equality; the guard checks the trimmed text, but the untrimmed value is what gets
    ''' stored.
    ''' </summary>
    Public Sub SetWhere_Doc_Num_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Doc_Num_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Prefix match with the True flag, using the same guard as the other Doc_Num_TX setters.
    ''' </summary>
    Public Sub SetWhere_Doc_Num_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Doc_Num_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Doc_Num_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatcher for Doc_Num_TX. A blank value makes the option code irrelevant, because nothing
    ''' is added.
    ''' </summary>
    Public Sub SetWhere_Doc_Num_TX(ByVal value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds an InQuery criterion for Doc_Num_TX, with the list assigned as StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Doc_Num_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "Doc_Num_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Doc_Num_TX_IsNull()
        m_DataQuery.AddCriteria("Doc_Num_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Doc_Num_TX_IsNotNull()
        m_DataQuery.AddCriteria("Doc_Num_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Ref_Customer_CD equality uses the plain form, with no True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Customer_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match with the True flag; the guard rejects only Nothing and whitespace-only text.
    ''' </summary>
    Public Sub SetWhere_Ref_Customer_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Customer_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Customer_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Customer_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatcher for Ref_Customer_CD. An empty or Nothing QueryOption gives the plain equals from
    ''' the "E" branch, not the flagged one.
    ''' </summary>
    Public Sub SetWhere_Ref_Customer_CD(ByVal value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Nothing is checked beyond a non-zero Count before the list becomes StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Ref_Customer_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "Ref_Customer_CD"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Ref_Customer_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Customer_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Customer_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Customer_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' FullName equality compares the whole string as given, spaces included.
    ''' </summary>
    Public Sub SetWhere_FullName_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on FullName with the True flag, so a partial name such as "an" is passed as typed.
    ''' </summary>
    Public Sub SetWhere_FullName_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_FullName_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_FullName_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_FullName_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatcher for FullName. "C" gives Contains, and "ENC" gives equals with the True flag.
    ''' </summary>
    Public Sub SetWhere_FullName(ByVal value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The list is passed on as given, so it can hold several full names for the IN criterion.
    ''' </summary>
    Public Sub SetWhere_FullName_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "FullName"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_FullName_IsNull()
        m_DataQuery.AddCriteria("FullName", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_FullName_IsNotNull()
        m_DataQuery.AddCriteria("FullName", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Activ_YN is tagged "String" and gets the same text guard as the other text columns; any
    ''' non-blank text is accepted, not just specific codes.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same as the Activ_YN Equals setter except that True is passed as the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatcher for Activ_YN; unrecognised option codes add no condition.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Items are not checked against any set of allowed codes before being stored as
    ''' StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "Activ_YN"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Check_TX equality uses the untrimmed text, and whitespace-only input is ignored.
    ''' </summary>
    Public Sub SetWhere_Check_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Check_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Check_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Check_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Starts-with match on Check_TX, sending the True flag like the other pattern setters.
    ''' </summary>
    Public Sub SetWhere_Check_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Check_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Check_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Check_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Check_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Check_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatcher for Check_TX. "E" and empty or Nothing codes share the plain equals, and "ENC"
    ''' alone reaches the flagged equals.
    ''' </summary>
    Public Sub SetWhere_Check_TX(ByVal value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Check_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Check_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Check_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Check_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Check_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Follows the same pattern as every other IN_List setter: a Count check, then the InQuery
    ''' operator and StaticInValues assigned on a NewQueryCriteria object.
    ''' </summary>
    Public Sub SetWhere_Check_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "Check_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds the IsNull condition for Check_TX on every call; repeated calls add repeated
    ''' conditions.
    ''' </summary>
    Public Sub SetWhere_Check_TX_IsNull()
        m_DataQuery.AddCriteria("Check_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds the IsNotNull condition for Check_TX unconditionally, tagged "String".
    ''' </summary>
    Public Sub SetWhere_Check_TX_IsNotNull()
        m_DataQuery.AddCriteria("Check_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

End Class
