' Adds WHERE filters on item columns to the shared m_DataQuery, with one public method per column
' and comparison. A caller builds a search by calling several SetWhere methods in turn before the
' query runs, and each call adds its own criterion. The guarded methods return silently on Nothing
' or blank input, so an empty search field adds no filter. Text and _YN columns pass the raw
' string typed "String" with an operator from DataqueryOps, while the _NR columns check that the
' input is numeric and use "Decimal". The IN_List methods fill a criteria object obtained from
' DataQuery.NewQueryCriteria instead of calling AddCriteria.
Partial Public Class HQItemQueryHelper
    Inherits GalriVik.BaseQueryHelper

#Region " No_Ingredients_Overwrite_YN Property Constants"

#Region " No_Ingredients_Overwrite_YN WHERE Starts With Method"

    ''' <summary>
    ''' Prefix match on No_Ingredients_Overwrite_YN. The final True is also passed by the EndsWith,
    ''' EqualsNoCase and pattern branches of the QueryOption method, but plain _Equals calls omit
    ''' it.
    ''' </summary>
    Public Sub SetWhere_No_Ingredients_Overwrite_YN_StartsWith(ByVal value As String)
        ' OrElse short-circuits, so value.Trim is never called on Nothing. Whitespace-only input
        ' such as "   " trims to empty and returns before AddCriteria. Non-blank input is sent
        ' untrimmed, so " Y" keeps its leading space.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Example: SetWhere_No_Ingredients_Overwrite_YN_StartsWith("Y") adds one StartsWith
        ' criterion on this column with value "Y" and type "String".
        m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

#End Region

#Region " No_Ingredients_Overwrite_YN WHERE Ends With Method"

    ''' <summary>
    ''' Suffix match; it has the same blank-input guard and the same True flag as StartsWith, and
    ''' only the operator differs.
    ''' </summary>
    Public Sub SetWhere_No_Ingredients_Overwrite_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

#End Region

#Region " No_Ingredients_Overwrite_YN WHERE Equals No Case Method"

    ''' <summary>
    ''' Uses the same _Equals operator as an Equals method and differs only by passing True as the
    ''' last argument. The QueryOption method's "ENC" code produces the same call.
    ''' </summary>
    Public Sub SetWhere_No_Ingredients_Overwrite_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

#End Region

#Region " No_Ingredients_Overwrite_YN WHERE Method"

    ''' <summary>
    ''' Picks the operator from a short code: "C" Contains, "E" or empty _Equals, "SW" StartsWith,
    ''' "EW" EndsWith, "ENC" _Equals with the True flag. VB string = treats Nothing as equal to
    ''' String.Empty, so a Nothing option takes the "E" branch. Any other code, such as "X", adds
    ''' nothing and raises no error.
    ''' </summary>
    Public Sub SetWhere_No_Ingredients_Overwrite_YN(ByVal value As String, ByVal QueryOption As String)
        ' The value guard runs before the option is read, so ("  ", "C") exits here without
        ' looking at the code.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        If QueryOption = "C" Then
            ' Example: ("Y", "C") adds a Contains criterion with value "Y" and the True flag.
            m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' Reached for "E" and for an empty or Nothing option. This is the only branch that
            ' adds _Equals without the True flag.
            m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' An empty option is already taken by the "E" test above, so in practice this branch
            ' runs only for "ENC". It sends the same call as
            ' SetWhere_No_Ingredients_Overwrite_YN_EqualsNoCase.
            m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

#End Region

#Region " No_Ingredients_Overwrite_YN WHERE IN List Method"

    ''' <summary>
    ''' Builds an InQuery criterion from a list of values. There is no Nothing check, so a Nothing
    ''' list throws NullReferenceException at values.Count. An empty list does nothing at all.
    ''' </summary>
    Public Sub SetWhere_No_Ingredients_Overwrite_YN_IN_List(ByVal values As List(Of String))
        Dim criteria As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            ' The criteria object comes from the DataQuery property's NewQueryCriteria rather than
            ' from m_DataQuery.AddCriteria. Whatever links it to the query happens inside that
            ' factory.
            criteria = DataQuery.NewQueryCriteria
            With criteria
                .colname = "No_Ingredients_Overwrite_YN"
                .op = GalriVik.DataqueryOps.InQuery
                ' The list is assigned as given; its items are not trimmed or checked for blanks,
                ' unlike the single-value methods.
                .StaticInValues = values
            End With
        End If
    End Sub

#End Region

#Region " No_Ingredients_Overwrite_YN WHERE IS NULL Method"

    ''' <summary>
    ''' Takes no argument and has no guard, so every call passes an IsNull criterion for the column
    ''' to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_No_Ingredients_Overwrite_YN_IsNull()
        m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

#End Region

#Region " No_Ingredients_Overwrite_YN WHERE IS NOT NULL Method"

    ''' <summary>
    ''' Mirror of the IsNull method, passing IsNotNull with the same arguments; calling both for one
    ''' column sends two opposing criteria.
    ''' </summary>
    Public Sub SetWhere_No_Ingredients_Overwrite_YN_IsNotNull()
        m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#End Region

#Region " Label_Format2_TX Property Constants"

#Region " Label_Format2_TX WHERE Equals Method"

    ''' <summary>
    ''' Exact match on Label_Format2_TX without the True flag. It is the call the QueryOption method
    ''' makes for "E" or an empty code.
    ''' </summary>
    Public Sub SetWhere_Label_Format2_TX_Equals(ByVal value As String)
        ' The same blank-input guard as the other text filters: Nothing, "" and whitespace-only
        ' values add no criterion.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

#End Region

#Region " Label_Format2_TX WHERE Contains Method"

    ''' <summary>
    ''' Substring match with the True flag. For example, "X" adds Contains "X" on Label_Format2_TX.
    ''' </summary>
    Public Sub SetWhere_Label_Format2_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

#End Region

#Region " Label_Format2_TX WHERE Starts With Method"

    ''' <summary>
    ''' Prefix match on Label_Format2_TX, guarded like the Contains method above it.
    ''' </summary>
    Public Sub SetWhere_Label_Format2_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

#End Region

#Region " Label_Format2_TX WHERE Ends With Method"

    ''' <summary>
    ''' Suffix match on Label_Format2_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Label_Format2_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

#End Region

#Region " Label_Format2_TX WHERE Equals No Case Method"

    ''' <summary>
    ''' The same _Equals operator as the Equals method just above, plus the True flag.
    ''' </summary>
    Public Sub SetWhere_Label_Format2_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

#End Region

#Region " Label_Format2_TX WHERE Method"

    ''' <summary>
    ''' Code dispatch for Label_Format2_TX, working like the other QueryOption methods. An unknown
    ''' code adds no filter, and a Nothing code counts as empty and gives exact _Equals.
    ''' </summary>
    Public Sub SetWhere_Label_Format2_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        If QueryOption = "C" Then
            ' Chosen only for the exact code "C"; ("AB", "C") adds Contains "AB" with the True
            ' flag.
            m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Reached only for "ENC", because an empty code was already handled by the "E" branch.
            m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

#End Region

#Region " Label_Format2_TX WHERE IN List Method"

    ''' <summary>
    ''' IN filter on Label_Format2_TX. A Nothing list throws at .Count, and an empty list returns
    ''' with no criterion.
    ''' </summary>
    Public Sub SetWhere_Label_Format2_TX_IN_List(ByVal values As List(Of String))
        Dim criteria As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            ' The object from NewQueryCriteria is only filled in here; this method makes no
            ' AddCriteria call.
            criteria = DataQuery.NewQueryCriteria
            With criteria
                .colname = "Label_Format2_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

#End Region

#Region " Label_Format2_TX WHERE IS NULL Method"

    ''' <summary>
    ''' No input and no guard, so every call passes an IsNull criterion on Label_Format2_TX to
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Label_Format2_TX_IsNull()
        m_DataQuery.AddCriteria("Label_Format2_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

#End Region

#Region " Label_Format2_TX WHERE IS NOT NULL Method"

    ''' <summary>
    ''' Passes an IsNotNull criterion on Label_Format2_TX each time it is called.
    ''' </summary>
    Public Sub SetWhere_Label_Format2_TX_IsNotNull()
        m_DataQuery.AddCriteria("Label_Format2_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#End Region

#Region " Label_Format_TX Property Constants"

#Region " Label_Format_TX WHERE Equals Method"

    ''' <summary>
    ''' Exact match on Label_Format_TX; no True flag, matching the "E" code of the QueryOption
    ''' method.
    ''' </summary>
    Public Sub SetWhere_Label_Format_TX_Equals(ByVal value As String)
        ' A value of "  " returns here without a criterion; "A1 " is kept with its trailing space.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

#End Region

#Region " Label_Format_TX WHERE Contains Method"

    ''' <summary>
    ''' Substring match on Label_Format_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Label_Format_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

#End Region

#Region " Label_Format_TX WHERE Starts With Method"

    ''' <summary>
    ''' Prefix match on Label_Format_TX with the same guard.
    ''' </summary>
    Public Sub SetWhere_Label_Format_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

#End Region

#Region " Label_Format_TX WHERE Ends With Method"

    ''' <summary>
    ''' Suffix match on Label_Format_TX with the same guard.
    ''' </summary>
    Public Sub SetWhere_Label_Format_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

#End Region

#Region " Label_Format_TX WHERE Equals No Case Method"

    ''' <summary>
    ''' _Equals plus the True flag, the same call that "ENC" produces below.
    ''' </summary>
    Public Sub SetWhere_Label_Format_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

#End Region

#Region " Label_Format_TX WHERE Method"

    ''' <summary>
    ''' Dispatch for Label_Format_TX: "C", "E" or empty, "SW", "EW" and "ENC" each add one
    ''' criterion, and any other code adds none.
    ''' </summary>
    Public Sub SetWhere_Label_Format_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' Covers both "E" and an empty or Nothing code, because VB compares Nothing as "".
            m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Only "ENC" arrives here, since an empty code never gets past the "E" test.
            m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

#End Region

#Region " Label_Format_TX WHERE IN List Method"

    ''' <summary>
    ''' IN filter on Label_Format_TX. An empty list is skipped, and a Nothing list throws
    ''' NullReferenceException.
    ''' </summary>
    Public Sub SetWhere_Label_Format_TX_IN_List(ByVal values As List(Of String))
        Dim criteria As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            criteria = DataQuery.NewQueryCriteria
            With criteria
                .colname = "Label_Format_TX"
                .op = GalriVik.DataqueryOps.InQuery
                ' Items go in as given, with no trimming or blank check.
                .StaticInValues = values
            End With
        End If
    End Sub

#End Region

#Region " Label_Format_TX WHERE IS NULL Method"

    ''' <summary>
    ''' No guard, so every call passes an IsNull criterion on Label_Format_TX.
    ''' </summary>
    Public Sub SetWhere_Label_Format_TX_IsNull()
        m_DataQuery.AddCriteria("Label_Format_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

#End Region

#Region " Label_Format_TX WHERE IS NOT NULL Method"

    ''' <summary>
    ''' Passes an IsNotNull criterion on Label_Format_TX each call.
    ''' </summary>
    Public Sub SetWhere_Label_Format_TX_IsNotNull()
        m_DataQuery.AddCriteria("Label_Format_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#End Region

#Region " Desc_Font_Size_NR Property Constants"

#Region " Desc_Font_Size_NR WHERE Equals Method"

    ''' <summary>
    ''' Numeric exact match. "abc" fails IsNumeric, and "0" or "0.00" pass IsNumeric but CDbl gives
    ''' 0, so zero cannot be searched this way. "12.5" becomes 12.5D and is sent as "Decimal". Input
    ''' like "1E30" passes IsNumeric and CDbl but is outside the Decimal range, so CDec throws
    ''' OverflowException.
    ''' </summary>
    Public Sub SetWhere_Desc_Font_Size_NR_Equals(ByVal value As String)
        ' OrElse order matters: IsNumeric runs before CDbl, so non-numeric text such as "abc"
        ' exits before CDbl would throw.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Desc_Font_Size_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub

#End Region

#Region " Desc_Font_Size_NR WHERE Greater Than Method"

    ''' <summary>
    ''' Unlike Equals, this has no zero check, so "0" adds a greater-than-0 filter. The original
    ''' string is passed as typed, not converted with CDec, while the type name is still "Decimal".
    ''' </summary>
    Public Sub SetWhere_Desc_Font_Size_NR_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then Exit Sub
        ' Example: "10" adds GreaterThan with value "10" as a string.
        m_DataQuery.AddCriteria("Desc_Font_Size_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub

#End Region

#Region " Desc_Font_Size_NR WHERE IN List Method"

    ''' <summary>
    ''' IN filter on Desc_Font_Size_NR. Its values are strings and are not checked with IsNumeric,
    ''' unlike the single-value numeric methods.
    ''' </summary>
    Public Sub SetWhere_Desc_Font_Size_NR_IN_List(ByVal values As List(Of String))
        Dim criteria As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            criteria = DataQuery.NewQueryCriteria
            With criteria
                .colname = "Desc_Font_Size_NR"
                .op = GalriVik.DataqueryOps.InQuery
                ' A list such as {"8", "10"} is attached as it stands. Converting the items is
                ' left to whatever consumes StaticInValues.
                .StaticInValues = values
            End With
        End If
    End Sub

#End Region

#Region " Desc_Font_Size_NR WHERE IS NULL Method"

    ''' <summary>
    ''' Type "Decimal" matches this column's other filters; there is no input, so there is no guard.
    ''' </summary>
    Public Sub SetWhere_Desc_Font_Size_NR_IsNull()
        m_DataQuery.AddCriteria("Desc_Font_Size_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

#End Region

#Region " Desc_Font_Size_NR WHERE IS NOT NULL Method"

    ''' <summary>
    ''' Passes an IsNotNull criterion on Desc_Font_Size_NR each call.
    ''' </summary>
    Public Sub SetWhere_Desc_Font_Size_NR_IsNotNull()
        m_DataQuery.AddCriteria("Desc_Font_Size_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#End Region

#Region " Ingredient_Font_Size_NR Property Constants"

#Region " Ingredient_Font_Size_NR WHERE Equals Method"

    ''' <summary>
    ''' Same rule as the Desc_Font_Size_NR Equals method: blank, non-numeric or zero input adds
    ''' nothing, and "9" becomes 9D. Values past the Decimal range throw in CDec.
    ''' </summary>
    Public Sub SetWhere_Ingredient_Font_Size_NR_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Ingredient_Font_Size_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub

#End Region

#Region " Ingredient_Font_Size_NR WHERE Greater Than Method"

    ''' <summary>
    ''' Accepts zero and negatives, for example "-1", and sends the untouched string with type
    ''' "Decimal".
    ''' </summary>
    Public Sub SetWhere_Ingredient_Font_Size_NR_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then Exit Sub
        m_DataQuery.AddCriteria("Ingredient_Font_Size_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub

#End Region

#Region " Ingredient_Font_Size_NR WHERE IN List Method"

    ''' <summary>
    ''' IN filter on Ingredient_Font_Size_NR. The list items are strings and are not checked for
    ''' being numeric.
    ''' </summary>
    Public Sub SetWhere_Ingredient_Font_Size_NR_IN_List(ByVal values As List(Of String))
        Dim criteria As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            criteria = DataQuery.NewQueryCriteria
            With criteria
                .colname = "Ingredient_Font_Size_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

#End Region

#Region " Ingredient_Font_Size_NR WHERE IS NULL Method"

    ''' <summary>
    ''' No guard, so every call passes an IsNull criterion on Ingredient_Font_Size_NR.
    ''' </summary>
    Public Sub SetWhere_Ingredient_Font_Size_NR_IsNull()
        m_DataQuery.AddCriteria("Ingredient_Font_Size_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

#End Region

#Region " Ingredient_Font_Size_NR WHERE IS NOT NULL Method"

    ''' <summary>
    ''' Passes an IsNotNull criterion on Ingredient_Font_Size_NR each call.
    ''' </summary>
    Public Sub SetWhere_Ingredient_Font_Size_NR_IsNotNull()
        m_DataQuery.AddCriteria("Ingredient_Font_Size_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#End Region

#Region " Update_Base_Case_Costs_YN Property Constants"

#Region " Update_Base_Case_Costs_YN WHERE Equals Method"

    ''' <summary>
    ''' Exact match on Update_Base_Case_Costs_YN without the True flag. For example, "Y" adds
    ''' _Equals "Y".
    ''' </summary>
    Public Sub SetWhere_Update_Base_Case_Costs_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

#End Region

#Region " Update_Base_Case_Costs_YN WHERE Contains Method"

    ''' <summary>
    ''' Substring match with the True flag; for a one-letter value like "N", it matches any value
    ''' containing N.
    ''' </summary>
    Public Sub SetWhere_Update_Base_Case_Costs_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

#End Region

#Region " Update_Base_Case_Costs_YN WHERE Starts With Method"

    ''' <summary>
    ''' Prefix match on Update_Base_Case_Costs_YN, guarded like the rest.
    ''' </summary>
    Public Sub SetWhere_Update_Base_Case_Costs_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

#End Region

#Region " Update_Base_Case_Costs_YN WHERE Ends With Method"

    ''' <summary>
    ''' Suffix match on Update_Base_Case_Costs_YN.
    ''' </summary>
    Public Sub SetWhere_Update_Base_Case_Costs_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

#End Region

#Region " Update_Base_Case_Costs_YN WHERE Equals No Case Method"

    ''' <summary>
    ''' _Equals with the True flag, the same call the "ENC" code makes.
    ''' </summary>
    Public Sub SetWhere_Update_Base_Case_Costs_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

#End Region

#Region " Update_Base_Case_Costs_YN WHERE Method"

    ''' <summary>
    ''' Example: ("N", "SW") adds StartsWith "N" with the True flag, and ("N", "sw") adds nothing
    ''' under the default binary string compare.
    ''' </summary>
    Public Sub SetWhere_Update_Base_Case_Costs_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' Handles "E" as well as an empty or Nothing code.
            m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Reached only for "ENC".
            m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

#End Region

#Region " Update_Base_Case_Costs_YN WHERE IN List Method"

    ''' <summary>
    ''' IN filter on Update_Base_Case_Costs_YN, for example {"Y", "N"}. An empty list adds nothing,
    ''' and a Nothing list throws at .Count.
    ''' </summary>
    Public Sub SetWhere_Update_Base_Case_Costs_YN_IN_List(ByVal values As List(Of String))
        Dim criteria As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            criteria = DataQuery.NewQueryCriteria
            With criteria
                .colname = "Update_Base_Case_Costs_YN"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

#End Region

#Region " Update_Base_Case_Costs_YN WHERE IS NULL Method"

    ''' <summary>
    ''' No guard, so every call passes an IsNull criterion on Update_Base_Case_Costs_YN.
    ''' </summary>
    Public Sub SetWhere_Update_Base_Case_Costs_YN_IsNull()
        m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

#End Region

#Region " Update_Base_Case_Costs_YN WHERE IS NOT NULL Method"

    ''' <summary>
    ''' Passes an IsNotNull criterion on Update_Base_Case_Costs_YN each call.
    ''' </summary>
    Public Sub SetWhere_Update_Base_Case_Costs_YN_IsNotNull()
        m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#End Region

#Region " Auto_Update_Cost_YN Property Constants"

#Region " Auto_Update_Cost_YN WHERE Equals Method"

    ''' <summary>
    ''' Exact match on Auto_Update_Cost_YN; blank input returns early.
    ''' </summary>
    Public Sub SetWhere_Auto_Update_Cost_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

#End Region

#Region " Auto_Update_Cost_YN WHERE Contains Method"

    ''' <summary>
    ''' Substring match on Auto_Update_Cost_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Auto_Update_Cost_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

#End Region

#Region " Auto_Update_Cost_YN WHERE Starts With Method"

    ''' <summary>
    ''' Prefix match on Auto_Update_Cost_YN.
    ''' </summary>
    Public Sub SetWhere_Auto_Update_Cost_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

#End Region

#Region " Auto_Update_Cost_YN WHERE Ends With Method"

    ''' <summary>
    ''' Suffix match on Auto_Update_Cost_YN.
    ''' </summary>
    Public Sub SetWhere_Auto_Update_Cost_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

#End Region

#Region " Auto_Update_Cost_YN WHERE Equals No Case Method"

    ''' <summary>
    ''' _Equals plus the True flag, differing from the Equals method above only in that argument.
    ''' </summary>
    Public Sub SetWhere_Auto_Update_Cost_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

#End Region

#Region " Auto_Update_Cost_YN WHERE Method"

    ''' <summary>
    ''' Example: ("Y", "ENC") skips the "C", "E", "SW" and "EW" tests and adds _Equals "Y" with the
    ''' True flag.
    ''' </summary>
    Public Sub SetWhere_Auto_Update_Cost_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' Used for "E" or an empty or Nothing code.
            m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' An empty code never gets here, so only "ENC" does.
            m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

#End Region

#Region " Auto_Update_Cost_YN WHERE IN List Method"

    ''' <summary>
    ''' IN filter on Auto_Update_Cost_YN, filling a NewQueryCriteria object rather than calling
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Auto_Update_Cost_YN_IN_List(ByVal values As List(Of String))
        Dim criteria As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            criteria = DataQuery.NewQueryCriteria
            With criteria
                .colname = "Auto_Update_Cost_YN"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

#End Region

#Region " Auto_Update_Cost_YN WHERE IS NULL Method"

    ''' <summary>
    ''' No guard, so every call passes an IsNull criterion on Auto_Update_Cost_YN.
    ''' </summary>
    Public Sub SetWhere_Auto_Update_Cost_YN_IsNull()
        m_DataQuery.AddCriteria("Auto_Update_Cost_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

#End Region

#Region " Auto_Update_Cost_YN WHERE IS NOT NULL Method"

    ''' <summary>
    ''' Passes an IsNotNull criterion on Auto_Update_Cost_YN each call.
    ''' </summary>
    Public Sub SetWhere_Auto_Update_Cost_YN_IsNotNull()
        m_DataQuery.AddCriteria("Auto_Update_Cost_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#End Region

#Region " Web_Item_YN Property Constants"

#Region " Web_Item_YN WHERE Equals Method"

    ''' <summary>
    ''' Exact match on Web_Item_YN. " " and Nothing are ignored, and "Y" is sent as is.
    ''' </summary>
    Public Sub SetWhere_Web_Item_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Web_Item_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

#End Region

#Region " Web_Item_YN WHERE Contains Method"

    ''' <summary>
    ''' Substring match on Web_Item_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Web_Item_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Web_Item_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

#End Region

#Region " Web_Item_YN WHERE Starts With Method"

    ''' <summary>
    ''' Prefix match on Web_Item_YN.
    ''' </summary>
    Public Sub SetWhere_Web_Item_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Web_Item_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

#End Region

#Region " Web_Item_YN WHERE Ends With Method"

    ''' <summary>
    ''' Suffix match on Web_Item_YN.
    ''' </summary>
    Public Sub SetWhere_Web_Item_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Web_Item_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

#End Region

#Region " Web_Item_YN WHERE Equals No Case Method"

    ''' <summary>
    ''' The same operator as Equals, with True added.
    ''' </summary>
    Public Sub SetWhere_Web_Item_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Web_Item_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

#End Region

#Region " Web_Item_YN WHERE Method"

    ''' <summary>
    ''' Dispatch for Web_Item_YN. A blank value stops at the guard whatever the code, and an
    ''' unmatched code adds no filter.
    ''' </summary>
    Public Sub SetWhere_Web_Item_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Web_Item_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' "E", "" and Nothing all add a plain _Equals here.
            m_DataQuery.AddCriteria("Web_Item_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Web_Item_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Web_Item_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Only "ENC" reaches this branch.
            m_DataQuery.AddCriteria("Web_Item_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

#End Region

#Region " Web_Item_YN WHERE IN List Method"

    ''' <summary>
    ''' IN filter on Web_Item_YN. The list must not be Nothing; an empty list is a no-op.
    ''' </summary>
    Public Sub SetWhere_Web_Item_YN_IN_List(ByVal values As List(Of String))
        Dim criteria As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            criteria = DataQuery.NewQueryCriteria
            With criteria
                .colname = "Web_Item_YN"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

#End Region

#Region " Web_Item_YN WHERE IS NULL Method"

    ''' <summary>
    ''' No guard, so every call passes an IsNull criterion on Web_Item_YN.
    ''' </summary>
    Public Sub SetWhere_Web_Item_YN_IsNull()
        m_DataQuery.AddCriteria("Web_Item_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

#End Region

#Region " Web_Item_YN WHERE IS NOT NULL Method"

    ''' <summary>
    ''' Passes an IsNotNull criterion on Web_Item_YN each call.
    ''' </summary>
    Public Sub SetWhere_Web_Item_YN_IsNotNull()
        m_DataQuery.AddCriteria("Web_Item_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#End Region

#Region " Serialize_YN Property Constants"

#Region " Serialize_YN WHERE Equals Method"

    ''' <summary>
    ''' Exact match on Serialize_YN without the True flag.
    ''' </summary>
    Public Sub SetWhere_Serialize_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Serialize_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

#End Region

#Region " Serialize_YN WHERE Contains Method"

    ''' <summary>
    ''' Substring match on Serialize_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Serialize_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Serialize_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

#End Region

#Region " Serialize_YN WHERE Starts With Method"

    ''' <summary>
    ''' Prefix match on Serialize_YN.
    ''' </summary>
    Public Sub SetWhere_Serialize_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Serialize_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

#End Region

#Region " Serialize_YN WHERE Ends With Method"

    ''' <summary>
    ''' Suffix match on Serialize_YN.
    ''' </summary>
    Public Sub SetWhere_Serialize_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Serialize_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

#End Region

#Region " Serialize_YN WHERE Equals No Case Method"

    ''' <summary>
    ''' _Equals with the True flag, as produced by the "ENC" code.
    ''' </summary>
    Public Sub SetWhere_Serialize_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Serialize_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

#End Region

#Region " Serialize_YN WHERE Method"

    ''' <summary>
    ''' Code dispatch for Serialize_YN, following the same rules as the other QueryOption methods in
    ''' this class.
    ''' </summary>
    Public Sub SetWhere_Serialize_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Serialize_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' Taken for "E" and for an empty or Nothing code.
            m_DataQuery.AddCriteria("Serialize_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Serialize_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Serialize_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Only "ENC" reaches this branch.
            m_DataQuery.AddCriteria("Serialize_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

#End Region

#Region " Serialize_YN WHERE IN List Method"

    ''' <summary>
    ''' IN filter on Serialize_YN. Values are attached unchecked, an empty list adds nothing, and a
    ''' Nothing list throws at .Count.
    ''' </summary>
    Public Sub SetWhere_Serialize_YN_IN_List(ByVal values As List(Of String))
        Dim criteria As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            criteria = DataQuery.NewQueryCriteria
            With criteria
                .colname = "Serialize_YN"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

#End Region

#End Region

End Class
