' Builds filter criteria on the shared m_DataQuery object, one column at a time, for item numbers,
' prices, margins, quantities, store, warehouse and location IDs, a price-change date and location
' names. Each public SetWhere method checks its input and then adds at most one criterion. Blank,
' non-numeric or non-date text is dropped silently, so callers can pass raw form fields without
' checking them first. Calls add up in the order they are made. No method here clears or reads
' back the criteria. String columns take an option code or a method per operator. Numeric columns
' follow an Equals/GreaterThan/IN/IsNull/IsNotNull pattern.
Imports GalriVik

Partial Public Class CostChangeQueryHelper
    Inherits BaseQueryHelper


#Region "Query Where Functions"

#Region "Where_Base_Item_No"
    ''' <summary>
    ''' Turns a short option code into a match operator on Base_Item_No. "C" means contains, "E" or
    ''' an empty code means plain equals, "SW" means starts with and "EW" means ends with. "ENC"
    ''' means equals with the trailing True flag. Any other code, such as "X" or Nothing-like
    ''' lowercase "c", matches no branch and adds no criterion. Comparisons use "=" on strings, so
    ''' the codes are case-sensitive.
    ''' </summary>
    Public Sub SetWhere_Base_Item_No(ByVal value As String, ByVal QueryOption As String)

        ' OrElse short-circuits, so Trim runs only on a non-Nothing value. A value of "   " counts
        ' as blank and adds nothing. A value that gets through is passed on untrimmed, so " 123"
        ' keeps its leading space.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Base_Item_No", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Base_Item_No", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Base_Item_No", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Base_Item_No", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Base_Item_No", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub
    ''' <summary>
    ''' The list must not be Nothing, because Count is read with no guard. An empty list exits
    ''' early. The criterion comes from DataQuery.NewQueryCriteria rather than m_DataQuery. Only its
    ''' column, InQuery operator and StaticInValues are set here.
    ''' </summary>
    Public Sub SetWhere_Base_Item_No_IN_List(values As List(Of String))

        If values.Count <= 0 Then Exit Sub

        Dim InQueryCriteria = DataQuery.NewQueryCriteria()
        InQueryCriteria.colname = "Base_Item_No"
        InQueryCriteria.op = DataqueryOps.InQuery
        InQueryCriteria.StaticInValues = values

    End Sub
    ''' <summary>
    ''' String.Empty fills the value slot. Only the column, the "String" type label and the IsNull
    ''' operator carry meaning.
    ''' </summary>
    Public Sub SetWhere_Base_Item_No_IsNull()
        m_DataQuery.AddCriteria("Base_Item_No", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Base_Item_No_IsNotNull()
        m_DataQuery.AddCriteria("Base_Item_No", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where_Base_Price_Nr"
    ''' <summary>
    ''' Three guards run in order: blank, then not numeric, then zero. For example, "abc" fails
    ''' IsNumeric, and "0.00" passes IsNumeric but CDbl gives 0, so neither adds a criterion.
    ''' "12.50" gets through and is added as the Decimal 12.5.
    ''' </summary>
    Public Sub SetWhere_Base_Price_Nr_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        ' Zero is treated as "no filter", so an Equals search can never look for a zero price. Use
        ' IsNull or another operator when that is needed.
        If CDbl(value) = 0 Then Exit Sub

        ' CDec converts the text under the current culture, so the stored value is a Decimal, not
        ' the original string.
        m_DataQuery.AddCriteria("Base_Price_Nr", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Unlike Equals, this method skips no zero: "0" adds a GreaterThan criterion with the value
    ''' "0". The raw string, not a converted Decimal, goes to AddCriteria under the "Decimal" type
    ''' label.
    ''' </summary>
    Public Sub SetWhere_Base_Price_Nr_GreaterThan(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub

        m_DataQuery.AddCriteria("Base_Price_Nr", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' The strings in the list are not checked for being numeric before they are handed over for
    ''' this Decimal column. A Nothing list throws on the Count check.
    ''' </summary>
    Public Sub SetWhere_Base_Price_Nr_IN_List(values As List(Of String))

        If values.Count <= 0 Then Exit Sub

        Dim InQueryCriteria = DataQuery.NewQueryCriteria()
        InQueryCriteria.colname = "Base_Price_Nr"
        InQueryCriteria.op = DataqueryOps.InQuery
        InQueryCriteria.StaticInValues = values

    End Sub
    Public Sub SetWhere_Base_Price_Nr_IsNull()
        m_DataQuery.AddCriteria("Base_Price_Nr", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Base_Price_Nr_IsNotNull()
        m_DataQuery.AddCriteria("Base_Price_Nr", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where_Base_Item_Name_TX"
    ''' <summary>
    ''' Plain equals is added without the trailing flag. The EqualsNoCase method below passes True
    ''' for the same operator.
    ''' </summary>
    Public Sub SetWhere_Base_Item_Name_TX_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Base_Item_Name_TX", value, "String", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Contains, StartsWith and EndsWith on this column all pass the trailing True flag, the same
    ''' flag the dispatcher uses for its "C", "SW" and "EW" codes.
    ''' </summary>
    Public Sub SetWhere_Base_Item_Name_TX_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Base_Item_Name_TX", value, "String", DataqueryOps.Contains, True)

    End Sub
    Public Sub SetWhere_Base_Item_Name_TX_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Base_Item_Name_TX", value, "String", DataqueryOps.Startswith, True)

    End Sub
    Public Sub SetWhere_Base_Item_Name_TX_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Base_Item_Name_TX", value, "String", DataqueryOps.EndsWith, True)

    End Sub
    ''' <summary>
    ''' Differs from the Equals method only in the trailing True argument to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Base_Item_Name_TX_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Base_Item_Name_TX", value, "String", DataqueryOps._Equals, True)

    End Sub
    ''' <summary>
    ''' Uses the same code-to-operator mapping as SetWhere_Base_Item_No, applied to
    ''' Base_Item_Name_TX. For example, ("Bolt", "SW") adds a StartsWith criterion with the flag,
    ''' and ("Bolt", "ENC") adds equals with the flag. An unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Base_Item_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Base_Item_Name_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Base_Item_Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Base_Item_Name_TX", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Base_Item_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Base_Item_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub
    ''' <summary>
    ''' IN filter on the name column. An empty list adds nothing, and a Nothing list throws on
    ''' Count.
    ''' </summary>
    Public Sub SetWhere_Base_Item_Name_TX_IN_List(values As List(Of String))

        If values.Count <= 0 Then Exit Sub

        Dim InQueryCriteria = DataQuery.NewQueryCriteria()
        InQueryCriteria.colname = "Base_Item_Name_TX"
        InQueryCriteria.op = DataqueryOps.InQuery
        InQueryCriteria.StaticInValues = values

    End Sub
    ''' <summary>
    ''' IsNull and IsNotNull take no value, so nothing is checked and a criterion is added on every
    ''' call. Calling both adds two opposing criteria.
    ''' </summary>
    Public Sub SetWhere_Base_Item_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Base_Item_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Base_Item_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Base_Item_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where_Base_Target_Margin_NR"
    ''' <summary>
    ''' Same blank, numeric and zero guards as the other numeric Equals methods. A margin of "0" is
    ''' ignored, while "0.15" becomes the Decimal 0.15.
    ''' </summary>
    Public Sub SetWhere_Base_Target_Margin_NR_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub

        m_DataQuery.AddCriteria("Base_Target_Margin_NR", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' No zero check here, so "0" adds a criterion. The value keeps its string form under the
    ''' "Decimal" label.
    ''' </summary>
    Public Sub SetWhere_Base_Target_Margin_NR_GreaterThan(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub

        m_DataQuery.AddCriteria("Base_Target_Margin_NR", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' Creates an InQuery criterion for Base_Target_Margin_NR through DataQuery.NewQueryCriteria
    ''' with the caller's list of strings.
    ''' </summary>
    Public Sub SetWhere_Base_Target_Margin_NR_IN_List(values As List(Of String))

        If values.Count <= 0 Then Exit Sub

        Dim InQueryCriteria = DataQuery.NewQueryCriteria()
        InQueryCriteria.colname = "Base_Target_Margin_NR"
        InQueryCriteria.op = DataqueryOps.InQuery
        InQueryCriteria.StaticInValues = values

    End Sub
    Public Sub SetWhere_Base_Target_Margin_NR_IsNull()
        m_DataQuery.AddCriteria("Base_Target_Margin_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Base_Target_Margin_NR_IsNotNull()
        m_DataQuery.AddCriteria("Base_Target_Margin_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where_NewBasePrice"
    ''' <summary>
    ''' NewBasePrice uses the same guard chain. For example, " 9.99 " gets through, because
    ''' IsNumeric and CDec accept surrounding spaces, and is added as 9.99.
    ''' </summary>
    Public Sub SetWhere_NewBasePrice_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub

        m_DataQuery.AddCriteria("NewBasePrice", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Negative text such as "-5" passes IsNumeric and is added as is.
    ''' </summary>
    Public Sub SetWhere_NewBasePrice_GreaterThan(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub

        m_DataQuery.AddCriteria("NewBasePrice", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub
    Public Sub SetWhere_NewBasePrice_IN_List(values As List(Of String))

        If values.Count <= 0 Then Exit Sub

        Dim InQueryCriteria = DataQuery.NewQueryCriteria()
        InQueryCriteria.colname = "NewBasePrice"
        InQueryCriteria.op = DataqueryOps.InQuery
        InQueryCriteria.StaticInValues = values

    End Sub
    Public Sub SetWhere_NewBasePrice_IsNull()
        m_DataQuery.AddCriteria("NewBasePrice", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_NewBasePrice_IsNotNull()
        m_DataQuery.AddCriteria("NewBasePrice", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where_Case_Qty_NR"
    ''' <summary>
    ''' A case quantity of zero cannot be matched through this method, because CDbl("0") = 0 exits
    ''' before AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Case_Qty_NR_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub

        m_DataQuery.AddCriteria("Case_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' GreaterThan with "0" is accepted and passed as the string "0".
    ''' </summary>
    Public Sub SetWhere_Case_Qty_NR_GreaterThan(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub

        m_DataQuery.AddCriteria("Case_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub
    Public Sub SetWhere_Case_Qty_NR_IN_List(values As List(Of String))

        If values.Count <= 0 Then Exit Sub

        Dim InQueryCriteria = DataQuery.NewQueryCriteria()
        InQueryCriteria.colname = "Case_Qty_NR"
        InQueryCriteria.op = DataqueryOps.InQuery
        InQueryCriteria.StaticInValues = values

    End Sub
    Public Sub SetWhere_Case_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Case_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Case_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Case_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where_Store_ID"
    ''' <summary>
    ''' Store_ID is compared as a Decimal. The zero guard means "0" adds no criterion, so IsNull is
    ''' the way to filter rows with no store.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub

        m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub

        m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' The column name, the InQuery operator and the list are set on the new criterion. The values
    ''' stay strings even though the column is filtered as "Decimal" elsewhere.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(values As List(Of String))

        If values.Count <= 0 Then Exit Sub

        Dim InQueryCriteria = DataQuery.NewQueryCriteria()
        InQueryCriteria.colname = "Store_ID"
        InQueryCriteria.op = DataqueryOps.InQuery
        InQueryCriteria.StaticInValues = values

    End Sub
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where_Last_Price_Change_DT"
    ''' <summary>
    ''' IsDate screens the text before CDate, so text that cannot be parsed under the current
    ''' culture adds nothing instead of throwing.
    ''' </summary>
    Public Sub SetWhere_Last_Price_Change_DT_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsDate(value) Then Exit Sub

        m_DataQuery.AddCriteria("Last_Price_Change_DT", CDate(value), "DateTime", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Two-argument overload that defaults TruncDateField to True.
    ''' </summary>
    Public Sub SetWhere_Last_Price_Change_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Last_Price_Change_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Only StartValue is checked for blank. EndValue decides between a Between filter and a
    ''' single-day equality filter.
    ''' </summary>
    Public Sub SetWhere_Last_Price_Change_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub

        ' IsDate(Nothing) and IsDate("") are False. So a missing or unparseable end value sends
        ' control to the Else branch rather than throwing on CDate.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            ' Between criterion built on a criterion object from m_DataQuery.NewQueryCriteria,
            ' with both bounds converted by CDate. The DataType is not set here, unlike in the
            ' equality branch below.
            With m_DataQuery.NewQueryCriteria()
                .colname = "Last_Price_Change_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataqueryOps.Between
                .TruncDate = TruncDateField
            End With
        Else
            ' The start value alone becomes an equality match. For example, a valid start with an
            ' end of "n/a" filters to that start date, truncated by default. A start that is not a
            ' date adds nothing.
            If IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Last_Price_Change_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If

    End Sub
    ''' <summary>
    ''' Always sets TruncDate True, so the caller cannot switch it off here, unlike the Range
    ''' overload.
    ''' </summary>
    Public Sub SetWhere_Last_Price_Change_DT_DateTrunc(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsDate(value) Then Exit Sub
        With m_DataQuery.NewQueryCriteria()
            .colname = "Last_Price_Change_DT"
            .value = CDate(value)
            .op = DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With

    End Sub
    ''' <summary>
    ''' Takes a Date, not text, so nothing is validated. The default Date value is still added as a
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Last_Price_Change_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Last_Price_Change_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Same as GreaterThan but with the LessThan operator. A pair of calls gives an open-ended
    ''' range without TruncDate.
    ''' </summary>
    Public Sub SetWhere_Last_Price_Change_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Last_Price_Change_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' The "DateTime" label goes with an empty value. Only the operator matters for null checks.
    ''' </summary>
    Public Sub SetWhere_Last_Price_Change_DT_IsNull()
        m_DataQuery.AddCriteria("Last_Price_Change_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Last_Price_Change_DT_IsNotNull()
        m_DataQuery.AddCriteria("Last_Price_Change_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where_Min_Max_ID"
    ''' <summary>
    ''' Min_Max_ID follows the numeric Equals pattern: blank, non-numeric and zero inputs add
    ''' nothing, and others are converted with CDec.
    ''' </summary>
    Public Sub SetWhere_Min_Max_ID_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub

        m_DataQuery.AddCriteria("Min_Max_ID", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' "0" passes here and is sent as the string "0".
    ''' </summary>
    Public Sub SetWhere_Min_Max_ID_GreaterThan(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub

        m_DataQuery.AddCriteria("Min_Max_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' IN filter on Min_Max_ID from a list of strings. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Min_Max_ID_IN_List(values As List(Of String))

        If values.Count <= 0 Then Exit Sub

        Dim InQueryCriteria = DataQuery.NewQueryCriteria()
        InQueryCriteria.colname = "Min_Max_ID"
        InQueryCriteria.op = DataqueryOps.InQuery
        InQueryCriteria.StaticInValues = values

    End Sub
    Public Sub SetWhere_Min_Max_ID_IsNull()
        m_DataQuery.AddCriteria("Min_Max_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Min_Max_ID_IsNotNull()
        m_DataQuery.AddCriteria("Min_Max_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where_Warehouse_ID"
    ''' <summary>
    ''' A Warehouse_ID of zero is skipped, so "0" behaves like an empty field.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub

        m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' The string value is passed as is, without CDec, unlike the Equals method.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub

        m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' The list must not be Nothing. Its items are not checked for being numeric.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IN_List(values As List(Of String))

        If values.Count <= 0 Then Exit Sub

        Dim InQueryCriteria = DataQuery.NewQueryCriteria()
        InQueryCriteria.colname = "Warehouse_ID"
        InQueryCriteria.op = DataqueryOps.InQuery
        InQueryCriteria.StaticInValues = values

    End Sub
    Public Sub SetWhere_Warehouse_ID_IsNull()
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Warehouse_ID_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where_Order_Min_Qty_NR"
    ''' <summary>
    ''' Order_Min_Qty_NR follows the same guard chain. "2.5" gets through as the Decimal 2.5.
    ''' </summary>
    Public Sub SetWhere_Order_Min_Qty_NR_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub

        m_DataQuery.AddCriteria("Order_Min_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' A GreaterThan on "0" is allowed, since only Equals skips zero.
    ''' </summary>
    Public Sub SetWhere_Order_Min_Qty_NR_GreaterThan(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub

        m_DataQuery.AddCriteria("Order_Min_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' Sets the InQuery operator and the static values on a new criterion for Order_Min_Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Order_Min_Qty_NR_IN_List(values As List(Of String))

        If values.Count <= 0 Then Exit Sub

        Dim InQueryCriteria = DataQuery.NewQueryCriteria()
        InQueryCriteria.colname = "Order_Min_Qty_NR"
        InQueryCriteria.op = DataqueryOps.InQuery
        InQueryCriteria.StaticInValues = values

    End Sub
    Public Sub SetWhere_Order_Min_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Order_Min_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Order_Min_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Order_Min_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where_Order_Max_Qty_NR"
    ''' <summary>
    ''' Order_Max_Qty_NR Equals. Zero, blank and non-numeric input are all skipped.
    ''' </summary>
    Public Sub SetWhere_Order_Max_Qty_NR_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub

        m_DataQuery.AddCriteria("Order_Max_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' The value is passed in its string form under the "Decimal" label.
    ''' </summary>
    Public Sub SetWhere_Order_Max_Qty_NR_GreaterThan(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub

        m_DataQuery.AddCriteria("Order_Max_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' An empty list exits. Otherwise an InQuery criterion is set up for Order_Max_Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Order_Max_Qty_NR_IN_List(values As List(Of String))

        If values.Count <= 0 Then Exit Sub

        Dim InQueryCriteria = DataQuery.NewQueryCriteria()
        InQueryCriteria.colname = "Order_Max_Qty_NR"
        InQueryCriteria.op = DataqueryOps.InQuery
        InQueryCriteria.StaticInValues = values

    End Sub
    Public Sub SetWhere_Order_Max_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Order_Max_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Order_Max_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Order_Max_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where_Primary_Item_Location_ID"
    ''' <summary>
    ''' Primary_Item_Location_ID is compared as a Decimal. "0" is ignored by the zero guard.
    ''' </summary>
    Public Sub SetWhere_Primary_Item_Location_ID_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub

        m_DataQuery.AddCriteria("Primary_Item_Location_ID", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' No zero skip. The raw string goes to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Primary_Item_Location_ID_GreaterThan(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub

        m_DataQuery.AddCriteria("Primary_Item_Location_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' IN filter for Primary_Item_Location_ID. A Nothing list throws on Count.
    ''' </summary>
    Public Sub SetWhere_Primary_Item_Location_ID_IN_List(values As List(Of String))

        If values.Count <= 0 Then Exit Sub

        Dim InQueryCriteria = DataQuery.NewQueryCriteria()
        InQueryCriteria.colname = "Primary_Item_Location_ID"
        InQueryCriteria.op = DataqueryOps.InQuery
        InQueryCriteria.StaticInValues = values

    End Sub
    Public Sub SetWhere_Primary_Item_Location_ID_IsNull()
        m_DataQuery.AddCriteria("Primary_Item_Location_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Primary_Item_Location_ID_IsNotNull()
        m_DataQuery.AddCriteria("Primary_Item_Location_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where_Primary_Item_Location_Name_Tx"
    ''' <summary>
    ''' Plain equals on the location name, without the trailing flag used by EqualsNoCase.
    ''' </summary>
    Public Sub SetWhere_Primary_Item_Location_Name_Tx_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Primary_Item_Location_Name_Tx", value, "String", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Contains, StartsWith and EndsWith all pass True as the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Primary_Item_Location_Name_Tx_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Primary_Item_Location_Name_Tx", value, "String", DataqueryOps.Contains, True)

    End Sub
    Public Sub SetWhere_Primary_Item_Location_Name_Tx_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Primary_Item_Location_Name_Tx", value, "String", DataqueryOps.Startswith, True)

    End Sub
    Public Sub SetWhere_Primary_Item_Location_Name_Tx_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Primary_Item_Location_Name_Tx", value, "String", DataqueryOps.EndsWith, True)

    End Sub
    ''' <summary>
    ''' Same operator as Equals, with the trailing True argument added.
    ''' </summary>
    Public Sub SetWhere_Primary_Item_Location_Name_Tx_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Primary_Item_Location_Name_Tx", value, "String", DataqueryOps._Equals, True)

    End Sub
    ''' <summary>
    ''' Same option-code dispatch as the other string columns. For example, ("North", "EW") adds
    ''' EndsWith with the flag, ("North", "") adds plain equals, and an unlisted code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Primary_Item_Location_Name_Tx(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Primary_Item_Location_Name_Tx", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Primary_Item_Location_Name_Tx", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Primary_Item_Location_Name_Tx", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Primary_Item_Location_Name_Tx", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Primary_Item_Location_Name_Tx", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub
#End Region

#End Region

End Class
