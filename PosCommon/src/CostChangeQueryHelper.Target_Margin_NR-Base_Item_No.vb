' Builds filter criteria for cost-change queries, one public method per column and comparison,
' each handing at most one criterion to the inherited m_DataQuery through AddCriteria. Numeric
' columns, tagged "Decimal", get Equals, GreaterThan, IN_List, IsNull and IsNotNull setters. The
' two _YN columns and Base_Item_No, tagged "String", get equals, contains, starts-with, ends-with
' and no-case setters instead of GreaterThan. The setters share no state except m_DataQuery, so
' callers may call any mix in any order. Input that fails a setter's checks is ignored without
' raising.
Imports GalriVik

Partial Public Class CostChangeQueryHelper
    Inherits BaseQueryHelper

#Region "Where Clauses"

    ''' <summary>
    ''' Accepts any numeric text, zero and negatives included, so "0" yields a Target_Margin_NR &gt;
    ''' 0 criterion, unlike the Equals setters, which drop zero.
    ''' </summary>
    Public Sub SetWhere_Target_Margin_NR_GreaterThan(ByVal value As String)
        ' The Nothing test must come first because AndAlso short-circuits; otherwise value.Trim
        ' would throw on Nothing. The Trim test rejects whitespace-only input such as "   ".
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) Then
            ' The threshold goes to AddCriteria as the original string, with "Decimal" as the type
            ' tag, rather than being converted with CDec as the Equals setters do.
            m_DataQuery.AddCriteria("Target_Margin_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' An empty list leaves the query unchanged. A Nothing list throws NullReferenceException at
    ''' the Count test, because nothing guards it.
    ''' </summary>
    Public Sub SetWhere_Target_Margin_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim c = DataQuery.NewQueryCriteria()
            c.colname = "Target_Margin_NR"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' No input is checked, so every call reaches AddCriteria. String.Empty only fills the value
    ''' argument, which a null test has no use for.
    ''' </summary>
    Public Sub SetWhere_Target_Margin_NR_IsNull()
        m_DataQuery.AddCriteria("Target_Margin_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Like IsNull, this runs unconditionally, and String.Empty is just a filler operand.
    ''' </summary>
    Public Sub SetWhere_Target_Margin_NR_IsNotNull()
        m_DataQuery.AddCriteria("Target_Margin_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Zero counts as "no filter": "0" or "0.00" passes IsNumeric but fails the CDbl(value)
    ''' &lt;&gt; 0 test, so nothing is added, while "-2.5" adds Extra_Cost_NR = -2.5.
    ''' </summary>
    Public Sub SetWhere_Extra_Cost_NR_Equals(ByVal value As String)
        ' Because of AndAlso ordering, CDbl is reached only after IsNumeric succeeds, so text such
        ' as "abc" stops at the IsNumeric test instead of throwing a conversion error.
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) AndAlso
            CDbl(value) <> 0 Then
            ' The value goes in as a Decimal from CDec, whereas the GreaterThan setter passes the
            ' raw string.
            m_DataQuery.AddCriteria("Extra_Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The only guard is numeric input, so a negative bound such as "-5" still adds Extra_Cost_NR
    ''' &gt; -5.
    ''' </summary>
    Public Sub SetWhere_Extra_Cost_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) Then
            m_DataQuery.AddCriteria("Extra_Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Extra_Cost_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim c = DataQuery.NewQueryCriteria()
            c.colname = "Extra_Cost_NR"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' No value is involved, so this null filter cannot be skipped by bad input.
    ''' </summary>
    Public Sub SetWhere_Extra_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Extra_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Extra_Cost_NR_IsNotNull()
        m_DataQuery.AddCriteria("Extra_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same zero rule as the other Equals setters: an exact zero in any spelling adds no
    ''' Freight_Cost_NR criterion. The zero test runs on a Double, and the stored value is a
    ''' Decimal.
    ''' </summary>
    Public Sub SetWhere_Freight_Cost_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) AndAlso
            CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Freight_Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' "0" is accepted here and gives Freight_Cost_NR &gt; 0, which is one way to require a
    ''' positive freight cost even though Equals cannot match zero.
    ''' </summary>
    Public Sub SetWhere_Freight_Cost_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) Then
            m_DataQuery.AddCriteria("Freight_Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Freight_Cost_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim c = DataQuery.NewQueryCriteria()
            c.colname = "Freight_Cost_NR"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Freight_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Freight_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Freight_Cost_NR_IsNotNull()
        m_DataQuery.AddCriteria("Freight_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' For example, "19.99" passes all four tests and adds Reg_Price_NR = 19.99 as a Decimal, while
    ''' "" stops at the Trim test and Nothing stops at the first test.
    ''' </summary>
    Public Sub SetWhere_Reg_Price_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) AndAlso
            CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Reg_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The comparison is strictly greater, so "19.99" excludes rows whose Reg_Price_NR is exactly
    ''' 19.99.
    ''' </summary>
    Public Sub SetWhere_Reg_Price_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Reg_Price_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim c = DataQuery.NewQueryCriteria()
            c.colname = "Reg_Price_NR"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Reg_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Reg_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Reg_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Amnt_NR equality follows the shared pattern: Nothing, blank, non-numeric or zero input
    ''' leaves m_DataQuery untouched.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) AndAlso
            CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The untrimmed string is forwarded as typed. Blank input was already rejected by the Trim
    ''' test.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) Then
            m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Amnt_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim c = DataQuery.NewQueryCriteria()
            c.colname = "Amnt_NR"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order: Nothing, blank, numeric, then non-zero. The first failure ends
    ''' the method with no criterion added.
    ''' </summary>
    Public Sub SetWhere_Average_Margin_Cost_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) AndAlso
            CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Average_Margin_Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Average_Margin_Cost_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) Then
            m_DataQuery.AddCriteria("Average_Margin_Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' When values is non-empty, the criterion's column, operator and StaticInValues are filled
    ''' from the list as given, with no numeric check on its entries.
    ''' </summary>
    Public Sub SetWhere_Average_Margin_Cost_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim c = DataQuery.NewQueryCriteria()
            c.colname = "Average_Margin_Cost_NR"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Average_Margin_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Average_Margin_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Average_Margin_Cost_NR_IsNotNull()
        m_DataQuery.AddCriteria("Average_Margin_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' As with the other margin-cost columns, passing "0" cannot produce an equality filter on
    ''' zero. IsNull and IsNotNull are the only value-free filters here.
    ''' </summary>
    Public Sub SetWhere_Catalog_Margin_Cost_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) AndAlso
            CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Catalog_Margin_Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Catalog_Margin_Cost_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) Then
            m_DataQuery.AddCriteria("Catalog_Margin_Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Catalog_Margin_Cost_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim c = DataQuery.NewQueryCriteria()
            c.colname = "Catalog_Margin_Cost_NR"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Catalog_Margin_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Catalog_Margin_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Catalog_Margin_Cost_NR_IsNotNull()
        m_DataQuery.AddCriteria("Catalog_Margin_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Quantities are tagged "Decimal" too, so "3" becomes the Decimal 3 before it reaches
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Inventory_Qty_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) AndAlso
            CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Inventory_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A fractional bound such as "2.5" is accepted, since only IsNumeric is checked and the value
    ''' is not rounded.
    ''' </summary>
    Public Sub SetWhere_Inventory_Qty_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) Then
            m_DataQuery.AddCriteria("Inventory_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Inventory_Qty_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim c = DataQuery.NewQueryCriteria()
            c.colname = "Inventory_Qty_NR"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Inventory_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Inventory_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Inventory_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Inventory_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Cost_Discount_NR equality uses the same four-step guard, so a discount of zero cannot be
    ''' matched through this setter.
    ''' </summary>
    Public Sub SetWhere_Cost_Discount_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) AndAlso
            CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Cost_Discount_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Cost_Discount_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) Then
            m_DataQuery.AddCriteria("Cost_Discount_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Cost_Discount_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim c = DataQuery.NewQueryCriteria()
            c.colname = "Cost_Discount_NR"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Cost_Discount_NR_IsNull()
        m_DataQuery.AddCriteria("Cost_Discount_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Cost_Discount_NR_IsNotNull()
        m_DataQuery.AddCriteria("Cost_Discount_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The suggested-price setters repeat the numeric pattern; only the column name passed to
    ''' AddCriteria differs.
    ''' </summary>
    Public Sub SetWhere_Sugg_Price_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) AndAlso
            CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Sugg_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Sugg_Price_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sugg_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Sugg_Price_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim c = DataQuery.NewQueryCriteria()
            c.colname = "Sugg_Price_NR"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Sugg_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Sugg_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Sugg_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Sugg_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Example: "0.35" adds Sugg_Margin_NR = 0.35 as a Decimal, while "0" is dropped by the
    ''' non-zero test.
    ''' </summary>
    Public Sub SetWhere_Sugg_Margin_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) AndAlso
            CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Sugg_Margin_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Sugg_Margin_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sugg_Margin_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Sugg_Margin_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim c = DataQuery.NewQueryCriteria()
            c.colname = "Sugg_Margin_NR"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Sugg_Margin_NR_IsNull()
        m_DataQuery.AddCriteria("Sugg_Margin_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Sugg_Margin_NR_IsNotNull()
        m_DataQuery.AddCriteria("Sugg_Margin_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' String columns skip IsNumeric and the zero test. Any non-blank text is passed untrimmed, so
    ''' " Y" keeps its leading space.
    ''' </summary>
    Public Sub SetWhere_Update_Base_Case_Costs_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Update_Base_Case_Costs_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) Then
            ' The trailing True is the only extra argument the pattern-match setters pass to
            ' AddCriteria. The plain _Equals setter omits it.
            m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Update_Base_Case_Costs_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Update_Base_Case_Costs_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Update_Base_Case_Costs_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) Then
            ' This differs from SetWhere_Update_Base_Case_Costs_YN_Equals only by the trailing
            ' True passed to AddCriteria.
            m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on a short option code: "C" gives Contains, "E" or "" gives _Equals without the
    ''' flag, "SW" gives StartsWith, "EW" gives EndsWith and "ENC" gives _Equals with True. Any
    ''' other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Update_Base_Case_Costs_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) Then
            ' The blank-value check runs before the option is examined, so an empty value adds
            ' nothing whatever the option is.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Update_Base_Case_Costs_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim c = DataQuery.NewQueryCriteria()
            c.colname = "Update_Base_Case_Costs_YN"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' The column is tagged "String" here, matching the other Update_Base_Case_Costs_YN setters.
    ''' </summary>
    Public Sub SetWhere_Update_Base_Case_Costs_YN_IsNull()
        m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Update_Base_Case_Costs_YN_IsNotNull()
        m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Auto_Update_Cost_YN has the same string setter family as Update_Base_Case_Costs_YN, and each
    ''' method differs only in the column name.
    ''' </summary>
    Public Sub SetWhere_Auto_Update_Cost_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Auto_Update_Cost_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Auto_Update_Cost_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Auto_Update_Cost_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' The trailing True is what separates this from SetWhere_Auto_Update_Cost_YN_Equals.
    ''' </summary>
    Public Sub SetWhere_Auto_Update_Cost_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same option codes and branch order as SetWhere_Update_Base_Case_Costs_YN. For
    ''' example, ("Y", "SW") adds a StartsWith criterion with True, and ("Y", "X") adds none.
    ''' </summary>
    Public Sub SetWhere_Auto_Update_Cost_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list is a no-op, and values is read only through Count and the StaticInValues
    ''' assignment.
    ''' </summary>
    Public Sub SetWhere_Auto_Update_Cost_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim c = DataQuery.NewQueryCriteria()
            c.colname = "Auto_Update_Cost_YN"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Auto_Update_Cost_YN_IsNull()
        m_DataQuery.AddCriteria("Auto_Update_Cost_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Auto_Update_Cost_YN_IsNotNull()
        m_DataQuery.AddCriteria("Auto_Update_Cost_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Although this is an ID, it is validated and stored as a Decimal, so "0" is treated as no
    ''' filter and "42" becomes Base_Item_ID = 42.
    ''' </summary>
    Public Sub SetWhere_Base_Item_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) AndAlso
            CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Base_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' "0" passes here, so Base_Item_ID &gt; 0 can be requested even though Equals ignores zero.
    ''' </summary>
    Public Sub SetWhere_Base_Item_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) Then
            m_DataQuery.AddCriteria("Base_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Base_Item_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim c = DataQuery.NewQueryCriteria()
            c.colname = "Base_Item_ID"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' The "Decimal" tag is kept even though no value is compared.
    ''' </summary>
    Public Sub SetWhere_Base_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Base_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Base_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Base_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Base_Item_No is filtered as text, so numeric-looking input such as "00123" is not converted
    ''' and keeps its leading zeros.
    ''' </summary>
    Public Sub SetWhere_Base_Item_No_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Base_Item_No", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The value is forwarded untrimmed with the True flag, so surrounding spaces are part of what
    ''' is searched for.
    ''' </summary>
    Public Sub SetWhere_Base_Item_No_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Base_Item_No", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Base_Item_No_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Base_Item_No", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' As with the other pattern setters, Nothing or whitespace-only input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Base_Item_No_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Base_Item_No", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same guard as SetWhere_Base_Item_No_Equals. The only difference in the call is the final
    ''' True argument.
    ''' </summary>
    Public Sub SetWhere_Base_Item_No_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Base_Item_No", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


#End Region

End Class
