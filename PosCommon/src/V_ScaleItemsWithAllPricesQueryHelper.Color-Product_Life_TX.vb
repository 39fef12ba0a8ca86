' Builds filter criteria for a query over scale items and their prices, one column and operator
' per public method, by appending to the shared query object m_DataQuery. Most methods go through
' m_DataQuery.AddCriteria with a column name, a value, a type tag ("String" or "Decimal") and an
' operator. The IN_List methods instead fill in the object returned by DataQuery.NewQueryCriteria.
' Each column follows the same pattern: single-operator setters, a code-driven dispatcher for text
' columns, an IN list, and null tests. Calls build up state on the query, and blank or unusable
' input is skipped without error, so a skipped call leaves the query unchanged.
Imports GalriVik

Partial Public Class V_ScaleItemsWithAllPricesQueryHelper
    Inherits BaseQueryHelper


#Region "Where Methods"

    'Where Methods
#Region "Where Methods"

    ''' <summary>
    ''' Color has only null tests in this file; String.Empty goes in as the value with the IsNull
    ''' operator, and no argument is taken, so each call adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Color_IsNull()
        m_DataQuery.AddCriteria("Color", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Nothing here checks for an existing Color criterion, so calling this after
    ''' SetWhere_Color_IsNull adds a second criterion rather than replacing the first.
    ''' </summary>
    Public Sub SetWhere_Color_IsNotNull()
        m_DataQuery.AddCriteria("Color", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    Public Sub SetWhere_ItemType_Equals(ByVal [value] As String)
        ' Nothing is tested first, so Trim is never called on a null reference. "   " trims to
        ' empty and is skipped. " A " passes the test but is sent with its spaces, since only the
        ' test uses the trimmed copy.
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) Then Exit Sub
        ' Plain Equals passes no fifth argument, while the Contains, StartsWith, EndsWith and
        ' EqualsNoCase variants all pass True there.
        m_DataQuery.AddCriteria("ItemType", [value], "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_ItemType_Contains(ByVal [value] As String)
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) Then Exit Sub
        m_DataQuery.AddCriteria("ItemType", [value], "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_ItemType_StartsWith(ByVal [value] As String)
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) Then Exit Sub
        m_DataQuery.AddCriteria("ItemType", [value], "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_ItemType_EndsWith(ByVal [value] As String)
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) Then Exit Sub
        m_DataQuery.AddCriteria("ItemType", [value], "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_ItemType_EqualsNoCase(ByVal [value] As String)
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) Then Exit Sub
        ' Uses the same _Equals operator as SetWhere_ItemType_Equals; the trailing True is the
        ' only difference between the two calls.
        m_DataQuery.AddCriteria("ItemType", [value], "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Maps a short code to an operator: "C" gives Contains, "E" or empty gives Equals, "SW" gives
    ''' StartsWith, "EW" gives EndsWith, and "ENC" gives flagged Equals. In VB a Nothing string
    ''' compares equal to "", so a Nothing option also gives Equals. An unrecognized code such as
    ''' "X" adds nothing and raises no error.
    ''' </summary>
    Public Sub SetWhere_ItemType(ByVal [value] As String, ByVal QueryOption As String)
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("ItemType", [value], "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("ItemType", [value], "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("ItemType", [value], "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("ItemType", [value], "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("ItemType", [value], "String", DataqueryOps._Equals, True)
        End If
    End Sub
    Public Sub SetWhere_ItemType_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws NullReferenceException at .Count, and an empty list adds no
        ' criterion. Entries are neither trimmed nor checked, so blank strings inside the list are
        ' kept as given.
        If values.Count <= 0 Then Exit Sub

        ' Unlike the other setters, this one sets colname, op and StaticInValues on the
        ' NewQueryCriteria result directly, and it passes no type tag.
        With DataQuery.NewQueryCriteria
            .colname = "ItemType"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub

    Public Sub SetWhere_ItemType_IsNull()
        ' Needs no input, so unlike the value setters it cannot be skipped.
        m_DataQuery.AddCriteria("ItemType", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_ItemType_IsNotNull()
        m_DataQuery.AddCriteria("ItemType", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    Public Sub SetWhere_Override_Desc_YN_Equals(ByVal [value] As String)
        ' Same guard as the other text columns. For example, "Y" adds Override_Desc_YN equal to
        ' "Y", while "" or Nothing adds nothing.
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) Then Exit Sub
        m_DataQuery.AddCriteria("Override_Desc_YN", [value], "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Override_Desc_YN_Contains(ByVal [value] As String)
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) Then Exit Sub
        m_DataQuery.AddCriteria("Override_Desc_YN", [value], "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Override_Desc_YN_StartsWith(ByVal [value] As String)
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) Then Exit Sub
        m_DataQuery.AddCriteria("Override_Desc_YN", [value], "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Override_Desc_YN_EndsWith(ByVal [value] As String)
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) Then Exit Sub
        m_DataQuery.AddCriteria("Override_Desc_YN", [value], "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Override_Desc_YN_EqualsNoCase(ByVal [value] As String)
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) Then Exit Sub
        ' Same column and operator as the Equals method above, plus the True flag.
        m_DataQuery.AddCriteria("Override_Desc_YN", [value], "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Trace: ("Y", "SW") passes the value guard, fails the "C" and "E"/empty tests, and adds
    ''' StartsWith "Y" with the True flag. ("Y", "sw") matches no branch under ordinary binary
    ''' string comparison, so nothing is added.
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN(ByVal [value] As String, ByVal QueryOption As String)
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Override_Desc_YN", [value], "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Override_Desc_YN", [value], "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Override_Desc_YN", [value], "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Override_Desc_YN", [value], "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Override_Desc_YN", [value], "String", DataqueryOps._Equals, True)
        End If
    End Sub
    Public Sub SetWhere_Override_Desc_YN_IN_List(ByVal values As List(Of String))
        ' For example, {"Y", "N"} becomes one InQuery criterion holding both strings, while an
        ' empty list returns before NewQueryCriteria is touched.
        If values.Count <= 0 Then Exit Sub

        With DataQuery.NewQueryCriteria
            .colname = "Override_Desc_YN"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub

    Public Sub SetWhere_Override_Desc_YN_IsNull()
        ' The value is String.Empty and the type tag is "String"; neither comes from the caller.
        m_DataQuery.AddCriteria("Override_Desc_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Override_Desc_YN_IsNotNull()
        m_DataQuery.AddCriteria("Override_Desc_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    Public Sub SetWhere_Scale_Desc_TX_Equals(ByVal [value] As String)
        ' A description made only of spaces is treated the same as no description and adds no
        ' criterion.
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) Then Exit Sub
        m_DataQuery.AddCriteria("Scale_Desc_TX", [value], "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Scale_Desc_TX_Contains(ByVal [value] As String)
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) Then Exit Sub
        m_DataQuery.AddCriteria("Scale_Desc_TX", [value], "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Scale_Desc_TX_StartsWith(ByVal [value] As String)
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) Then Exit Sub
        m_DataQuery.AddCriteria("Scale_Desc_TX", [value], "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Scale_Desc_TX_EndsWith(ByVal [value] As String)
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) Then Exit Sub
        m_DataQuery.AddCriteria("Scale_Desc_TX", [value], "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Scale_Desc_TX_EqualsNoCase(ByVal [value] As String)
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) Then Exit Sub
        m_DataQuery.AddCriteria("Scale_Desc_TX", [value], "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Trace: ("Ham", "EW") adds EndsWith "Ham" with the True flag. ("Ham", "") adds plain Equals
    ''' "Ham". ("", "C") returns at the value guard before the option is ever looked at.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX(ByVal [value] As String, ByVal QueryOption As String)
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Scale_Desc_TX", [value], "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Scale_Desc_TX", [value], "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Scale_Desc_TX", [value], "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Scale_Desc_TX", [value], "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Scale_Desc_TX", [value], "String", DataqueryOps._Equals, True)
        End If
    End Sub
    Public Sub SetWhere_Scale_Desc_TX_IN_List(ByVal values As List(Of String))
        ' The strings are used exactly as given, so differences in case or surrounding spaces are
        ' kept in the IN list.
        If values.Count <= 0 Then Exit Sub

        With DataQuery.NewQueryCriteria
            .colname = "Scale_Desc_TX"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub

    Public Sub SetWhere_Scale_Desc_TX_IsNull()
        m_DataQuery.AddCriteria("Scale_Desc_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Scale_Desc_TX_IsNotNull()
        m_DataQuery.AddCriteria("Scale_Desc_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    Public Sub SetWhere_Wrapped_Tare_Wght_NR_Equals(ByVal [value] As String)
        ' OrElse stops at the first true test, so CDbl only runs once IsNumeric has accepted the
        ' text. Zero counts as no filter: "0" and "0.00" are skipped, so this method cannot ask
        ' for an exact match on zero. "2.5" passes and is sent as CDec 2.5 with the "Decimal" tag.
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) OrElse (Not IsNumeric([value])) OrElse (CDbl([value]) = 0) Then Exit Sub
        m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", CDec([value]), "Decimal", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Wrapped_Tare_Wght_NR_GreaterThan(ByVal [value] As String)
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) OrElse (Not IsNumeric([value])) Then Exit Sub
        ' There is no zero test here, so "0" adds a greater-than-zero criterion. The text is also
        ' passed on unconverted, unlike Equals, with only the "Decimal" tag saying how to treat
        ' it.
        m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", [value], "Decimal", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_IN_List(ByVal values As List(Of String))
        ' The entries are strings and are not checked with IsNumeric, so non-numeric text reaches
        ' the IN list unchanged.
        If values.Count <= 0 Then Exit Sub

        With DataQuery.NewQueryCriteria
            .colname = "Wrapped_Tare_Wght_NR"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub

    Public Sub SetWhere_Wrapped_Tare_Wght_NR_IsNull()
        ' Uses the "Decimal" type tag to match the other setters on this column, with String.Empty
        ' as the value.
        m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Wrapped_Tare_Wght_NR_IsNotNull()
        m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_Equals(ByVal [value] As String)
        ' Any nonzero number passes, including negatives: "-1" is sent as CDec -1, "abc" fails
        ' IsNumeric and is skipped, and "0" is skipped by the zero test.
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) OrElse (Not IsNumeric([value])) OrElse (CDbl([value]) = 0) Then Exit Sub
        m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", CDec([value]), "Decimal", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_GreaterThan(ByVal [value] As String)
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) OrElse (Not IsNumeric([value])) Then Exit Sub
        ' Example: "1.25" adds Unwrapped_Tare_Wght_NR greater than "1.25", passed as text.
        ' Non-numeric input such as "n/a" adds nothing.
        m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", [value], "Decimal", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IN_List(ByVal values As List(Of String))
        ' An empty list adds no criterion. A single-entry list still builds an InQuery criterion,
        ' not an Equals.
        If values.Count <= 0 Then Exit Sub

        With DataQuery.NewQueryCriteria
            .colname = "Unwrapped_Tare_Wght_NR"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub

    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IsNull()
        ' Takes no argument, so every call adds a null test on this column.
        m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IsNotNull()
        m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    Public Sub SetWhere_Ingredients_TX_Equals(ByVal [value] As String)
        ' The text is sent exactly as given, so only whitespace-only or Nothing input is dropped.
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) Then Exit Sub
        m_DataQuery.AddCriteria("Ingredients_TX", [value], "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Ingredients_TX_Contains(ByVal [value] As String)
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) Then Exit Sub
        m_DataQuery.AddCriteria("Ingredients_TX", [value], "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Ingredients_TX_StartsWith(ByVal [value] As String)
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) Then Exit Sub
        m_DataQuery.AddCriteria("Ingredients_TX", [value], "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Ingredients_TX_EndsWith(ByVal [value] As String)
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) Then Exit Sub
        m_DataQuery.AddCriteria("Ingredients_TX", [value], "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Ingredients_TX_EqualsNoCase(ByVal [value] As String)
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) Then Exit Sub
        m_DataQuery.AddCriteria("Ingredients_TX", [value], "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Same option codes as the other text dispatchers. The value guard runs first, so a valid
    ''' option with a blank value still adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX(ByVal [value] As String, ByVal QueryOption As String)
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ingredients_TX", [value], "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Ingredients_TX", [value], "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ingredients_TX", [value], "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ingredients_TX", [value], "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Ingredients_TX", [value], "String", DataqueryOps._Equals, True)
        End If
    End Sub
    Public Sub SetWhere_Ingredients_TX_IN_List(ByVal values As List(Of String))
        ' Nothing here removes duplicate entries, so a repeated ingredient string stays in the
        ' list as often as it was given.
        If values.Count <= 0 Then Exit Sub

        With DataQuery.NewQueryCriteria
            .colname = "Ingredients_TX"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub

    Public Sub SetWhere_Ingredients_TX_IsNull()
        ' Adds a null test with the "String" tag and no caller-supplied value.
        m_DataQuery.AddCriteria("Ingredients_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ingredients_TX_IsNotNull()
        m_DataQuery.AddCriteria("Ingredients_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    Public Sub SetWhere_Dept_Num_ID_Equals(ByVal [value] As String)
        ' Leading zeros disappear in the conversion: "007" becomes CDec 7. "0" is skipped by the
        ' zero test, so department zero cannot be matched through this method.
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) OrElse (Not IsNumeric([value])) OrElse (CDbl([value]) = 0) Then Exit Sub
        m_DataQuery.AddCriteria("Dept_Num_ID", CDec([value]), "Decimal", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Dept_Num_ID_GreaterThan(ByVal [value] As String)
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) OrElse (Not IsNumeric([value])) Then Exit Sub
        ' "0" passes the guard here and adds Dept_Num_ID greater than "0", which Equals would have
        ' rejected.
        m_DataQuery.AddCriteria("Dept_Num_ID", [value], "Decimal", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Dept_Num_ID_IN_List(ByVal values As List(Of String))
        ' For example, {"10", "20"} goes in as strings even though the other setters on this
        ' column use the "Decimal" tag, and no conversion is done here.
        If values.Count <= 0 Then Exit Sub

        With DataQuery.NewQueryCriteria
            .colname = "Dept_Num_ID"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub

    Public Sub SetWhere_Dept_Num_ID_IsNull()
        ' Adds the null test with the "Decimal" tag and String.Empty as the value.
        m_DataQuery.AddCriteria("Dept_Num_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Dept_Num_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_Num_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    Public Sub SetWhere_Ingredients_ID_Equals(ByVal [value] As String)
        ' Same guard chain as the other numeric Equals setters: Nothing, blank, non-numeric or
        ' zero input is skipped, and anything else is converted with CDec before it is added.
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) OrElse (Not IsNumeric([value])) OrElse (CDbl([value]) = 0) Then Exit Sub
        m_DataQuery.AddCriteria("Ingredients_ID", CDec([value]), "Decimal", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Ingredients_ID_GreaterThan(ByVal [value] As String)
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) OrElse (Not IsNumeric([value])) Then Exit Sub
        ' Passes the raw text, unlike Equals, so the value keeps whatever form the caller wrote,
        ' such as "5.0".
        m_DataQuery.AddCriteria("Ingredients_ID", [value], "Decimal", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Ingredients_ID_IN_List(ByVal values As List(Of String))
        ' The IDs are not checked for numeric form; a list such as {"3", "x"} is used as given.
        If values.Count <= 0 Then Exit Sub

        With DataQuery.NewQueryCriteria
            .colname = "Ingredients_ID"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub

    Public Sub SetWhere_Ingredients_ID_IsNull()
        ' Needs no input and is never skipped.
        m_DataQuery.AddCriteria("Ingredients_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ingredients_ID_IsNotNull()
        m_DataQuery.AddCriteria("Ingredients_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    Public Sub SetWhere_Shelf_Life_TX_Equals(ByVal [value] As String)
        ' Whitespace-only text is skipped; any other text, including text with padding, is added
        ' as given.
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) Then Exit Sub
        m_DataQuery.AddCriteria("Shelf_Life_TX", [value], "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Shelf_Life_TX_Contains(ByVal [value] As String)
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) Then Exit Sub
        m_DataQuery.AddCriteria("Shelf_Life_TX", [value], "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Shelf_Life_TX_StartsWith(ByVal [value] As String)
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) Then Exit Sub
        m_DataQuery.AddCriteria("Shelf_Life_TX", [value], "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Shelf_Life_TX_EndsWith(ByVal [value] As String)
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) Then Exit Sub
        m_DataQuery.AddCriteria("Shelf_Life_TX", [value], "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Shelf_Life_TX_EqualsNoCase(ByVal [value] As String)
        ' The trailing True is the only difference from the plain Equals setter for this column.
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) Then Exit Sub
        m_DataQuery.AddCriteria("Shelf_Life_TX", [value], "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Example: ("days", "C") adds Contains "days" with the True flag, and ("days", "E") adds plain
    ''' Equals. An unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX(ByVal [value] As String, ByVal QueryOption As String)
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", [value], "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", [value], "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", [value], "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", [value], "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", [value], "String", DataqueryOps._Equals, True)
        End If
    End Sub
    Public Sub SetWhere_Shelf_Life_TX_IN_List(ByVal values As List(Of String))
        ' As with the other IN lists, a Nothing list throws at .Count instead of being skipped.
        If values.Count <= 0 Then Exit Sub

        With DataQuery.NewQueryCriteria
            .colname = "Shelf_Life_TX"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub

    Public Sub SetWhere_Shelf_Life_TX_IsNull()
        ' The "String" tag matches the value setters on this column.
        m_DataQuery.AddCriteria("Shelf_Life_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Shelf_Life_TX_IsNotNull()
        m_DataQuery.AddCriteria("Shelf_Life_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    Public Sub SetWhere_Product_Life_TX_Equals(ByVal [value] As String)
        ' Last column in the file, with the same guard and plain Equals as the other text columns.
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) Then Exit Sub
        m_DataQuery.AddCriteria("Product_Life_TX", [value], "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Product_Life_TX_Contains(ByVal [value] As String)
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) Then Exit Sub
        m_DataQuery.AddCriteria("Product_Life_TX", [value], "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Product_Life_TX_StartsWith(ByVal [value] As String)
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) Then Exit Sub
        m_DataQuery.AddCriteria("Product_Life_TX", [value], "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Product_Life_TX_EndsWith(ByVal [value] As String)
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) Then Exit Sub
        m_DataQuery.AddCriteria("Product_Life_TX", [value], "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Product_Life_TX_EqualsNoCase(ByVal [value] As String)
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) Then Exit Sub
        ' Flagged variant: the same _Equals operator with True added.
        m_DataQuery.AddCriteria("Product_Life_TX", [value], "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Trace: (" ", "C") returns at the value guard, so no criterion is added whatever the option
    ''' is. ("12m", "ENC") reaches the final branch and adds flagged Equals.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX(ByVal [value] As String, ByVal QueryOption As String)
        If ([value] Is Nothing) OrElse (String.IsNullOrEmpty([value].Trim())) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Product_Life_TX", [value], "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Product_Life_TX", [value], "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Product_Life_TX", [value], "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Product_Life_TX", [value], "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Product_Life_TX", [value], "String", DataqueryOps._Equals, True)
        End If
    End Sub
    Public Sub SetWhere_Product_Life_TX_IN_List(ByVal values As List(Of String))
        ' Uses DataQuery.NewQueryCriteria rather than m_DataQuery.AddCriteria, like every other
        ' IN_List method in this file.
        If values.Count <= 0 Then Exit Sub

        With DataQuery.NewQueryCriteria
            .colname = "Product_Life_TX"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub

    Public Sub SetWhere_Product_Life_TX_IsNull()
        ' Adds the null test with String.Empty as the value.
        m_DataQuery.AddCriteria("Product_Life_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Product_Life_TX_IsNotNull()
        ' Adds a not-null test with String.Empty as the value; repeated calls are not merged.
        m_DataQuery.AddCriteria("Product_Life_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region


#End Region

End Class
