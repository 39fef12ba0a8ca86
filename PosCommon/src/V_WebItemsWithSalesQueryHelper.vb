' Turns caller-supplied strings, dates and lists into filter criteria on the query object
' inherited from GalriVik.BaseQueryHelper. Each public method targets one column and one kind of
' comparison. It checks or converts its input, then passes the column name, the value, a type tag
' and an operator to m_DataQuery.AddCriteria, or fills in a criteria object obtained from
' NewQueryCriteria. Blank, unparsable or, for numeric equality, zero input returns silently
' without adding anything, so callers can pass raw form fields straight through. Nothing here
' removes or replaces an earlier criterion, so each successful call adds to what previous calls
' set.
Imports GalriVik

''' <summary>
''' Keeps no fields of its own; every method works only on the m_DataQuery or DataQuery member
''' provided by the base class.
''' </summary>
Public Class V_WebItemsWithSalesQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' Numeric equality takes three guards before conversion. "12" adds Item_ID = 12D, while "", "
    ''' ", "abc", "0" and "0.00" all return without adding a criterion.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)

        ' The Nothing test must come first, and OrElse short-circuits it, because calling Trim on
        ' Nothing would throw. Whitespace-only input counts as blank, but later steps receive the
        ' original untrimmed string.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Without this check, CDbl and CDec below would raise InvalidCastException on text such as
        ' "12a".
        If Not IsNumeric(value) Then Exit Sub
        ' Zero is read as "no filter", so Item_ID = 0 cannot be requested through this method.
        ' "0", "0.0" and "-0" all compare equal to zero here.
        If CDbl(value) = 0 Then Exit Sub
        ' The value is converted to Decimal before it is handed over, which matches the "Decimal"
        ' type tag.
        m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Unlike the Equals variant, zero is allowed here, so "0" adds Item_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        ' The checked string itself, not a converted number, is passed with the "Decimal" tag, so
        ' "5" goes to AddCriteria as the text "5".
        m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' IN filter built from a list of strings. Count is read first, so the list must not be
    ''' Nothing, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))

        If values.Count = 0 Then Exit Sub
        ' This path uses DataQuery.NewQueryCriteria instead of m_DataQuery.AddCriteria and sets
        ' the criteria fields one by one. No type tag is set, and the list entries get no numeric
        ' check.
        Dim objDataQueryCriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        objDataQueryCriteria.colname = "Item_ID"
        objDataQueryCriteria.op = DataqueryOps.InQuery
        ' The caller's list is assigned as given; its entries are not trimmed, validated or
        ' converted here.
        objDataQueryCriteria.StaticInValues = values

    End Sub

    ''' <summary>
    ''' Needs no input. String.Empty only fills the value slot of AddCriteria, and the "Decimal" tag
    ''' matches the other setters for this column.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()

        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.isnull)

    End Sub

    ''' <summary>
    ''' Same placeholder value as IsNull, with the isnotnull operator.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNotNull()

        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.isnotnull)

    End Sub

    ''' <summary>
    ''' Text exact match. It calls AddCriteria without the trailing True argument that the Contains,
    ''' StartsWith, EndsWith and EqualsNoCase variants pass.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' No wildcard characters are added to the value here; the contains operator and the raw string
    ''' are passed as they are.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.contains, True)

    End Sub

    ''' <summary>
    ''' "0123" adds a startswith criterion on UPC_TX with the value "0123" unchanged, leading zeros
    ''' included, because text columns are never converted to numbers.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.startswith, True)

    End Sub

    ''' <summary>
    ''' Same guard and trailing True argument as StartsWith, with the endswith operator.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.endswith, True)

    End Sub

    ''' <summary>
    ''' Differs from SetWhere_UPC_TX_Equals only by the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Dispatches on an option code. "C" means contains, "E" or empty means an exact match without
    ''' the flag, "SW" means starts with, "EW" means ends with, and "ENC" means an exact match with
    ''' the True flag. Any other code adds nothing. A Nothing QueryOption compares equal to
    ''' String.Empty under VB string "=", so it takes the exact-match branch.
    ''' </summary>
    Public Sub SetWhere_UPC_TX(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' The If/ElseIf chain stops at the first match. An empty option therefore always ends in
        ' the second branch, the exact match without the flag.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.endswith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' String-column IN list. As with the numeric lists, a Nothing list throws on Count, while an
    ''' empty one returns without touching the query.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IN_List(ByVal values As List(Of String))

        If values.Count = 0 Then Exit Sub
        Dim objDataQueryCriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        objDataQueryCriteria.colname = "UPC_TX"
        objDataQueryCriteria.op = DataqueryOps.InQuery
        objDataQueryCriteria.StaticInValues = values

    End Sub

    ''' <summary>
    ''' The placeholder value carries the "String" tag here, not "Decimal", to match this column's
    ''' other setters.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IsNull()

        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.isnull)

    End Sub

    Public Sub SetWhere_UPC_TX_IsNotNull()

        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.isnotnull)

    End Sub

    ''' <summary>
    ''' Same pattern as the UPC_TX setters, applied to Name_TX. A value of " bread " is not blank,
    ''' so it is passed with its surrounding spaces.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Contains on Name_TX; the value goes through unchanged, together with the True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.contains, True)

    End Sub

    ''' <summary>
    ''' Starts-with on Name_TX, with the same trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.startswith, True)

    End Sub

    ''' <summary>
    ''' Ends-with on Name_TX, with the same trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.endswith, True)

    End Sub

    ''' <summary>
    ''' Equality on Name_TX with the True flag, matching the "ENC" branch of SetWhere_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' For example, ("milk", "SW") adds a startswith criterion with the True flag, ("milk", "X")
    ''' adds nothing, and ("", "C") exits before the option is looked at.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.endswith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Name_TX IN list, built through NewQueryCriteria like the other list setters.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))

        If values.Count = 0 Then Exit Sub
        Dim objDataQueryCriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        objDataQueryCriteria.colname = "Name_TX"
        objDataQueryCriteria.op = DataqueryOps.InQuery
        objDataQueryCriteria.StaticInValues = values

    End Sub

    ''' <summary>
    ''' Null test on Name_TX using the String.Empty placeholder.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()

        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.isnull)

    End Sub

    ''' <summary>
    ''' Not-null test on Name_TX using the same placeholder.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNotNull()

        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.isnotnull)

    End Sub

    ''' <summary>
    ''' Tax_YN is handled as free text. Any non-blank string, not only single letters, is accepted
    ''' and passed through.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Contains on Tax_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.contains, True)

    End Sub

    ''' <summary>
    ''' Starts-with on Tax_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.startswith, True)

    End Sub

    ''' <summary>
    ''' Ends-with on Tax_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.endswith, True)

    End Sub

    ''' <summary>
    ''' Equality on Tax_YN with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' For example, ("Y", Nothing) reaches the exact-match branch without the flag, because a
    ''' Nothing option equals String.Empty in VB.
    ''' </summary>
    Public Sub SetWhere_Tax_YN(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.endswith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Tax_YN IN list. The list entries are passed as strings without any check.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IN_List(ByVal values As List(Of String))

        If values.Count = 0 Then Exit Sub
        Dim objDataQueryCriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        objDataQueryCriteria.colname = "Tax_YN"
        objDataQueryCriteria.op = DataqueryOps.InQuery
        objDataQueryCriteria.StaticInValues = values

    End Sub

    ''' <summary>
    ''' Null test on Tax_YN with the "String" tag.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IsNull()

        m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", DataqueryOps.isnull)

    End Sub

    ''' <summary>
    ''' Not-null test on Tax_YN with the "String" tag.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IsNotNull()

        m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", DataqueryOps.isnotnull)

    End Sub

    ''' <summary>
    ''' Exact match on Dept_Name_TX, with no trailing flag.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Contains on Dept_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.contains, True)

    End Sub

    ''' <summary>
    ''' Starts-with on Dept_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.startswith, True)

    End Sub

    ''' <summary>
    ''' Ends-with on Dept_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.endswith, True)

    End Sub

    ''' <summary>
    ''' Equality on Dept_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' The blank test runs before the option is read, so ("   ", "C") returns with no criterion
    ''' even though "C" is a valid code.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.endswith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Dept_Name_TX IN list; an empty list is a no-op.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_IN_List(ByVal values As List(Of String))

        If values.Count = 0 Then Exit Sub
        Dim objDataQueryCriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        objDataQueryCriteria.colname = "Dept_Name_TX"
        objDataQueryCriteria.op = DataqueryOps.InQuery
        objDataQueryCriteria.StaticInValues = values

    End Sub

    ''' <summary>
    ''' Null test on Dept_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_IsNull()

        m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", DataqueryOps.isnull)

    End Sub

    ''' <summary>
    ''' Not-null test on Dept_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_IsNotNull()

        m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", DataqueryOps.isnotnull)

    End Sub

    ''' <summary>
    ''' Exact match on Size_TX. A value such as "12 oz" is compared as text, and no unit parsing
    ''' happens here.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Contains on Size_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.contains, True)

    End Sub

    ''' <summary>
    ''' Starts-with on Size_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.startswith, True)

    End Sub

    ''' <summary>
    ''' Ends-with on Size_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.endswith, True)

    End Sub

    ''' <summary>
    ''' Equality on Size_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' For example, ("oz", "EW") adds an endswith criterion on Size_TX with the True flag, and
    ''' ("oz", "ew") matches none of the listed codes under the default binary string comparison, so
    ''' it adds nothing.
    ''' </summary>
    Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.endswith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Size_TX IN list, using the same NewQueryCriteria path.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IN_List(ByVal values As List(Of String))

        If values.Count = 0 Then Exit Sub
        Dim objDataQueryCriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        objDataQueryCriteria.colname = "Size_TX"
        objDataQueryCriteria.op = DataqueryOps.InQuery
        objDataQueryCriteria.StaticInValues = values

    End Sub

    ''' <summary>
    ''' Null test on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IsNull()

        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.isnull)

    End Sub

    ''' <summary>
    ''' Not-null test on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IsNotNull()

        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.isnotnull)

    End Sub

    ''' <summary>
    ''' Exact match on Unit_Name_TX, with no flag.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Contains on Unit_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.contains, True)

    End Sub

    ''' <summary>
    ''' Starts-with on Unit_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.startswith, True)

    End Sub

    ''' <summary>
    ''' Ends-with on Unit_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.endswith, True)

    End Sub

    ''' <summary>
    ''' Equality on Unit_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' For example, ("each", "ENC") adds an equality criterion with the True flag, the same
    ''' criterion that SetWhere_Unit_Name_TX_EqualsNoCase("each") adds.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.endswith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Unit_Name_TX IN list; a Nothing list throws on the Count check.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IN_List(ByVal values As List(Of String))

        If values.Count = 0 Then Exit Sub
        Dim objDataQueryCriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        objDataQueryCriteria.colname = "Unit_Name_TX"
        objDataQueryCriteria.op = DataqueryOps.InQuery
        objDataQueryCriteria.StaticInValues = values

    End Sub

    ''' <summary>
    ''' Null test on Unit_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IsNull()

        m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", DataqueryOps.isnull)

    End Sub

    ''' <summary>
    ''' Not-null test on Unit_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IsNotNull()

        m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", DataqueryOps.isnotnull)

    End Sub

    ''' <summary>
    ''' Same three guards as Item_ID. "7" adds Store_ID = 7D, and "0" adds nothing, so a store
    ''' numbered zero cannot be selected here.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Zero is allowed here, so "0" adds Store_ID &gt; 0 using the unconverted string.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Store_ID values in the list stay strings; none of the IsNumeric or zero checks of the Equals
    ''' variant apply.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))

        If values.Count = 0 Then Exit Sub
        Dim objDataQueryCriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        objDataQueryCriteria.colname = "Store_ID"
        objDataQueryCriteria.op = DataqueryOps.InQuery
        objDataQueryCriteria.StaticInValues = values

    End Sub

    ''' <summary>
    ''' Null test on Store_ID with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()

        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.isnull)

    End Sub

    ''' <summary>
    ''' Not-null test on Store_ID with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNotNull()

        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.isnotnull)

    End Sub

    ''' <summary>
    ''' Fractional input works. "0.10" is checked with CDbl as 0.1, which is not zero, and then
    ''' passed as CDec 0.10. "0.00" is skipped.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_Price_NR_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Deposit_Item_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' "0" adds Deposit_Item_Price_NR &gt; 0, which is the only way in this class to ask for a
    ''' nonzero deposit.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_Price_NR_GreaterThan(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        m_DataQuery.AddCriteria("Deposit_Item_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Deposit_Item_Price_NR IN list, taking the strings as given.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_Price_NR_IN_List(ByVal values As List(Of String))

        If values.Count = 0 Then Exit Sub
        Dim objDataQueryCriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        objDataQueryCriteria.colname = "Deposit_Item_Price_NR"
        objDataQueryCriteria.op = DataqueryOps.InQuery
        objDataQueryCriteria.StaticInValues = values

    End Sub

    ''' <summary>
    ''' Null test on Deposit_Item_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_Price_NR_IsNull()

        m_DataQuery.AddCriteria("Deposit_Item_Price_NR", String.Empty, "Decimal", DataqueryOps.isnull)

    End Sub

    ''' <summary>
    ''' Not-null test on Deposit_Item_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_Price_NR_IsNotNull()

        m_DataQuery.AddCriteria("Deposit_Item_Price_NR", String.Empty, "Decimal", DataqueryOps.isnotnull)

    End Sub

    ''' <summary>
    ''' A rate of "0" is dropped by the zero guard. A rate such as "8.25" passes and is sent as
    ''' 8.25D.
    ''' </summary>
    Public Sub SetWhere_Tax_Rate_NR_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Tax_Rate_NR", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Greater-than on Tax_Rate_NR, passing the checked string unconverted.
    ''' </summary>
    Public Sub SetWhere_Tax_Rate_NR_GreaterThan(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        m_DataQuery.AddCriteria("Tax_Rate_NR", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Tax_Rate_NR IN list.
    ''' </summary>
    Public Sub SetWhere_Tax_Rate_NR_IN_List(ByVal values As List(Of String))

        If values.Count = 0 Then Exit Sub
        Dim objDataQueryCriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        objDataQueryCriteria.colname = "Tax_Rate_NR"
        objDataQueryCriteria.op = DataqueryOps.InQuery
        objDataQueryCriteria.StaticInValues = values

    End Sub

    ''' <summary>
    ''' Null test on Tax_Rate_NR.
    ''' </summary>
    Public Sub SetWhere_Tax_Rate_NR_IsNull()

        m_DataQuery.AddCriteria("Tax_Rate_NR", String.Empty, "Decimal", DataqueryOps.isnull)

    End Sub

    ''' <summary>
    ''' Not-null test on Tax_Rate_NR.
    ''' </summary>
    Public Sub SetWhere_Tax_Rate_NR_IsNotNull()

        m_DataQuery.AddCriteria("Tax_Rate_NR", String.Empty, "Decimal", DataqueryOps.isnotnull)

    End Sub

    ''' <summary>
    ''' Negative values are not rejected. "-1.5" passes IsNumeric, is not zero, and is sent as
    ''' -1.5D.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Unit_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Greater-than on Unit_Price_NR, using the raw string with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_GreaterThan(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        m_DataQuery.AddCriteria("Unit_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Unit_Price_NR IN list.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_IN_List(ByVal values As List(Of String))

        If values.Count = 0 Then Exit Sub
        Dim objDataQueryCriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        objDataQueryCriteria.colname = "Unit_Price_NR"
        objDataQueryCriteria.op = DataqueryOps.InQuery
        objDataQueryCriteria.StaticInValues = values

    End Sub

    ''' <summary>
    ''' Null test on Unit_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_IsNull()

        m_DataQuery.AddCriteria("Unit_Price_NR", String.Empty, "Decimal", DataqueryOps.isnull)

    End Sub

    ''' <summary>
    ''' Not-null test on Unit_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_IsNotNull()

        m_DataQuery.AddCriteria("Unit_Price_NR", String.Empty, "Decimal", DataqueryOps.isnotnull)

    End Sub

    ''' <summary>
    ''' Equality on Sale_Price_NR, with the same blank, numeric and zero guards as the other numeric
    ''' columns.
    ''' </summary>
    Public Sub SetWhere_Sale_Price_NR_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Sale_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Greater-than on Sale_Price_NR; "0" is accepted.
    ''' </summary>
    Public Sub SetWhere_Sale_Price_NR_GreaterThan(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        m_DataQuery.AddCriteria("Sale_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Sale_Price_NR IN list.
    ''' </summary>
    Public Sub SetWhere_Sale_Price_NR_IN_List(ByVal values As List(Of String))

        If values.Count = 0 Then Exit Sub
        Dim objDataQueryCriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        objDataQueryCriteria.colname = "Sale_Price_NR"
        objDataQueryCriteria.op = DataqueryOps.InQuery
        objDataQueryCriteria.StaticInValues = values

    End Sub

    ''' <summary>
    ''' Null test on Sale_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Sale_Price_NR_IsNull()

        m_DataQuery.AddCriteria("Sale_Price_NR", String.Empty, "Decimal", DataqueryOps.isnull)

    End Sub

    ''' <summary>
    ''' Null test negated for Sale_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Sale_Price_NR_IsNotNull()

        m_DataQuery.AddCriteria("Sale_Price_NR", String.Empty, "Decimal", DataqueryOps.isnotnull)

    End Sub

    ''' <summary>
    ''' Date equality parses the text with IsDate and CDate and sets no truncation. A date-only
    ''' string becomes midnight, and any time of day in the input is kept.
    ''' </summary>
    Public Sub SetWhere_Last_Sale_DT_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsDate(value) Then Exit Sub
        m_DataQuery.AddCriteria("Last_Sale_DT", CDate(value), "DateTime", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' The two-argument overload forwards with TruncDateField set to True.
    ''' </summary>
    Public Sub SetWhere_Last_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String)

        SetWhere_Last_Sale_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' StartValue is required. If both strings parse, a between criterion from start to end is
    ''' added. If only the start parses, because the end is blank, Nothing or unparsable, the
    ''' criterion is an equality on the start. If the start does not parse, nothing is added. A
    ''' start later than the end is neither checked nor swapped.
    ''' </summary>
    Public Sub SetWhere_Last_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub
        ' IsDate(Nothing) returns False, so a missing EndValue falls into the ElseIf branch
        ' instead of throwing.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            ' The With block sets fields on the object returned by NewQueryCriteria; no
            ' AddCriteria call is made on this path.
            With m_DataQuery.NewQueryCriteria
                .colname = "Last_Sale_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataqueryOps.between
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Last_Sale_DT"
                .value = CDate(StartValue)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If

    End Sub

    ''' <summary>
    ''' Same as the single-date branch of the range method, except that truncation is always on.
    ''' </summary>
    Public Sub SetWhere_Last_Sale_DT_DateTrunc(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsDate(value) Then Exit Sub
        With m_DataQuery.NewQueryCriteria
            .colname = "Last_Sale_DT"
            .value = CDate(value)
            .op = DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"

        End With

    End Sub

    ''' <summary>
    ''' Takes a Date rather than a string, so there is no parsing or blank check. An unset Date
    ''' argument arrives as Date.MinValue and is passed unchanged.
    ''' </summary>
    Public Sub SetWhere_Last_Sale_DT_GreaterThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Last_Sale_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Same as GreaterThan with the LessThan operator; there is no inclusive variant in this class.
    ''' </summary>
    Public Sub SetWhere_Last_Sale_DT_LessThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Last_Sale_DT", value, "DateTime", DataqueryOps.LessThan)

    End Sub

    ''' <summary>
    ''' Null test on Last_Sale_DT, with the placeholder under the "DateTime" tag.
    ''' </summary>
    Public Sub SetWhere_Last_Sale_DT_IsNull()

        m_DataQuery.AddCriteria("Last_Sale_DT", String.Empty, "DateTime", DataqueryOps.isnull)

    End Sub

    ''' <summary>
    ''' Not-null test on Last_Sale_DT.
    ''' </summary>
    Public Sub SetWhere_Last_Sale_DT_IsNotNull()

        m_DataQuery.AddCriteria("Last_Sale_DT", String.Empty, "DateTime", DataqueryOps.isnotnull)

    End Sub

    ''' <summary>
    ''' Sales-count equality. The zero guard means "0" adds nothing, so this method cannot select
    ''' items with zero sales in the period.
    ''' </summary>
    Public Sub SetWhere_Past_1_Day_Sales_NR_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Past_1_Day_Sales_NR", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' "0" here adds Past_1_Day_Sales_NR &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Past_1_Day_Sales_NR_GreaterThan(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        m_DataQuery.AddCriteria("Past_1_Day_Sales_NR", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Past_1_Day_Sales_NR IN list.
    ''' </summary>
    Public Sub SetWhere_Past_1_Day_Sales_NR_IN_List(ByVal values As List(Of String))

        If values.Count = 0 Then Exit Sub
        Dim objDataQueryCriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        objDataQueryCriteria.colname = "Past_1_Day_Sales_NR"
        objDataQueryCriteria.op = DataqueryOps.InQuery
        objDataQueryCriteria.StaticInValues = values

    End Sub

    ''' <summary>
    ''' Null test on Past_1_Day_Sales_NR.
    ''' </summary>
    Public Sub SetWhere_Past_1_Day_Sales_NR_IsNull()

        m_DataQuery.AddCriteria("Past_1_Day_Sales_NR", String.Empty, "Decimal", DataqueryOps.isnull)

    End Sub

    ''' <summary>
    ''' Not-null test on Past_1_Day_Sales_NR.
    ''' </summary>
    Public Sub SetWhere_Past_1_Day_Sales_NR_IsNotNull()

        m_DataQuery.AddCriteria("Past_1_Day_Sales_NR", String.Empty, "Decimal", DataqueryOps.isnotnull)

    End Sub

    ''' <summary>
    ''' Equality on Past_7_Day_Sales_NR; "3" is sent as 3D, and "0" is skipped.
    ''' </summary>
    Public Sub SetWhere_Past_7_Day_Sales_NR_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Past_7_Day_Sales_NR", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Greater-than on Past_7_Day_Sales_NR, using the raw string.
    ''' </summary>
    Public Sub SetWhere_Past_7_Day_Sales_NR_GreaterThan(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        m_DataQuery.AddCriteria("Past_7_Day_Sales_NR", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Past_7_Day_Sales_NR IN list.
    ''' </summary>
    Public Sub SetWhere_Past_7_Day_Sales_NR_IN_List(ByVal values As List(Of String))

        If values.Count = 0 Then Exit Sub
        Dim objDataQueryCriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        objDataQueryCriteria.colname = "Past_7_Day_Sales_NR"
        objDataQueryCriteria.op = DataqueryOps.InQuery
        objDataQueryCriteria.StaticInValues = values

    End Sub

    ''' <summary>
    ''' Null test on Past_7_Day_Sales_NR.
    ''' </summary>
    Public Sub SetWhere_Past_7_Day_Sales_NR_IsNull()

        m_DataQuery.AddCriteria("Past_7_Day_Sales_NR", String.Empty, "Decimal", DataqueryOps.isnull)

    End Sub

    ''' <summary>
    ''' Not-null test on Past_7_Day_Sales_NR.
    ''' </summary>
    Public Sub SetWhere_Past_7_Day_Sales_NR_IsNotNull()

        m_DataQuery.AddCriteria("Past_7_Day_Sales_NR", String.Empty, "Decimal", DataqueryOps.isnotnull)

    End Sub

    ''' <summary>
    ''' Equality on Past_30_Day_Sales_NR, with the same guards.
    ''' </summary>
    Public Sub SetWhere_Past_30_Day_Sales_NR_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Past_30_Day_Sales_NR", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Greater-than on Past_30_Day_Sales_NR.
    ''' </summary>
    Public Sub SetWhere_Past_30_Day_Sales_NR_GreaterThan(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        m_DataQuery.AddCriteria("Past_30_Day_Sales_NR", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Past_30_Day_Sales_NR IN list.
    ''' </summary>
    Public Sub SetWhere_Past_30_Day_Sales_NR_IN_List(ByVal values As List(Of String))

        If values.Count = 0 Then Exit Sub
        Dim objDataQueryCriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        objDataQueryCriteria.colname = "Past_30_Day_Sales_NR"
        objDataQueryCriteria.op = DataqueryOps.InQuery
        objDataQueryCriteria.StaticInValues = values

    End Sub

    ''' <summary>
    ''' Null test on Past_30_Day_Sales_NR.
    ''' </summary>
    Public Sub SetWhere_Past_30_Day_Sales_NR_IsNull()

        m_DataQuery.AddCriteria("Past_30_Day_Sales_NR", String.Empty, "Decimal", DataqueryOps.isnull)

    End Sub

    ''' <summary>
    ''' Not-null test on Past_30_Day_Sales_NR.
    ''' </summary>
    Public Sub SetWhere_Past_30_Day_Sales_NR_IsNotNull()

        m_DataQuery.AddCriteria("Past_30_Day_Sales_NR", String.Empty, "Decimal", DataqueryOps.isnotnull)

    End Sub

    ''' <summary>
    ''' Equality on Past_60_Day_Sales_NR, with the same guards.
    ''' </summary>
    Public Sub SetWhere_Past_60_Day_Sales_NR_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Past_60_Day_Sales_NR", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Greater-than on Past_60_Day_Sales_NR.
    ''' </summary>
    Public Sub SetWhere_Past_60_Day_Sales_NR_GreaterThan(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        m_DataQuery.AddCriteria("Past_60_Day_Sales_NR", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Past_60_Day_Sales_NR IN list.
    ''' </summary>
    Public Sub SetWhere_Past_60_Day_Sales_NR_IN_List(ByVal values As List(Of String))

        If values.Count = 0 Then Exit Sub
        Dim objDataQueryCriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        objDataQueryCriteria.colname = "Past_60_Day_Sales_NR"
        objDataQueryCriteria.op = DataqueryOps.InQuery
        objDataQueryCriteria.StaticInValues = values

    End Sub

    ''' <summary>
    ''' Null test on Past_60_Day_Sales_NR.
    ''' </summary>
    Public Sub SetWhere_Past_60_Day_Sales_NR_IsNull()

        m_DataQuery.AddCriteria("Past_60_Day_Sales_NR", String.Empty, "Decimal", DataqueryOps.isnull)

    End Sub

    ''' <summary>
    ''' Not-null test on Past_60_Day_Sales_NR.
    ''' </summary>
    Public Sub SetWhere_Past_60_Day_Sales_NR_IsNotNull()

        m_DataQuery.AddCriteria("Past_60_Day_Sales_NR", String.Empty, "Decimal", DataqueryOps.isnotnull)

    End Sub

    ''' <summary>
    ''' On_Sale_YN uses the text-column pattern. "N" is sent as given, with no mapping to a Boolean.
    ''' </summary>
    Public Sub SetWhere_On_Sale_YN_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("On_Sale_YN", value, "String", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Contains on On_Sale_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_On_Sale_YN_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("On_Sale_YN", value, "String", DataqueryOps.contains, True)

    End Sub

    ''' <summary>
    ''' Starts-with on On_Sale_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_On_Sale_YN_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("On_Sale_YN", value, "String", DataqueryOps.startswith, True)

    End Sub

    ''' <summary>
    ''' Ends-with on On_Sale_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_On_Sale_YN_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("On_Sale_YN", value, "String", DataqueryOps.endswith, True)

    End Sub

    ''' <summary>
    ''' Equality on On_Sale_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_On_Sale_YN_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("On_Sale_YN", value, "String", DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Same code table as the other text dispatchers. ("Y", "E") and ("Y", "") both add an equality
    ''' criterion without the flag.
    ''' </summary>
    Public Sub SetWhere_On_Sale_YN(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("On_Sale_YN", value, "String", DataqueryOps.contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("On_Sale_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("On_Sale_YN", value, "String", DataqueryOps.startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("On_Sale_YN", value, "String", DataqueryOps.endswith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("On_Sale_YN", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' On_Sale_YN IN list.
    ''' </summary>
    Public Sub SetWhere_On_Sale_YN_IN_List(ByVal values As List(Of String))

        If values.Count = 0 Then Exit Sub
        Dim objDataQueryCriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        objDataQueryCriteria.colname = "On_Sale_YN"
        objDataQueryCriteria.op = DataqueryOps.InQuery
        objDataQueryCriteria.StaticInValues = values

    End Sub

    ''' <summary>
    ''' Null test on On_Sale_YN.
    ''' </summary>
    Public Sub SetWhere_On_Sale_YN_IsNull()

        m_DataQuery.AddCriteria("On_Sale_YN", String.Empty, "String", DataqueryOps.isnull)

    End Sub

    ''' <summary>
    ''' Not-null test on On_Sale_YN.
    ''' </summary>
    Public Sub SetWhere_On_Sale_YN_IsNotNull()

        m_DataQuery.AddCriteria("On_Sale_YN", String.Empty, "String", DataqueryOps.isnotnull)

    End Sub

    ''' <summary>
    ''' Exact DateTime equality on Start_Time_DT, with no truncation, so the time part of the parsed
    ''' value takes part in the comparison.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsDate(value) Then Exit Sub
        m_DataQuery.AddCriteria("Start_Time_DT", CDate(value), "DateTime", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Forwards to the three-argument overload with truncation on.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String)

        SetWhere_Start_Time_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Passing False for TruncDateField keeps the time of day in the criterion, while the
    ''' two-argument overload always passes True.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub
        ' Both ends must parse for the between branch; an unparsable end silently turns the filter
        ' into an equality on the start.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Start_Time_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataqueryOps.between
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Start_Time_DT"
                .value = CDate(StartValue)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If

    End Sub

    ''' <summary>
    ''' Equality on the date after truncation, for a value that may include a time.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_DateTrunc(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsDate(value) Then Exit Sub
        With m_DataQuery.NewQueryCriteria
            .colname = "Start_Time_DT"
            .value = CDate(value)
            .op = DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"

        End With

    End Sub

    ''' <summary>
    ''' Strict greater-than on Start_Time_DT, with the Date passed through without checks.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_GreaterThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Start_Time_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Strict less-than on Start_Time_DT.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_LessThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Start_Time_DT", value, "DateTime", DataqueryOps.LessThan)

    End Sub

    ''' <summary>
    ''' Null test on Start_Time_DT.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_IsNull()

        m_DataQuery.AddCriteria("Start_Time_DT", String.Empty, "DateTime", DataqueryOps.isnull)

    End Sub

    ''' <summary>
    ''' Not-null test on Start_Time_DT.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_IsNotNull()

        m_DataQuery.AddCriteria("Start_Time_DT", String.Empty, "DateTime", DataqueryOps.isnotnull)

    End Sub

    ''' <summary>
    ''' Exact DateTime equality on End_Time_DT; a string that IsDate rejects adds nothing.
    ''' </summary>
    Public Sub SetWhere_End_Time_DT_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsDate(value) Then Exit Sub
        m_DataQuery.AddCriteria("End_Time_DT", CDate(value), "DateTime", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Forwards with truncation on, the same as the other two-argument range overloads.
    ''' </summary>
    Public Sub SetWhere_End_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String)

        SetWhere_End_Time_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same branching as the Start_Time_DT range. A blank StartValue returns even when EndValue is
    ''' a valid date.
    ''' </summary>
    Public Sub SetWhere_End_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub
        ' Between is chosen only when both strings parse as dates.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "End_Time_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataqueryOps.between
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "End_Time_DT"
                .value = CDate(StartValue)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If

    End Sub

    ''' <summary>
    ''' Truncated equality on End_Time_DT; TruncDate is forced to True.
    ''' </summary>
    Public Sub SetWhere_End_Time_DT_DateTrunc(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsDate(value) Then Exit Sub
        With m_DataQuery.NewQueryCriteria
            .colname = "End_Time_DT"
            .value = CDate(value)
            .op = DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"

        End With

    End Sub

    ''' <summary>
    ''' Strict greater-than on End_Time_DT, with no validation of the Date argument.
    ''' </summary>
    Public Sub SetWhere_End_Time_DT_GreaterThan(ByVal value As Date)

        m_DataQuery.AddCriteria("End_Time_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Strict less-than on End_Time_DT.
    ''' </summary>
    Public Sub SetWhere_End_Time_DT_LessThan(ByVal value As Date)

        m_DataQuery.AddCriteria("End_Time_DT", value, "DateTime", DataqueryOps.LessThan)

    End Sub

    ''' <summary>
    ''' Null test on End_Time_DT.
    ''' </summary>
    Public Sub SetWhere_End_Time_DT_IsNull()

        m_DataQuery.AddCriteria("End_Time_DT", String.Empty, "DateTime", DataqueryOps.isnull)

    End Sub

    ''' <summary>
    ''' Not-null test on End_Time_DT.
    ''' </summary>
    Public Sub SetWhere_End_Time_DT_IsNotNull()

        m_DataQuery.AddCriteria("End_Time_DT", String.Empty, "DateTime", DataqueryOps.isnotnull)

    End Sub

    ''' <summary>
    ''' Exact match on Web_Item_YN, with no flag.
    ''' </summary>
    Public Sub SetWhere_Web_Item_YN_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Web_Item_YN", value, "String", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Contains on Web_Item_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Web_Item_YN_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Web_Item_YN", value, "String", DataqueryOps.contains, True)

    End Sub

    ''' <summary>
    ''' Starts-with on Web_Item_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Web_Item_YN_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Web_Item_YN", value, "String", DataqueryOps.startswith, True)

    End Sub

    ''' <summary>
    ''' Ends-with on Web_Item_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Web_Item_YN_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Web_Item_YN", value, "String", DataqueryOps.endswith, True)

    End Sub

    ''' <summary>
    ''' Equality on Web_Item_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Web_Item_YN_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Web_Item_YN", value, "String", DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Option dispatch for Web_Item_YN; an unlisted code such as "NE" adds no criterion and raises
    ''' no error.
    ''' </summary>
    Public Sub SetWhere_Web_Item_YN(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Web_Item_YN", value, "String", DataqueryOps.contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Web_Item_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Web_Item_YN", value, "String", DataqueryOps.startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Web_Item_YN", value, "String", DataqueryOps.endswith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Web_Item_YN", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Web_Item_YN IN list.
    ''' </summary>
    Public Sub SetWhere_Web_Item_YN_IN_List(ByVal values As List(Of String))

        If values.Count = 0 Then Exit Sub
        Dim objDataQueryCriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        objDataQueryCriteria.colname = "Web_Item_YN"
        objDataQueryCriteria.op = DataqueryOps.InQuery
        objDataQueryCriteria.StaticInValues = values

    End Sub

    ''' <summary>
    ''' Null test on Web_Item_YN.
    ''' </summary>
    Public Sub SetWhere_Web_Item_YN_IsNull()

        m_DataQuery.AddCriteria("Web_Item_YN", String.Empty, "String", DataqueryOps.isnull)

    End Sub

    ''' <summary>
    ''' Not-null test on Web_Item_YN.
    ''' </summary>
    Public Sub SetWhere_Web_Item_YN_IsNotNull()

        m_DataQuery.AddCriteria("Web_Item_YN", String.Empty, "String", DataqueryOps.isnotnull)

    End Sub

    ''' <summary>
    ''' Exact match on Ingredients_TX. The whole non-blank string, including inner spaces, is
    ''' compared.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Contains on Ingredients_TX. A value such as "nut" is sent as given with the True flag, and
    ''' no splitting into words happens here.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.contains, True)

    End Sub

    ''' <summary>
    ''' Starts-with on Ingredients_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.startswith, True)

    End Sub

    ''' <summary>
    ''' Ends-with on Ingredients_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.endswith, True)

    End Sub

    ''' <summary>
    ''' Equality on Ingredients_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Option dispatch for Ingredients_TX, with the same codes and the same first-match-wins order
    ''' as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.endswith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Ingredients_TX IN list.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_IN_List(ByVal values As List(Of String))

        If values.Count = 0 Then Exit Sub
        Dim objDataQueryCriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        objDataQueryCriteria.colname = "Ingredients_TX"
        objDataQueryCriteria.op = DataqueryOps.InQuery
        objDataQueryCriteria.StaticInValues = values

    End Sub

    ''' <summary>
    ''' Null test on Ingredients_TX.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_IsNull()

        m_DataQuery.AddCriteria("Ingredients_TX", String.Empty, "String", DataqueryOps.isnull)

    End Sub

    ''' <summary>
    ''' Not-null test on Ingredients_TX.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_IsNotNull()

        m_DataQuery.AddCriteria("Ingredients_TX", String.Empty, "String", DataqueryOps.isnotnull)

    End Sub

    ''' <summary>
    ''' Equality on Dept_ID with the blank, IsNumeric and zero guards. "4" is sent as 4D, and "0" is
    ''' skipped.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Greater-than on Dept_ID; "0" is accepted and passed as the string "0".
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Dept_ID IN list. The strings are not checked as numbers before they are assigned.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String))

        If values.Count = 0 Then Exit Sub
        Dim objDataQueryCriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        objDataQueryCriteria.colname = "Dept_ID"
        objDataQueryCriteria.op = DataqueryOps.InQuery
        objDataQueryCriteria.StaticInValues = values

    End Sub

    ''' <summary>
    ''' Null test on Dept_ID with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNull()

        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.isnull)

    End Sub

    ''' <summary>
    ''' Not-null test on Dept_ID with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNotNull()

        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.isnotnull)

    End Sub

End Class
