' Builds WHERE criteria for item queries by turning caller input into calls on the shared
' m_DataQuery object, with one group of methods per column. Text columns get equality, contains,
' prefix, suffix, case-flagged equality, option-coded and list filters. Numeric columns get
' equality, greater-than and list filters, and every column gets null and not-null tests. Each
' method returns nothing and only appends to the same query object, so callers can make several
' calls in any order before the query runs. Missing or blank input adds no criterion, so a search
' form can pass every field without checking it first.
Imports GalriVik
Partial Public Class V_ItemQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Only non-blank input adds a criterion. Trim is used just for that check, so "  " is skipped,
    ''' while " 7d" is forwarded with its leading space intact. The trailing True is the same flag
    ''' that EqualsNoCase adds to plain equality.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_StartsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same guard as StartsWith. Only the operator changes, to a suffix match, and the trailing
    ''' True flag is still passed.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_EndsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The only difference from a plain Equals filter is the trailing True passed to AddCriteria.
    ''' This is the same call that the option code "ENC" makes in the dispatcher below.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Maps a short option code to an operator: "C" is contains, "E" or an empty string is plain
    ''' equality, "SW" is prefix, "EW" is suffix, and "ENC" is equality with the True flag. Any
    ''' other code, such as "X", matches no branch and adds nothing, so a mistyped code silently
    ''' drops the filter.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX(value As String, QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.Contains, True)
            Else
                ' This branch omits the trailing flag, like the plain Equals methods. The
                ' contains, prefix, suffix and ENC calls all pass True.
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.Startswith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.EndsWith, True)
                        Else
                            ' "ENC" is tested only after "C", "E", "SW" and "EW" have been ruled
                            ' out.
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds the list criterion by hand through NewQueryCriteria rather than AddCriteria, setting
    ''' only the column, the InQuery operator and the values; no type name is supplied. An empty
    ''' list is skipped. A Nothing list throws at values.Count, so callers must pass an instance.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Shelf_Life_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' A null test has no operand, so an empty string goes in the value slot while the column's
    ''' type name is still given.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_IsNull()
        m_DataQuery.AddCriteria("Shelf_Life_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Shelf_Life_TX_IsNotNull()
        m_DataQuery.AddCriteria("Shelf_Life_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equality. The only difference from EqualsNoCase below is the missing trailing True.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same non-blank guard as the other text filters: "   " adds nothing, whereas "  x"
    ''' is sent untrimmed.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_Contains(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Product_Life_TX_StartsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Product_Life_TX_EndsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Product_Life_TX_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same option-code dispatch as the shelf-life column. In VB a Nothing QueryOption
    ''' compares equal to String.Empty, so it also selects the plain equality branch.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX(value As String, QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.Contains, True)
            Else
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.Startswith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.EndsWith, True)
                        Else
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike the single-value filters, list entries are not checked for blanks, so an entry of ""
    ''' stays in the list as given.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Product_Life_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' An empty string fills the unused value argument of the null test.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_IsNull()
        m_DataQuery.AddCriteria("Product_Life_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Product_Life_TX_IsNotNull()
        m_DataQuery.AddCriteria("Product_Life_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equality adds a criterion only when the text is non-blank, numeric and nonzero. For
    ''' example, "12" becomes the Decimal 12, while "0", "0.0" and "abc" add nothing, so zero cannot
    ''' be searched for through this method.
    ''' </summary>
    Public Sub SetWhere_Desc_Font_Size_NR_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDbl above serves only the zero test, and the value passed on is converted with
            ' CDec. Both conversions run only after IsNumeric has passed, so text such as "abc"
            ' never reaches them.
            m_DataQuery.AddCriteria("Desc_Font_Size_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike Equals, zero is accepted here. The raw string, not a converted Decimal, is handed to
    ''' AddCriteria with the type name "Decimal", so "0" adds a greater-than-zero criterion.
    ''' </summary>
    Public Sub SetWhere_Desc_Font_Size_NR_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Desc_Font_Size_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Numeric list values stay as strings, and no entry is checked for being numeric.
    ''' </summary>
    Public Sub SetWhere_Desc_Font_Size_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Desc_Font_Size_NR"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' A null test on a numeric column still passes the type name "Decimal" with an empty-string
    ''' value.
    ''' </summary>
    Public Sub SetWhere_Desc_Font_Size_NR_IsNull()
        m_DataQuery.AddCriteria("Desc_Font_Size_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Desc_Font_Size_NR_IsNotNull()
        m_DataQuery.AddCriteria("Desc_Font_Size_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Follows the same rule as the description font size: "10.5" adds equality on 10.5, while a
    ''' blank, non-numeric or zero value adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ingredient_Font_Size_NR_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Ingredient_Font_Size_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than also accepts zero and negative input. For example, "-1" passes IsNumeric and is
    ''' forwarded as text.
    ''' </summary>
    Public Sub SetWhere_Ingredient_Font_Size_NR_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ingredient_Font_Size_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Entries go into the criterion as given, with no numeric check and no blank filtering.
    ''' </summary>
    Public Sub SetWhere_Ingredient_Font_Size_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Ingredient_Font_Size_NR"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Ingredient_Font_Size_NR_IsNull()
        m_DataQuery.AddCriteria("Ingredient_Font_Size_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ingredient_Font_Size_NR_IsNotNull()
        m_DataQuery.AddCriteria("Ingredient_Font_Size_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Zero adds no criterion here. "0" passed to the IN list method below is not filtered out,
    ''' because that method applies no zero check.
    ''' </summary>
    Public Sub SetWhere_Dept_Num_ID_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Dept_Num_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' IsNumeric also accepts forms such as " 5 " with surrounding spaces or "1e2". Such text is
    ''' forwarded unchanged, because this method does no conversion.
    ''' </summary>
    Public Sub SetWhere_Dept_Num_ID_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Dept_Num_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Skipped only when the list is empty. A Nothing list throws at Count.
    ''' </summary>
    Public Sub SetWhere_Dept_Num_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Dept_Num_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' The department null test follows the same pattern: empty-string value, "Decimal" type.
    ''' </summary>
    Public Sub SetWhere_Dept_Num_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_Num_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Dept_Num_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_Num_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' A margin of "0.00" converts to zero in CDbl and is skipped. A margin of "0.01" adds equality
    ''' on the Decimal 0.01.
    ''' </summary>
    Public Sub SetWhere_Target_Margin_NR_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Target_Margin_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Accepts any numeric text, including zero, and passes it through as a string.
    ''' </summary>
    Public Sub SetWhere_Target_Margin_NR_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Target_Margin_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Builds its criterion the same hand-built way as the other list filters: column, InQuery
    ''' operator and values, with no type name.
    ''' </summary>
    Public Sub SetWhere_Target_Margin_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Target_Margin_NR"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Target_Margin_NR_IsNull()
        m_DataQuery.AddCriteria("Target_Margin_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Target_Margin_NR_IsNotNull()
        m_DataQuery.AddCriteria("Target_Margin_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on the store ingredients text omits the trailing flag. EqualsNoCase passes it.
    ''' </summary>
    Public Sub SetWhere_Store_Ingredients_TX_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' A contains match sends the value with the trailing True, just as the "C" option code does
    ''' below.
    ''' </summary>
    Public Sub SetWhere_Store_Ingredients_TX_Contains(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Store_Ingredients_TX_StartsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Store_Ingredients_TX_EndsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Store_Ingredients_TX_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' For example, ("flour", "SW") adds a prefix match on Store_Ingredients_TX with the True flag.
    ''' ("flour", "Z") reaches no branch and adds nothing. A blank value returns before the code is
    ''' examined at all.
    ''' </summary>
    Public Sub SetWhere_Store_Ingredients_TX(value As String, QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps.Contains, True)
            Else
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps.Startswith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps.EndsWith, True)
                        Else
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty list adds no criterion. A non-empty one is built directly rather than through
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Store_Ingredients_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Store_Ingredients_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null and not-null tests need no input, so they always add a criterion when called.
    ''' </summary>
    Public Sub SetWhere_Store_Ingredients_TX_IsNull()
        m_DataQuery.AddCriteria("Store_Ingredients_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Store_Ingredients_TX_IsNotNull()
        m_DataQuery.AddCriteria("Store_Ingredients_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same text guard as above: Nothing, "" and whitespace-only names are ignored.
    ''' </summary>
    Public Sub SetWhere_Store_Name_TX_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Store_Name_TX_Contains(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Store_Name_TX_StartsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Store_Name_TX_EndsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Store_Name_TX_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Store names use the same option codes as the other text columns. The codes are compared
    ''' exactly as written, so only the listed spellings select an operator.
    ''' </summary>
    Public Sub SetWhere_Store_Name_TX(value As String, QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.Contains, True)
            Else
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.Startswith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.EndsWith, True)
                        Else
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The values pass through unchanged, so surrounding spaces in a name stay part of that entry.
    ''' </summary>
    Public Sub SetWhere_Store_Name_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Store_Name_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Store_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Store_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Store_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Store_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Nothing restricts the value to a particular letter. Any non-blank text is forwarded to an
    ''' equality test on this column.
    ''' </summary>
    Public Sub SetWhere_No_Name_Overwrite_YN_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' On this column, a contains or prefix filter with "Y" uses the same string operators as the
    ''' free-text columns, with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_No_Name_Overwrite_YN_Contains(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_No_Name_Overwrite_YN_StartsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_No_Name_Overwrite_YN_EndsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_No_Name_Overwrite_YN_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches the same way as the free-text columns. ("N", "E") adds plain equality on "N", and
    ''' ("N", "") does the same because an empty code shares that branch.
    ''' </summary>
    Public Sub SetWhere_No_Name_Overwrite_YN(value As String, QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps.Contains, True)
            Else
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps.Startswith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps.EndsWith, True)
                        Else
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' List filtering on this column builds its criterion by hand, setting column, operator and
    ''' values directly.
    ''' </summary>
    Public Sub SetWhere_No_Name_Overwrite_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "No_Name_Overwrite_YN"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' The null test is added unconditionally, with an empty string in the unused value slot.
    ''' </summary>
    Public Sub SetWhere_No_Name_Overwrite_YN_IsNull()
        m_DataQuery.AddCriteria("No_Name_Overwrite_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_No_Name_Overwrite_YN_IsNotNull()
        m_DataQuery.AddCriteria("No_Name_Overwrite_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Forwards any non-blank text, not just a particular letter, to the equality criterion on this
    ''' column.
    ''' </summary>
    Public Sub SetWhere_No_Ingredients_Overwrite_YN_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_No_Ingredients_Overwrite_YN_Contains(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_No_Ingredients_Overwrite_YN_StartsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_No_Ingredients_Overwrite_YN_EndsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds the trailing True that distinguishes this method from plain Equals above.
    ''' </summary>
    Public Sub SetWhere_No_Ingredients_Overwrite_YN_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch as the other text columns. Only "C", "E", "", Nothing, "SW", "EW" and "ENC"
    ''' add a criterion.
    ''' </summary>
    Public Sub SetWhere_No_Ingredients_Overwrite_YN(value As String, QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", DataqueryOps.Contains, True)
            Else
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", DataqueryOps.Startswith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", DataqueryOps.EndsWith, True)
                        Else
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The list is used as passed. An empty one adds nothing, and a Nothing one throws at Count.
    ''' </summary>
    Public Sub SetWhere_No_Ingredients_Overwrite_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "No_Ingredients_Overwrite_YN"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test with no input check, like every IsNull method here.
    ''' </summary>
    Public Sub SetWhere_No_Ingredients_Overwrite_YN_IsNull()
        m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds the not-null counterpart of the test above, with the same empty value and "String" type
    ''' name.
    ''' </summary>
    Public Sub SetWhere_No_Ingredients_Overwrite_YN_IsNotNull()
        m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

End Class
