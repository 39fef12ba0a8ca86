''' <summary>
''' Turns caller-supplied filter values for the V_TopSixVendorItemReport query into criteria on the
''' query object inherited from the base class. Each public method targets one column with one
''' comparison, passing the column name and a type tag ("Decimal", "String" or "DateTime") as
''' literals. Numeric-ID and amount columns get equality, greater-than, IN-list and null tests; text
''' columns add contains, starts-with, ends-with, a case flag variant and a code-driven dispatcher;
''' Sale_DT gets equality, range, truncated-date, bound and null tests. Most methods silently do
''' nothing on Nothing, blank or unparseable input, so a caller can pass every form field and only
''' filled ones reach the query. IN-list and Sale_DT range methods configure objects from
''' NewQueryCriteria instead of calling AddCriteria.
''' </summary>
Public Class V_TopSixVendorItemReportQueryHelper : Inherits GalriVik.BaseQueryHelper

#Region "QueryBuilder Support For V_TopSixVendorItemReport"
    ''' <summary>
    ''' The constructor has an empty body; m_DataQuery and the DataQuery property that every
    ''' SetWhere method uses are not declared in this class, so they come from the base class.
    ''' </summary>
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Adds Item_ID equality only when the text is present, numeric and nonzero; otherwise nothing
    ''' is added. For example "42" gives Item_ID = 42D, while "0", " 0.00 " or "abc" add nothing, so
    ''' zero can never be used as an equality filter through this method.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        ' The AndAlso chain evaluates left to right and stops at the first False, so Trim is never
        ' called on Nothing and CDbl runs only after IsNumeric has accepted the text, which keeps
        ' the conversion from throwing on non-numeric input.
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec converts the text before it is handed over, so the query receives a Decimal
            ' value that agrees with the "Decimal" tag rather than the original string.
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Strict greater-than on Item_ID. Unlike the Equals method there is no zero check, so "0" is
    ''' accepted and produces Item_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If ((Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim()))) AndAlso IsNumeric(value) Then
            ' The raw string goes to AddCriteria unconverted; the "Decimal" tag is the only type
            ' information passed with it, and any surrounding spaces in value are forwarded as
            ' given.
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IN test on Item_ID. values must not be Nothing because Count is read before anything else;
    ''' an empty list leaves the query untouched.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            ' Rather than AddCriteria, a criteria object is obtained from NewQueryCriteria through
            ' the DataQuery property and filled in place; nothing else is done with it here, so
            ' its effect depends on NewQueryCriteria tying it to the query.
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Item_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            ' The list is handed over as given; its strings are not checked here for being numeric
            ' or non-blank, and no DataType is assigned.
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' A null test needs no input, so String.Empty fills the value slot of AddCriteria while the
    ''' "Decimal" tag stays the same as in the other Item_ID methods.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Same placeholder value and type tag as the IsNull method; only the operator differs.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' SKU_TX starts the text-column pattern: Nothing, empty or all-whitespace input is ignored,
    ''' otherwise the value goes to AddCriteria as typed. Equals here passes no trailing True
    ''' argument, which is the only thing separating it from EqualsNoCase.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            ' Trim is used only for the blank check; the untrimmed value reaches the query, so "
            ' AB1 " is sent with its spaces.
            m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains, StartsWith and EndsWith share this shape and differ only in the operator; all
    ''' three pass True as the last AddCriteria argument.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_Contains(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Same guard and trailing True as Contains, with the StartsWith operator.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_StartsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same guard and trailing True as Contains, with the EndsWith operator.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_EndsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Identical to SetWhere_SKU_TX_Equals except for the trailing True passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_EqualsNoCase(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Chooses the comparison from a short code: "C" contains, "E" or empty plain equals, "SW"
    ''' starts with, "EW" ends with, "ENC" equals with the True flag. Any other code adds nothing,
    ''' and the value guard runs before the code is looked at.
    ''' </summary>
    Public Sub SetWhere_SKU_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN test on SKU_TX with the same rules as the Item_ID list method: values must not be
    ''' Nothing, an empty list does nothing, and the object from NewQueryCriteria is configured in
    ''' place.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "SKU_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on SKU_TX; String.Empty is only a placeholder for the unused value argument.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_IsNull()
        m_DataQuery.AddCriteria("SKU_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null counterpart of SetWhere_SKU_TX_IsNull.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_IsNotNull()
        m_DataQuery.AddCriteria("SKU_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Qty equality follows the numeric pattern: "3" gives Qty = 3D, but "0" is rejected by the
    ''' CDbl check, so a zero quantity cannot be matched with this method.
    ''' </summary>
    Public Sub SetWhere_Qty_Equals(ByVal value As String)
        ' CDbl and CDec both parse using the current culture, as IsNumeric does, so the decimal
        ' separator accepted depends on the thread's culture.
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Qty", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Qty greater-than accepts zero and negatives, so "0" yields Qty &gt; 0 and "-1" yields Qty
    ''' &gt; -1, both forwarded as strings.
    ''' </summary>
    Public Sub SetWhere_Qty_GreaterThan(ByVal value As String)
        If ((Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim()))) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Qty", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IN test on Qty; the strings in values are passed unchecked, unlike the numeric guard used by
    ''' the Equals method.
    ''' </summary>
    Public Sub SetWhere_Qty_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Qty"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Qty with the "Decimal" tag and an empty placeholder value.
    ''' </summary>
    Public Sub SetWhere_Qty_IsNull()
        m_DataQuery.AddCriteria("Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null counterpart of SetWhere_Qty_IsNull.
    ''' </summary>
    Public Sub SetWhere_Qty_IsNotNull()
        m_DataQuery.AddCriteria("Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' ExtPrice equality: "12.50" becomes 12.50D, while any text that parses to zero, such as
    ''' "0.00", adds nothing.
    ''' </summary>
    Public Sub SetWhere_ExtPrice_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("ExtPrice", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' ExtPrice greater-than forwards the string as typed once IsNumeric accepts it, including
    ''' negatives and zero.
    ''' </summary>
    Public Sub SetWhere_ExtPrice_GreaterThan(ByVal value As String)
        If ((Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim()))) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("ExtPrice", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IN test on ExtPrice; values must not be Nothing and an empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_ExtPrice_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "ExtPrice"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on ExtPrice using the shared placeholder pattern.
    ''' </summary>
    Public Sub SetWhere_ExtPrice_IsNull()
        m_DataQuery.AddCriteria("ExtPrice", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null counterpart of SetWhere_ExtPrice_IsNull.
    ''' </summary>
    Public Sub SetWhere_ExtPrice_IsNotNull()
        m_DataQuery.AddCriteria("ExtPrice", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Cost equality: only exact zero is rejected, so "-2" passes the guard and becomes Cost = -2D.
    ''' </summary>
    Public Sub SetWhere_Cost_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Cost", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Cost greater-than with no zero check; the string is forwarded unconverted.
    ''' </summary>
    Public Sub SetWhere_Cost_GreaterThan(ByVal value As String)
        If ((Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim()))) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Cost", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IN test on Cost, configured through NewQueryCriteria like the other list methods.
    ''' </summary>
    Public Sub SetWhere_Cost_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Cost"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Cost.
    ''' </summary>
    Public Sub SetWhere_Cost_IsNull()
        m_DataQuery.AddCriteria("Cost", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null counterpart of SetWhere_Cost_IsNull.
    ''' </summary>
    Public Sub SetWhere_Cost_IsNotNull()
        m_DataQuery.AddCriteria("Cost", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' GrossProfit equality: negative values such as "-4.75" pass because the check is CDbl(value)
    ''' &lt;&gt; 0, but a zero profit cannot be matched here.
    ''' </summary>
    Public Sub SetWhere_GrossProfit_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("GrossProfit", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' GrossProfit greater-than; "0" is accepted and gives GrossProfit &gt; 0, forwarded as the
    ''' original string.
    ''' </summary>
    Public Sub SetWhere_GrossProfit_GreaterThan(ByVal value As String)
        If ((Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim()))) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("GrossProfit", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IN test on GrossProfit; an empty list leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_GrossProfit_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "GrossProfit"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on GrossProfit.
    ''' </summary>
    Public Sub SetWhere_GrossProfit_IsNull()
        m_DataQuery.AddCriteria("GrossProfit", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null counterpart of SetWhere_GrossProfit_IsNull.
    ''' </summary>
    Public Sub SetWhere_GrossProfit_IsNotNull()
        m_DataQuery.AddCriteria("GrossProfit", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Dept_ID equality with the numeric guard; "7" gives Dept_ID = 7D and "0" or blank adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Dept_ID greater-than; the string reaches AddCriteria as typed after IsNumeric accepts it.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
        If ((Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim()))) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IN test on Dept_ID; values must not be Nothing.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Dept_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Dept_ID.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null counterpart of SetWhere_Dept_ID_IsNull.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Category_ID equality; zero and non-numeric text are both ignored rather than raising an
    ''' error.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Category_ID greater-than, zero allowed.
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
        If ((Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim()))) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IN test on Category_ID, configured in place on the object from NewQueryCriteria.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Category_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Category_ID.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null counterpart of SetWhere_Category_ID_IsNull.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Sub_Category_ID equality with the same numeric and nonzero guard as the other ID columns.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Sub_Category_ID greater-than, forwarded as a string.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String)
        If ((Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim()))) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IN test on Sub_Category_ID; an empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Sub_Category_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Sub_Category_ID.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null counterpart of SetWhere_Sub_Category_ID_IsNull.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Dept equality on the text column, as distinct from the numeric Dept_ID; blank input adds
    ''' nothing and the value is not trimmed.
    ''' </summary>
    Public Sub SetWhere_Dept_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Dept contains; like every text variant with the trailing True, it passes the untrimmed
    ''' value.
    ''' </summary>
    Public Sub SetWhere_Dept_Contains(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Dept starts-with, same guard as Contains.
    ''' </summary>
    Public Sub SetWhere_Dept_StartsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Dept ends-with, same guard as Contains.
    ''' </summary>
    Public Sub SetWhere_Dept_EndsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Dept equality carrying the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Dept_EqualsNoCase(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven Dept filter; "E", empty or Nothing give plain equality, "ENC" the flagged
    ''' equality, and unrecognised codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Dept(ByVal value As String, ByVal QueryOption As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN test on Dept text values; values must not be Nothing.
    ''' </summary>
    Public Sub SetWhere_Dept_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Dept"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Dept with the "String" tag.
    ''' </summary>
    Public Sub SetWhere_Dept_IsNull()
        m_DataQuery.AddCriteria("Dept", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null counterpart of SetWhere_Dept_IsNull.
    ''' </summary>
    Public Sub SetWhere_Dept_IsNotNull()
        m_DataQuery.AddCriteria("Dept", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Category text equality; a whitespace-only value such as "   " is treated as blank and
    ''' ignored.
    ''' </summary>
    Public Sub SetWhere_Category_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Category contains with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Category_Contains(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Category starts-with.
    ''' </summary>
    Public Sub SetWhere_Category_StartsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Category ends-with.
    ''' </summary>
    Public Sub SetWhere_Category_EndsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Category equality with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Category_EqualsNoCase(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven Category filter following the same mapping as SetWhere_SKU_TX: "C", "E"/empty,
    ''' "SW", "EW", "ENC".
    ''' </summary>
    Public Sub SetWhere_Category(ByVal value As String, ByVal QueryOption As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN test on Category text values.
    ''' </summary>
    Public Sub SetWhere_Category_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Category"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Category.
    ''' </summary>
    Public Sub SetWhere_Category_IsNull()
        m_DataQuery.AddCriteria("Category", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null counterpart of SetWhere_Category_IsNull.
    ''' </summary>
    Public Sub SetWhere_Category_IsNotNull()
        m_DataQuery.AddCriteria("Category", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' SubCategory text equality; note the column name has no underscore, unlike the numeric
    ''' Sub_Category_ID.
    ''' </summary>
    Public Sub SetWhere_SubCategory_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("SubCategory", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' SubCategory contains.
    ''' </summary>
    Public Sub SetWhere_SubCategory_Contains(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("SubCategory", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' SubCategory starts-with.
    ''' </summary>
    Public Sub SetWhere_SubCategory_StartsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("SubCategory", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' SubCategory ends-with.
    ''' </summary>
    Public Sub SetWhere_SubCategory_EndsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("SubCategory", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' SubCategory equality with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_SubCategory_EqualsNoCase(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("SubCategory", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven SubCategory filter; if value is blank nothing is added whatever the code.
    ''' </summary>
    Public Sub SetWhere_SubCategory(ByVal value As String, ByVal QueryOption As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("SubCategory", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("SubCategory", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("SubCategory", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("SubCategory", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("SubCategory", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN test on SubCategory.
    ''' </summary>
    Public Sub SetWhere_SubCategory_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "SubCategory"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on SubCategory.
    ''' </summary>
    Public Sub SetWhere_SubCategory_IsNull()
        m_DataQuery.AddCriteria("SubCategory", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null counterpart of SetWhere_SubCategory_IsNull.
    ''' </summary>
    Public Sub SetWhere_SubCategory_IsNotNull()
        m_DataQuery.AddCriteria("SubCategory", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Store_ID equality; "0" is skipped, so passing a zero store number leaves the query without a
    ''' store filter rather than matching store zero.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Store_ID greater-than, zero allowed.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If ((Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim()))) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IN test on Store_ID, for example a list holding "1" and "3"; strings are not validated here.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Store_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Store_ID.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null counterpart of SetWhere_Store_ID_IsNull.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' mfgname text equality; the column name is used in lowercase exactly as written.
    ''' </summary>
    Public Sub SetWhere_mfgname_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("mfgname", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' mfgname contains.
    ''' </summary>
    Public Sub SetWhere_mfgname_Contains(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("mfgname", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' mfgname starts-with.
    ''' </summary>
    Public Sub SetWhere_mfgname_StartsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("mfgname", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' mfgname ends-with.
    ''' </summary>
    Public Sub SetWhere_mfgname_EndsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("mfgname", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' mfgname equality with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_mfgname_EqualsNoCase(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("mfgname", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven mfgname filter using the shared code mapping.
    ''' </summary>
    Public Sub SetWhere_mfgname(ByVal value As String, ByVal QueryOption As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("mfgname", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("mfgname", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("mfgname", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("mfgname", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("mfgname", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN test on mfgname.
    ''' </summary>
    Public Sub SetWhere_mfgname_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "mfgname"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on mfgname.
    ''' </summary>
    Public Sub SetWhere_mfgname_IsNull()
        m_DataQuery.AddCriteria("mfgname", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null counterpart of SetWhere_mfgname_IsNull.
    ''' </summary>
    Public Sub SetWhere_mfgname_IsNotNull()
        m_DataQuery.AddCriteria("mfgname", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Style_TX text equality with the blank guard.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Style_TX contains.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Style_TX starts-with.
    ''' </summary>
    Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Style_TX ends-with.
    ''' </summary>
    Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Style_TX equality with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven Style_TX filter; unknown codes such as "X" add nothing.
    ''' </summary>
    Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN test on Style_TX.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Style_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Style_TX.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IsNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null counterpart of SetWhere_Style_TX_IsNull.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IsNotNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Size_TX text equality with the blank guard.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Size_TX contains.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Size_TX starts-with.
    ''' </summary>
    Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Size_TX ends-with.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Size_TX equality with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven Size_TX filter using the shared code mapping.
    ''' </summary>
    Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN test on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Size_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IsNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null counterpart of SetWhere_Size_TX_IsNull.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IsNotNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Name_TX text equality with the blank guard.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Name_TX contains.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Name_TX starts-with.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Name_TX ends-with.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Name_TX equality with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven Name_TX filter; the value guard runs first, so a blank value with any code adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN test on Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Name_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null counterpart of SetWhere_Name_TX_IsNull.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Mfg_ID equality with the numeric and nonzero guard.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Mfg_ID greater-than, forwarded as a string.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)
        If ((Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim()))) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IN test on Mfg_ID.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Mfg_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Mfg_ID.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IsNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null counterpart of SetWhere_Mfg_ID_IsNull.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' VendorPartNo is handled as text, so a numeric-looking part number such as "00123" is passed
    ''' as typed, leading zeros kept.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' VendorPartNo contains.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Contains(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' VendorPartNo starts-with.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_StartsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' VendorPartNo ends-with.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_EndsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' VendorPartNo equality with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_EqualsNoCase(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven VendorPartNo filter using the shared code mapping.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo(ByVal value As String, ByVal QueryOption As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN test on VendorPartNo.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "VendorPartNo"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on VendorPartNo.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_IsNull()
        m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null counterpart of SetWhere_VendorPartNo_IsNull.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_IsNotNull()
        m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Vendor_ID equality; "0" is ignored, as with every numeric Equals method in this class.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Vendor_ID greater-than, zero allowed.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)
        If ((Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim()))) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IN test on Vendor_ID.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Vendor_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Vendor_ID.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNull()
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null counterpart of SetWhere_Vendor_ID_IsNull.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Vendor_Name_TX text equality with the blank guard.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Vendor_Name_TX contains.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Vendor_Name_TX starts-with.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Vendor_Name_TX ends-with.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Vendor_Name_TX equality with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven Vendor_Name_TX filter using the shared code mapping.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN test on Vendor_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Vendor_Name_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Vendor_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null counterpart of SetWhere_Vendor_Name_TX_IsNull.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' exclude_from_report_yn is handled as a text column, so its value is compared as a string
    ''' with no restriction on which letters are allowed.
    ''' </summary>
    Public Sub SetWhere_exclude_from_report_yn_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' exclude_from_report_yn contains.
    ''' </summary>
    Public Sub SetWhere_exclude_from_report_yn_Contains(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' exclude_from_report_yn starts-with.
    ''' </summary>
    Public Sub SetWhere_exclude_from_report_yn_StartsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' exclude_from_report_yn ends-with.
    ''' </summary>
    Public Sub SetWhere_exclude_from_report_yn_EndsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' exclude_from_report_yn equality with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_exclude_from_report_yn_EqualsNoCase(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven exclude_from_report_yn filter using the shared code mapping.
    ''' </summary>
    Public Sub SetWhere_exclude_from_report_yn(ByVal value As String, ByVal QueryOption As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN test on exclude_from_report_yn.
    ''' </summary>
    Public Sub SetWhere_exclude_from_report_yn_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "exclude_from_report_yn"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on exclude_from_report_yn; rows where the flag is unset are selected by this
    ''' rather than by an Equals call, since blank input to Equals adds nothing.
    ''' </summary>
    Public Sub SetWhere_exclude_from_report_yn_IsNull()
        m_DataQuery.AddCriteria("exclude_from_report_yn", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null counterpart of SetWhere_exclude_from_report_yn_IsNull.
    ''' </summary>
    Public Sub SetWhere_exclude_from_report_yn_IsNotNull()
        m_DataQuery.AddCriteria("exclude_from_report_yn", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Default_Vendor_YN text equality; as with the other text columns, a blank value adds no
    ''' filter rather than matching empty strings.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Default_Vendor_YN contains.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_Contains(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Default_Vendor_YN starts-with.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_StartsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Default_Vendor_YN ends-with.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_EndsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Default_Vendor_YN equality with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_EqualsNoCase(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven Default_Vendor_YN filter using the shared code mapping.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN(ByVal value As String, ByVal QueryOption As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN test on Default_Vendor_YN.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Default_Vendor_YN"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Default_Vendor_YN.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_IsNull()
        m_DataQuery.AddCriteria("Default_Vendor_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null counterpart of SetWhere_Default_Vendor_YN_IsNull.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_IsNotNull()
        m_DataQuery.AddCriteria("Default_Vendor_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Sale_DT equality from text; IsDate guards CDate so unparseable input adds nothing instead of
    ''' throwing. No TruncDate flag is set here, unlike SetWhere_Sale_DT_DateTrunc, so the full
    ''' DateTime from CDate, time part included, is what is passed.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Sale_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Two-argument form forwards to the overload below with TruncDateField set to True.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Sale_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' StartValue is required: if it is Nothing, blank or not a date, nothing is added even when
    ''' EndValue is a valid date. EndValue is optional and decides between a Between criterion and a
    ''' single-date equality.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If (Not (StartValue Is Nothing)) AndAlso Not (String.IsNullOrEmpty(StartValue.Trim())) Then
            ' IsDate(Nothing) returns False, so a missing EndValue falls through to the ElseIf
            ' branch. Start and end are not compared, so a start later than the end is passed as
            ' given.
            If (IsDate(StartValue) AndAlso (IsDate(EndValue))) Then
                Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Sale_DT"
                ' Both ends are converted with CDate, which parses using the current culture,
                ' before being stored on the criteria object.
                qc.value = CDate(StartValue)
                qc.Endvalue = CDate(EndValue)
                qc.op = GalriVik.DataqueryOps.Between
                ' TruncDate carries the caller's choice; with the two-argument overload it is
                ' True.
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Sale_DT"
                qc.value = CDate(StartValue)
                qc.op = GalriVik.DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                ' This branch sets DataType explicitly; the Between branch above assigns no
                ' DataType.
                qc.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Equality on Sale_DT with TruncDate forced True, the same criterion the range method builds
    ''' when only a start date is valid and the default overload is used.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_DateTrunc(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso Not (String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = "Sale_DT"
            qc.value = CDate(value)
            qc.op = GalriVik.DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Takes a DateTime, so no parsing or guard is applied; passing Nothing gives
    ''' DateTime.MinValue, and the comparison is strict.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Strict less-than counterpart; used together with SetWhere_Sale_DT_GreaterThan it gives an
    ''' open interval with no TruncDate flag.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Null test on Sale_DT with the "DateTime" tag and an empty placeholder value.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_IsNull()
        m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null counterpart of SetWhere_Sale_DT_IsNull.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_IsNotNull()
        m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

End Class
