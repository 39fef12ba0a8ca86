''' <summary>
''' Builds the WHERE clause of a vendor catalog query by adding filter criteria to the query object
''' inherited from GalriVik.BaseQueryHelper, one column and one operator per method. Single-value
''' filters call m_DataQuery.AddCriteria with a column name, a value, a data-type name and an
''' operator. IN lists, date ranges, date-only matches and the grouped custom filter instead take an
''' object from NewQueryCriteria and set its fields directly, with no separate add call. Callers may
''' invoke any number of SetWhere methods before the inherited query runs, and every call works on
''' that same query object. Input that is Nothing, blank, non-numeric or not a date makes a method
''' return without adding anything, so an unused search field drops out of the filter.
''' </summary>
Public Class V_VendorCatalogQueryHelper
    Inherits GalriVik.BaseQueryHelper

#Region "Custom Queries"
    ''' <summary>
    ''' Adds two criteria on Last_Price_Origin_TX that form one bracketed group: not equal to "M",
    ''' or null. The null test is needed because in SQL a null compared with &lt;&gt; gives unknown
    ''' rather than true, so rows with no origin value would otherwise be dropped. The method takes
    ''' no input and has no guard.
    ''' </summary>
    Sub SetWhere_NotEqual_Monthly_Specials()
        ' One local variable is reused for both criteria, so each criterion must be fully set up
        ' before the second NewQueryCriteria call.
        Dim qCriteria As GalriVik.DataQueryCriteria
        'Where v_VendCat.Last_Price_Origin_TX <> ?'M'?   
        qCriteria = MyBase.DataQuery.NewQueryCriteria
        '主錄daily loader流程商品帶入的價格資訊為>>Preloader/Daily 
        '月結資訊: Monthly ??   每月特價: m  
        qCriteria.colname = "Last_Price_Origin_TX"
        ' The literal is compared as it stands; this criterion is given no data-type name, unlike
        ' the AddCriteria calls elsewhere in the class.
        qCriteria.value = "M"
        qCriteria.op = GalriVik.DataqueryOps.Notequal
        ' StartParen here and EndParen on the second criterion bracket the pair. Without the
        ' brackets, a clause such as A And X <> "M" Or X Is Null would also return null-origin
        ' rows that fail A. The opening criterion must be created before the closing one.
        qCriteria.StartParen = True
        ' The opening criterion is marked _And and the closing one _Or, which gives the "<> or
        ' null" reading inside the group.
        qCriteria.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._And
        ' Reassigning the variable starts the second criterion. The first keeps the settings
        ' already given to it; only the local reference moves on.
        qCriteria = MyBase.DataQuery.NewQueryCriteria
        'Or IsNull(v_VendCat.Last_Price_Origin_TX)?
        qCriteria.colname = "Last_Price_Origin_TX"
        ' IsNull needs no value, so value is left unset on this criterion.
        qCriteria.op = GalriVik.DataqueryOps.IsNull
        ' Closes the group opened by StartParen on the first criterion. Dropping either flag would
        ' leave the brackets unbalanced.
        qCriteria.EndParen = True
        ' _Or makes this test an alternative to the not-equal test rather than an extra
        ' requirement. A row passes when either test holds.
        qCriteria.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or
    End Sub
 
#End Region

#Region "Auto Generated Queries"
    ''' <summary>
    ''' Unlike the list filters, this one checks nothing: Nothing or blank text is handed on as it
    ''' is. The argument goes into NamedSubQuery rather than StaticInValues, so the caller supplies
    ''' the IN content as a single string.
    ''' </summary>
    Sub SetWhere_Vendor_Num_TX_IN_VendorPartNoInSearch(InSearch As String)
        ' "Where Vendor_Num_TX IN (VendorPartNoInSearch)"
        Dim qCriteria As GalriVik.DataQueryCriteria
        qCriteria = MyBase.DataQuery.NewQueryCriteria
        qCriteria.colname = "Vendor_Num_TX"
        qCriteria.op = GalriVik.DataqueryOps.InQuery
        ' NamedSubQuery receives the caller's string with no quoting or splitting.
        qCriteria.NamedSubQuery = InSearch
    End Sub
    ''' <summary>
    ''' Joins the values into one comma-separated string and stores it in NamedSubQuery, the same
    ''' field the InSearch filter fills. SetWhere_Vendor_Num_TX_IN_List instead hands the list
    ''' itself to StaticInValues. An empty list adds nothing, and a Nothing list throws at
    ''' values.Count because there is no null check.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Num_TX_IN_List2(ByVal values As List(Of String))
        '  Where Vendor_Num_TX IN ('Ready','Pending','Transmitted')
        '...put outer quotes (') on list of strings...
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Vendor_Num_TX"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            ' Starting empty lets the loop tell the first item from later ones.
            Dim sList As String = String.Empty
            For Each s As String In values
                ' A separator is added before every item but the first. {"A","B","C"} builds "A",
                ' then "A, B", then "A, B, C". An empty first item leaves sList empty, so {"",
                ' "B"} gives "B".
                If sList <> String.Empty Then
                    sList = sList & ", "
                End If
                ' Items are appended exactly as given, with no quoting or trimming.
                sList = sList & s
            Next
            ' Assigned once after the loop, so the criterion carries the whole joined string.
            qCriteria.NamedSubQuery = sList
        End If
    End Sub
    ''' <summary>
    ''' Filters on one numeric ID given as text. Input that is Nothing, blank, not numeric or zero
    ''' adds no criterion, so a caller can pass raw search-box text without checking it first.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Catalog_ID_Equals(value As String)
        'Where Vendor_Catalog_ID = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' The OrElse order matters: IsNumeric runs first, so CDbl is reached only with text it can
        ' convert. CDbl turns "0" and "0.00" into 0, which this check treats as no filter rather
        ' than as a search for ID 0.
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        ' CDec converts the checked text before it is passed, so "12.0" arrives as the Decimal
        ' 12.0 with data type "Decimal".
        m_DataQuery.AddCriteria("Vendor_Catalog_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Same blank and numeric checks as the Equals filter, but with no zero check, so "0" adds
    ''' Vendor_Catalog_ID &gt; 0. The original text, not a converted number, is passed with data
    ''' type "Decimal".
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Catalog_ID_GreaterThan(value As String)
        'Where Vendor_Catalog_ID > ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Vendor_Catalog_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Hands the caller's list to StaticInValues. An empty list adds no criterion, and Nothing
    ''' throws at values.Count. The items are not checked as numbers here.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Catalog_ID_IN_List(values As List(Of String))
        'Where Vendor_Catalog_ID IN (200, 214, 318)
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Vendor_Catalog_ID"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Takes no input, so every call reaches AddCriteria. The empty string fills the value argument
    ''' next to the IsNull operator.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Catalog_ID_IsNull()
        'Where Vendor_Catalog_ID is null
        m_DataQuery.AddCriteria("Vendor_Catalog_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Mirror of the IsNull filter, using the same empty value and "Decimal" type name.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Catalog_ID_IsNotNull()
        'Where Vendor_Catalog_ID is not null
        m_DataQuery.AddCriteria("Vendor_Catalog_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Text filters have no format check: any string with at least one non-space character passes.
    ''' The guard trims only for its test, so " abc " is matched with its spaces.
    ''' </summary>
    Overloads Sub SetWhere_Name_TX_Equals(value As String)
        'Where Name_TX = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Passes True as the fifth argument, the same flag the no-case Equals filter passes; plain
    ''' Equals leaves it out. No wildcard characters are added to the value here.
    ''' </summary>
    Overloads Sub SetWhere_Name_TX_Contains(value As String)
        'Where Name_TX contains ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' Same guard and same trailing True as the Contains filter; only the operator differs.
    ''' </summary>
    Overloads Sub SetWhere_Name_TX_StartsWith(value As String)
        'Where Name_TX starts with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' Same guard and flag as the StartsWith filter, with the EndsWith operator.
    ''' </summary>
    Overloads Sub SetWhere_Name_TX_EndsWith(value As String)
        'Where Name_TX ends with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Name_TX_Equals only by passing True as the fifth argument.
    ''' </summary>
    Overloads Sub SetWhere_Name_TX_EqualsNoCase(value As String)
        'Where Name_TX = ? ignoring Case
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Chooses the operator from a short code: "C" contains, "E" equals, "SW" starts with, "EW"
    ''' ends with, "ENC" equals with the True flag. The codes are compared exactly, so any other
    ''' code, such as "X", adds nothing. In VB a Nothing string equals String.Empty under =, so a
    ''' Nothing option takes the plain equals branch.
    ''' </summary>
    Overloads Sub SetWhere_Name_TX(value As String, QueryOption As String)
        'Search on Name_TX for string value based on querytype requested(CE, E, SW, EW, ENC)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' For example, ("ab", "C") stops here and adds Name_TX contains "ab". The branches are
        ' tested in order and at most one runs.
        If QueryOption = "C" Then 'Contains
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then 'Starts With
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then 'Ends With
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals No Case
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The list object goes to StaticInValues with no quotes added here. An empty list adds
    ''' nothing, and Nothing throws at Count.
    ''' </summary>
    Overloads Sub SetWhere_Name_TX_IN_List(values As List(Of String))
        ' Where Name_TX IN ('Ready','Pending','Transmitted')
        '...put outer quotes (') on list of strings...
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Name_TX"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds the criterion, because there is no input to check.
    ''' </summary>
    Overloads Sub SetWhere_Name_TX_IsNull()
        'Where Name_TX is null
        m_DataQuery.AddCriteria("Name_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Same shape as the IsNull filter, with the IsNotNull operator.
    ''' </summary>
    Overloads Sub SetWhere_Name_TX_IsNotNull()
        'Where Name_TX is not null
        m_DataQuery.AddCriteria("Name_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Text such as "15" becomes the Decimal 15 and adds Dept_ID = 15. "0", "abc" or spaces add
    ''' nothing.
    ''' </summary>
    Overloads Sub SetWhere_Dept_ID_Equals(value As String)
        'Where Dept_ID = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' "0" is accepted here because only blank and non-numeric text is rejected, giving Dept_ID
    ''' &gt; 0. The text is passed unconverted with data type "Decimal".
    ''' </summary>
    Overloads Sub SetWhere_Dept_ID_GreaterThan(value As String)
        'Where Dept_ID > ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' An empty list leaves Dept_ID unfiltered rather than matching no rows. A Nothing list throws
    ''' at Count.
    ''' </summary>
    Overloads Sub SetWhere_Dept_ID_IN_List(values As List(Of String))
        'Where Dept_ID IN (200, 214, 318)
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Dept_ID"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' No guard, so each call goes straight to AddCriteria with an empty value and the "Decimal"
    ''' type name.
    ''' </summary>
    Overloads Sub SetWhere_Dept_ID_IsNull()
        'Where Dept_ID is null
        m_DataQuery.AddCriteria("Dept_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Null-check counterpart of the IsNull filter above, with the same arguments except the
    ''' operator.
    ''' </summary>
    Overloads Sub SetWhere_Dept_ID_IsNotNull()
        'Where Dept_ID is not null
        m_DataQuery.AddCriteria("Dept_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Zero counts as no filter: "0" and "0.0" both return early, while "3" adds Category_ID = 3 as
    ''' a Decimal.
    ''' </summary>
    Overloads Sub SetWhere_Category_ID_Equals(value As String)
        'Where Category_ID = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Unlike the Equals filter, passes the caller's text, not CDec of it, so "007" is handed on as
    ''' "007" with type "Decimal".
    ''' </summary>
    Overloads Sub SetWhere_Category_ID_GreaterThan(value As String)
        'Where Category_ID > ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' StaticInValues gets the caller's list; nothing here checks that the strings are numeric.
    ''' </summary>
    Overloads Sub SetWhere_Category_ID_IN_List(values As List(Of String))
        'Where Category_ID IN (200, 214, 318)
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Category_ID"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' The criterion is added unconditionally; the empty value is only a placeholder argument.
    ''' </summary>
    Overloads Sub SetWhere_Category_ID_IsNull()
        'Where Category_ID is null
        m_DataQuery.AddCriteria("Category_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Unconditional, like the IsNull filter for this column.
    ''' </summary>
    Overloads Sub SetWhere_Category_ID_IsNotNull()
        'Where Category_ID is not null
        m_DataQuery.AddCriteria("Category_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact, case-flag-free match. The trimmed value decides only whether to filter; the untrimmed
    ''' one is what gets compared.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Category_Name_TX_Equals(value As String)
        'Where Vendor_Category_Name_TX = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Vendor_Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains with the trailing True flag. Whitespace-only input adds nothing, even though "  "
    ''' would otherwise match names that contain spaces.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Category_Name_TX_Contains(value As String)
        'Where Vendor_Category_Name_TX contains ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Vendor_Category_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith with the True flag; an empty prefix is blocked by the guard instead of matching
    ''' every row.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Category_Name_TX_StartsWith(value As String)
        'Where Vendor_Category_Name_TX starts with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Vendor_Category_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith with the True flag; the guard blocks blank suffixes.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Category_Name_TX_EndsWith(value As String)
        'Where Vendor_Category_Name_TX ends with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Vendor_Category_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Equality that passes True as the fifth argument, unlike the plain Equals filter above.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Category_Name_TX_EqualsNoCase(value As String)
        'Where Vendor_Category_Name_TX = ? ignoring Case
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Vendor_Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option codes map the same way as in SetWhere_Name_TX. For example, ("Fresh", "EW") adds an
    ''' EndsWith criterion, and an option of "ew" matches no branch under the exact comparisons.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Category_Name_TX(value As String, QueryOption As String)
        'Search on Vendor_Category_Name_TX for string value based on querytype requested(CE, E, SW, EW, ENC)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then 'Contains
            m_DataQuery.AddCriteria("Vendor_Category_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
            m_DataQuery.AddCriteria("Vendor_Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then 'Starts With
            m_DataQuery.AddCriteria("Vendor_Category_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then 'Ends With
            m_DataQuery.AddCriteria("Vendor_Category_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals No Case
            m_DataQuery.AddCriteria("Vendor_Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Passes the list through untouched. Count is read before anything else, so a Nothing list
    ''' throws.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Category_Name_TX_IN_List(values As List(Of String))
        ' Where Vendor_Category_Name_TX IN ('Ready','Pending','Transmitted')
        '...put outer quotes (') on list of strings...
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Vendor_Category_Name_TX"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds the criterion on every call; the value argument stays empty.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Category_Name_TX_IsNull()
        'Where Vendor_Category_Name_TX is null
        m_DataQuery.AddCriteria("Vendor_Category_Name_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds the criterion on every call with the IsNotNull operator.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Category_Name_TX_IsNotNull()
        'Where Vendor_Category_Name_TX is not null
        m_DataQuery.AddCriteria("Vendor_Category_Name_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Numeric text other than zero becomes a Decimal equality. "2.5" would be passed as 2.5, since
    ''' nothing rounds or checks for whole numbers.
    ''' </summary>
    Overloads Sub SetWhere_Sub_Category_ID_Equals(value As String)
        'Where Sub_Category_ID = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Rejects only blank and non-numeric input, so negative text such as "-1" goes through
    ''' unchanged.
    ''' </summary>
    Overloads Sub SetWhere_Sub_Category_ID_GreaterThan(value As String)
        'Where Sub_Category_ID > ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' An empty list adds no criterion; a filled list goes to StaticInValues as is.
    ''' </summary>
    Overloads Sub SetWhere_Sub_Category_ID_IN_List(values As List(Of String))
        'Where Sub_Category_ID IN (200, 214, 318)
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Sub_Category_ID"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' No input and no guard; the operator alone shapes the criterion.
    ''' </summary>
    Overloads Sub SetWhere_Sub_Category_ID_IsNull()
        'Where Sub_Category_ID is null
        m_DataQuery.AddCriteria("Sub_Category_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' No input and no guard, like the IsNull filter above.
    ''' </summary>
    Overloads Sub SetWhere_Sub_Category_ID_IsNotNull()
        'Where Sub_Category_ID is not null
        m_DataQuery.AddCriteria("Sub_Category_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Any non-blank text is accepted as it is; there is no length or format check.
    ''' </summary>
    Overloads Sub SetWhere_Size_TX_Equals(value As String)
        'Where Size_TX = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' The trailing True matches the flag on the other partial-match filters; the value is passed
    ''' without wildcards.
    ''' </summary>
    Overloads Sub SetWhere_Size_TX_Contains(value As String)
        'Where Size_TX contains ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' Prefix match with the True flag. For example, "12" would add Size_TX starts with "12".
    ''' </summary>
    Overloads Sub SetWhere_Size_TX_StartsWith(value As String)
        'Where Size_TX starts with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' Suffix match with the True flag; blank input returns before AddCriteria.
    ''' </summary>
    Overloads Sub SetWhere_Size_TX_EndsWith(value As String)
        'Where Size_TX ends with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Same call as the Equals filter plus the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Size_TX_EqualsNoCase(value As String)
        'Where Size_TX = ? ignoring Case
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatches on the option code like the other text columns. An unrecognized code leaves the
    ''' query unchanged, even though value passed the blank check.
    ''' </summary>
    Overloads Sub SetWhere_Size_TX(value As String, QueryOption As String)
        'Search on Size_TX for string value based on querytype requested(CE, E, SW, EW, ENC)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then 'Contains
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then 'Starts With
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then 'Ends With
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals No Case
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The list is handed over whole; an empty list skips the criterion, so Size_TX stays
    ''' unfiltered.
    ''' </summary>
    Overloads Sub SetWhere_Size_TX_IN_List(values As List(Of String))
        ' Where Size_TX IN ('Ready','Pending','Transmitted')
        '...put outer quotes (') on list of strings...
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Size_TX"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Overloads Sub SetWhere_Size_TX_IsNull()
        'Where Size_TX is null
        m_DataQuery.AddCriteria("Size_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Overloads Sub SetWhere_Size_TX_IsNotNull()
        'Where Size_TX is not null
        m_DataQuery.AddCriteria("Size_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Despite the code-style column name, this is handled as a number: "0", blank or non-numeric
    ''' text is skipped, and other text is converted with CDec.
    ''' </summary>
    Overloads Sub SetWhere_Ref_Unit_CD_Equals(value As String)
        'Where Ref_Unit_CD = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Ref_Unit_CD", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Zero passes here, so "0" yields Ref_Unit_CD &gt; 0, while the Equals filter ignores "0".
    ''' </summary>
    Overloads Sub SetWhere_Ref_Unit_CD_GreaterThan(value As String)
        'Where Ref_Unit_CD > ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' List items are not converted to numbers here; they go to StaticInValues as strings.
    ''' </summary>
    Overloads Sub SetWhere_Ref_Unit_CD_IN_List(values As List(Of String))
        'Where Ref_Unit_CD IN (200, 214, 318)
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Ref_Unit_CD"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull criterion.
    ''' </summary>
    Overloads Sub SetWhere_Ref_Unit_CD_IsNull()
        'Where Ref_Unit_CD is null
        m_DataQuery.AddCriteria("Ref_Unit_CD", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Unconditional IsNotNull criterion.
    ''' </summary>
    Overloads Sub SetWhere_Ref_Unit_CD_IsNotNull()
        'Where Ref_Unit_CD is not null
        m_DataQuery.AddCriteria("Ref_Unit_CD", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Plain equality with no fifth argument; only Nothing or whitespace-only input is skipped.
    ''' </summary>
    Overloads Sub SetWhere_Mfg_TX_Equals(value As String)
        'Where Mfg_TX = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Mfg_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Partial match with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Mfg_TX_Contains(value As String)
        'Where Mfg_TX contains ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Mfg_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' Prefix match with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Mfg_TX_StartsWith(value As String)
        'Where Mfg_TX starts with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Mfg_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' Suffix match with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Mfg_TX_EndsWith(value As String)
        'Where Mfg_TX ends with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Mfg_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Equality with the True flag, as opposed to the plain Equals filter for this column.
    ''' </summary>
    Overloads Sub SetWhere_Mfg_TX_EqualsNoCase(value As String)
        'Where Mfg_TX = ? ignoring Case
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Mfg_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Same five option codes as the other text columns. Passing Nothing or "" as QueryOption gives
    ''' plain equality.
    ''' </summary>
    Overloads Sub SetWhere_Mfg_TX(value As String, QueryOption As String)
        'Search on Mfg_TX for string value based on querytype requested(CE, E, SW, EW, ENC)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then 'Contains
            m_DataQuery.AddCriteria("Mfg_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
            m_DataQuery.AddCriteria("Mfg_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then 'Starts With
            m_DataQuery.AddCriteria("Mfg_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then 'Ends With
            m_DataQuery.AddCriteria("Mfg_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals No Case
            m_DataQuery.AddCriteria("Mfg_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The list goes to StaticInValues. Empty means no criterion, and Nothing throws before the
    ''' Count test can return.
    ''' </summary>
    Overloads Sub SetWhere_Mfg_TX_IN_List(values As List(Of String))
        ' Where Mfg_TX IN ('Ready','Pending','Transmitted')
        '...put outer quotes (') on list of strings...
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Mfg_TX"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Added unconditionally.
    ''' </summary>
    Overloads Sub SetWhere_Mfg_TX_IsNull()
        'Where Mfg_TX is null
        m_DataQuery.AddCriteria("Mfg_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Added unconditionally.
    ''' </summary>
    Overloads Sub SetWhere_Mfg_TX_IsNotNull()
        'Where Mfg_TX is not null
        m_DataQuery.AddCriteria("Mfg_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on the full text; no normalisation is done, so text differing only in case or a
    ''' trailing slash is passed as is.
    ''' </summary>
    Overloads Sub SetWhere_Image_Url_TX_Equals(value As String)
        'Where Image_Url_TX = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains with the True flag, so a fragment such as ".png" can match within the column.
    ''' </summary>
    Overloads Sub SetWhere_Image_Url_TX_Contains(value As String)
        'Where Image_Url_TX contains ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Image_Url_TX_StartsWith(value As String)
        'Where Image_Url_TX starts with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith with the True flag, for example ".jpg".
    ''' </summary>
    Overloads Sub SetWhere_Image_Url_TX_EndsWith(value As String)
        'Where Image_Url_TX ends with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Equality with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Image_Url_TX_EqualsNoCase(value As String)
        'Where Image_Url_TX = ? ignoring Case
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option dispatch identical to the other text columns. The value is checked for blank before
    ''' the option is read.
    ''' </summary>
    Overloads Sub SetWhere_Image_Url_TX(value As String, QueryOption As String)
        'Search on Image_Url_TX for string value based on querytype requested(CE, E, SW, EW, ENC)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then 'Contains
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then 'Starts With
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then 'Ends With
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals No Case
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Hands the list over as is; an empty list adds nothing.
    ''' </summary>
    Overloads Sub SetWhere_Image_Url_TX_IN_List(values As List(Of String))
        ' Where Image_Url_TX IN ('Ready','Pending','Transmitted')
        '...put outer quotes (') on list of strings...
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Image_Url_TX"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Overloads Sub SetWhere_Image_Url_TX_IsNull()
        'Where Image_Url_TX is null
        m_DataQuery.AddCriteria("Image_Url_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Overloads Sub SetWhere_Image_Url_TX_IsNotNull()
        'Where Image_Url_TX is not null
        m_DataQuery.AddCriteria("Image_Url_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Accepts any non-blank text and passes it untrimmed with type "String".
    ''' </summary>
    Overloads Sub SetWhere_Creat_BY_Equals(value As String)
        'Where Creat_BY = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Creat_BY_Contains(value As String)
        'Where Creat_BY contains ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Creat_BY_StartsWith(value As String)
        'Where Creat_BY starts with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Creat_BY_EndsWith(value As String)
        'Where Creat_BY ends with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Equality with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
        'Where Creat_BY = ? ignoring Case
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option dispatch: "C", "E" or empty, "SW", "EW", "ENC". Any other code adds nothing, and the
    ''' method still returns normally.
    ''' </summary>
    Overloads Sub SetWhere_Creat_BY(value As String, QueryOption As String)
        'Search on Creat_BY for string value based on querytype requested(CE, E, SW, EW, ENC)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then 'Contains
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then 'Starts With
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then 'Ends With
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals No Case
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The list reaches StaticInValues unchanged.
    ''' </summary>
    Overloads Sub SetWhere_Creat_BY_IN_List(values As List(Of String))
        ' Where Creat_BY IN ('Ready','Pending','Transmitted')
        '...put outer quotes (') on list of strings...
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Creat_BY"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' No guard.
    ''' </summary>
    Overloads Sub SetWhere_Creat_BY_IsNull()
        'Where Creat_BY is null
        m_DataQuery.AddCriteria("Creat_BY", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' No guard.
    ''' </summary>
    Overloads Sub SetWhere_Creat_BY_IsNotNull()
        'Where Creat_BY is not null
        m_DataQuery.AddCriteria("Creat_BY", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Adds an exact DateTime equality with no truncation flag.
    ''' </summary>
    Overloads Sub SetWhere_Creat_DT_Equals(value As String)
        'Where Creat_DT = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' IsDate and CDate both follow the current culture's date settings, so the same text can
        ' name different days on machines with different regional settings. Text that is not a
        ' date adds nothing.
        If Not IsDate(value) Then Return
        m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' The two-argument form passes True for TruncDateField, so ranges compare dates only unless
    ''' the three-argument form is used.
    ''' </summary>
    Overloads Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
        'Where Creat_DT >= and <= ? truncate  Date portion of value and column
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Needs a non-blank StartValue. When both ends are valid dates it adds a Between criterion.
    ''' When only the start parses it falls back to equality on that date, and when the start is not
    ''' a date nothing is added, even if the end is valid.
    ''' </summary>
    Overloads Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        'Where Creat_DT >= and <= ? ...with option to truncate Date portion of value and column      
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Return
        ' AndAlso skips parsing the end when the start is not a date. Start and end are passed in
        ' the order given; nothing here swaps them.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim DateCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            DateCriteria.colname = "Creat_DT"
            DateCriteria.value = CDate(StartValue)
            DateCriteria.Endvalue = CDate(EndValue)
            DateCriteria.op = GalriVik.DataqueryOps.Between
            ' Carries the caller's choice; the two-argument overload always sets it to True.
            DateCriteria.TruncDate = TruncDateField
        Else
            ' The fallback runs when EndValue is Nothing, blank or not a date. For example, a
            ' valid start with EndValue "abc" gives Creat_DT equal to the start date, truncated
            ' when TruncDateField is True.
            If IsDate(StartValue) Then
                Dim DateCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                DateCriteria.colname = "Creat_DT"
                DateCriteria.value = CDate(StartValue)
                DateCriteria.op = GalriVik.DataqueryOps._Equals
                DateCriteria.TruncDate = TruncDateField
                ' The fallback sets DataType; the Between branch above does not.
                DateCriteria.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Query on the Date portion of Creat_DT, ignoring the time portion of the column
    ''' </summary>
    ''' <param name="value"></param>
    Overloads Sub SetWhere_Creat_DT_DateTrunc(value As String)
        'Where Creat_DT = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Blank or non-date text returns before any criterion object is created.
        If Not IsDate(value) Then Return
        ' The AddCriteria calls in this class pass no truncation flag, so the date-only match is
        ' built on a NewQueryCriteria object where TruncDate can be set.
        Dim DateCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
        DateCriteria.colname = "Creat_DT"
        DateCriteria.value = CDate(value)
        DateCriteria.op = GalriVik.DataqueryOps._Equals
        ' Set unconditionally. This is what separates the DateTrunc filter from the Equals filter,
        ' which compares the full DateTime.
        DateCriteria.TruncDate = True
        DateCriteria.DataType = "DateTime"
    End Sub
    ''' <summary>
    ''' Takes a Date rather than text, so there is nothing to parse and no blank check. A caller
    ''' passing Nothing gets a comparison against Date's default value.
    ''' </summary>
    Overloads Sub SetWhere_Creat_DT_GreaterThan(value As Date)
        'Where Creat_DT > ?
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Like the GreaterThan filter, this has no guard; an uninitialised Date argument still adds a
    ''' criterion.
    ''' </summary>
    Overloads Sub SetWhere_Creat_DT_LessThan(value As Date)
        'Where Creat_DT < ?
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Added on every call with the "DateTime" type name.
    ''' </summary>
    Overloads Sub SetWhere_Creat_DT_IsNull()
        'Where Creat_DT is null
        m_DataQuery.AddCriteria("Creat_DT", "", "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Added on every call with the "DateTime" type name.
    ''' </summary>
    Overloads Sub SetWhere_Creat_DT_IsNotNull()
        'Where Creat_DT is not null
        m_DataQuery.AddCriteria("Creat_DT", "", "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same text handling as Creat_BY: non-blank values pass untrimmed.
    ''' </summary>
    Overloads Sub SetWhere_Mod_BY_Equals(value As String)
        'Where Mod_BY = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Mod_BY_Contains(value As String)
        'Where Mod_BY contains ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Mod_BY_StartsWith(value As String)
        'Where Mod_BY starts with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Mod_BY_EndsWith(value As String)
        'Where Mod_BY ends with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Equality with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
        'Where Mod_BY = ? ignoring Case
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option codes are matched exactly, so "SW" works and "sw" adds nothing.
    ''' </summary>
    Overloads Sub SetWhere_Mod_BY(value As String, QueryOption As String)
        'Search on Mod_BY for string value based on querytype requested(CE, E, SW, EW, ENC)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then 'Contains
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then 'Starts With
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then 'Ends With
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals No Case
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' An empty list skips the criterion; Nothing throws at Count.
    ''' </summary>
    Overloads Sub SetWhere_Mod_BY_IN_List(values As List(Of String))
        ' Where Mod_BY IN ('Ready','Pending','Transmitted')
        '...put outer quotes (') on list of strings...
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Mod_BY"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional.
    ''' </summary>
    Overloads Sub SetWhere_Mod_BY_IsNull()
        'Where Mod_BY is null
        m_DataQuery.AddCriteria("Mod_BY", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Unconditional.
    ''' </summary>
    Overloads Sub SetWhere_Mod_BY_IsNotNull()
        'Where Mod_BY is not null
        m_DataQuery.AddCriteria("Mod_BY", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Time of day counts here: CDate of text without a time gives midnight, and no truncation is
    ''' requested.
    ''' </summary>
    Overloads Sub SetWhere_Mod_DT_Equals(value As String)
        'Where Mod_DT = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsDate(value) Then Return
        m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Delegates with TruncDateField set to True.
    ''' </summary>
    Overloads Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
        'Where Mod_DT >= and <= ? truncate  Date portion of value and column
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same decision path as the Creat_DT range: Between when both ends parse, single-day equality
    ''' when only the start parses, nothing when the start fails.
    ''' </summary>
    Overloads Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        'Where Mod_DT >= and <= ? ...with option to truncate Date portion of value and column      
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Return
        ' The end is tested only after the start has passed IsDate, because of AndAlso.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim DateCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            DateCriteria.colname = "Mod_DT"
            DateCriteria.value = CDate(StartValue)
            DateCriteria.Endvalue = CDate(EndValue)
            DateCriteria.op = GalriVik.DataqueryOps.Between
            DateCriteria.TruncDate = TruncDateField
        Else
            ' Reached when EndValue is Nothing, blank or not a date while the start is valid,
            ' turning an open-ended range into a single-date match.
            If IsDate(StartValue) Then
                Dim DateCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                DateCriteria.colname = "Mod_DT"
                DateCriteria.value = CDate(StartValue)
                DateCriteria.op = GalriVik.DataqueryOps._Equals
                DateCriteria.TruncDate = TruncDateField
                DateCriteria.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Query on the Date portion of Mod_DT, ignoring the time portion of the column
    ''' </summary>
    ''' <param name="value"></param>
    Overloads Sub SetWhere_Mod_DT_DateTrunc(value As String)
        'Where Mod_DT = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Returns before NewQueryCriteria, so bad input leaves no half-built criterion.
        If Not IsDate(value) Then Return
        ' Built by hand so TruncDate can be set to True. That makes Mod_DT match the given day
        ' whatever its time part.
        Dim DateCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
        DateCriteria.colname = "Mod_DT"
        DateCriteria.value = CDate(value)
        DateCriteria.op = GalriVik.DataqueryOps._Equals
        DateCriteria.TruncDate = True
        DateCriteria.DataType = "DateTime"
    End Sub
    ''' <summary>
    ''' No validation, because the parameter is already a Date.
    ''' </summary>
    Overloads Sub SetWhere_Mod_DT_GreaterThan(value As Date)
        'Where Mod_DT > ?
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' No validation, because the parameter is already a Date.
    ''' </summary>
    Overloads Sub SetWhere_Mod_DT_LessThan(value As Date)
        'Where Mod_DT < ?
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' No guard.
    ''' </summary>
    Overloads Sub SetWhere_Mod_DT_IsNull()
        'Where Mod_DT is null
        m_DataQuery.AddCriteria("Mod_DT", "", "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' No guard.
    ''' </summary>
    Overloads Sub SetWhere_Mod_DT_IsNotNull()
        'Where Mod_DT is not null
        m_DataQuery.AddCriteria("Mod_DT", "", "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Plain equality on the given text; nothing restricts which values are accepted.
    ''' </summary>
    Overloads Sub SetWhere_Activ_YN_Equals(value As String)
        'Where Activ_YN = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Activ_YN_Contains(value As String)
        'Where Activ_YN contains ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Activ_YN_StartsWith(value As String)
        'Where Activ_YN starts with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Activ_YN_EndsWith(value As String)
        'Where Activ_YN ends with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Equality with the True flag, so it differs from the plain Equals filter only in that
    ''' argument.
    ''' </summary>
    Overloads Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
        'Where Activ_YN = ? ignoring Case
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option dispatch as for the other text columns; an empty QueryOption gives plain equality.
    ''' </summary>
    Overloads Sub SetWhere_Activ_YN(value As String, QueryOption As String)
        'Search on Activ_YN for string value based on querytype requested(CE, E, SW, EW, ENC)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then 'Contains
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then 'Starts With
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then 'Ends With
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals No Case
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The list is passed as given, one criterion for all its values.
    ''' </summary>
    Overloads Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
        ' Where Activ_YN IN ('Ready','Pending','Transmitted')
        '...put outer quotes (') on list of strings...
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Activ_YN"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Overloads Sub SetWhere_Activ_YN_IsNull()
        'Where Activ_YN is null
        m_DataQuery.AddCriteria("Activ_YN", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Overloads Sub SetWhere_Activ_YN_IsNotNull()
        'Where Activ_YN is not null
        m_DataQuery.AddCriteria("Activ_YN", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Text column, separate from the numeric Dept_ID filters above: the value is passed as a
    ''' string with no numeric check.
    ''' </summary>
    Overloads Sub SetWhere_Dept_Equals(value As String)
        'Where Dept = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Dept_Contains(value As String)
        'Where Dept contains ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Dept_StartsWith(value As String)
        'Where Dept starts with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Dept_EndsWith(value As String)
        'Where Dept ends with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Equality with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Dept_EqualsNoCase(value As String)
        'Where Dept = ? ignoring Case
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' The blank check on value comes first, so an empty value returns even when QueryOption is
    ''' valid.
    ''' </summary>
    Overloads Sub SetWhere_Dept(value As String, QueryOption As String)
        'Search on Dept for string value based on querytype requested(CE, E, SW, EW, ENC)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then 'Contains
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then 'Starts With
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then 'Ends With
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals No Case
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Hands the list to StaticInValues; an empty list adds nothing.
    ''' </summary>
    Overloads Sub SetWhere_Dept_IN_List(values As List(Of String))
        ' Where Dept IN ('Ready','Pending','Transmitted')
        '...put outer quotes (') on list of strings...
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Dept"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional.
    ''' </summary>
    Overloads Sub SetWhere_Dept_IsNull()
        'Where Dept is null
        m_DataQuery.AddCriteria("Dept", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Unconditional.
    ''' </summary>
    Overloads Sub SetWhere_Dept_IsNotNull()
        'Where Dept is not null
        m_DataQuery.AddCriteria("Dept", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Text column, distinct from Category_ID: "12" is matched as the string "12", not the number.
    ''' </summary>
    Overloads Sub SetWhere_Category_Equals(value As String)
        'Where Category = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Category_Contains(value As String)
        'Where Category contains ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Category_StartsWith(value As String)
        'Where Category starts with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Category_EndsWith(value As String)
        'Where Category ends with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Equality with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Category_EqualsNoCase(value As String)
        'Where Category = ? ignoring Case
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' At most one criterion is added per call, chosen by the first matching option code.
    ''' </summary>
    Overloads Sub SetWhere_Category(value As String, QueryOption As String)
        'Search on Category for string value based on querytype requested(CE, E, SW, EW, ENC)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then 'Contains
            m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
            m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then 'Starts With
            m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then 'Ends With
            m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals No Case
            m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The list object goes to StaticInValues without changes.
    ''' </summary>
    Overloads Sub SetWhere_Category_IN_List(values As List(Of String))
        ' Where Category IN ('Ready','Pending','Transmitted')
        '...put outer quotes (') on list of strings...
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Category"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' No guard.
    ''' </summary>
    Overloads Sub SetWhere_Category_IsNull()
        'Where Category is null
        m_DataQuery.AddCriteria("Category", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' No guard.
    ''' </summary>
    Overloads Sub SetWhere_Category_IsNotNull()
        'Where Category is not null
        m_DataQuery.AddCriteria("Category", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Text column, distinct from Sub_Category_ID; only Nothing or whitespace-only input is
    ''' skipped.
    ''' </summary>
    Overloads Sub SetWhere_Sub_Category_Equals(value As String)
        'Where Sub_Category = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Sub_Category_Contains(value As String)
        'Where Sub_Category contains ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Sub_Category_StartsWith(value As String)
        'Where Sub_Category starts with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Sub_Category_EndsWith(value As String)
        'Where Sub_Category ends with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Equality with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Sub_Category_EqualsNoCase(value As String)
        'Where Sub_Category = ? ignoring Case
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Same option codes and fallthrough as the other text columns.
    ''' </summary>
    Overloads Sub SetWhere_Sub_Category(value As String, QueryOption As String)
        'Search on Sub_Category for string value based on querytype requested(CE, E, SW, EW, ENC)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then 'Contains
            m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
            m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then 'Starts With
            m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then 'Ends With
            m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals No Case
            m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Empty list means no criterion; Nothing throws at Count.
    ''' </summary>
    Overloads Sub SetWhere_Sub_Category_IN_List(values As List(Of String))
        ' Where Sub_Category IN ('Ready','Pending','Transmitted')
        '...put outer quotes (') on list of strings...
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Sub_Category"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always added.
    ''' </summary>
    Overloads Sub SetWhere_Sub_Category_IsNull()
        'Where Sub_Category is null
        m_DataQuery.AddCriteria("Sub_Category", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always added.
    ''' </summary>
    Overloads Sub SetWhere_Sub_Category_IsNotNull()
        'Where Sub_Category is not null
        m_DataQuery.AddCriteria("Sub_Category", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Non-blank text is passed untrimmed with type "String".
    ''' </summary>
    Overloads Sub SetWhere_Unit_Name_TX_Equals(value As String)
        'Where Unit_Name_TX = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Unit_Name_TX_Contains(value As String)
        'Where Unit_Name_TX contains ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Unit_Name_TX_StartsWith(value As String)
        'Where Unit_Name_TX starts with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Unit_Name_TX_EndsWith(value As String)
        'Where Unit_Name_TX ends with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Equality with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Unit_Name_TX_EqualsNoCase(value As String)
        'Where Unit_Name_TX = ? ignoring Case
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' For example, ("kg", "E") adds a plain equality, while ("kg", "ENC") adds the same equality
    ''' with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Unit_Name_TX(value As String, QueryOption As String)
        'Search on Unit_Name_TX for string value based on querytype requested(CE, E, SW, EW, ENC)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then 'Contains
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then 'Starts With
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then 'Ends With
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals No Case
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The list is passed unchanged.
    ''' </summary>
    Overloads Sub SetWhere_Unit_Name_TX_IN_List(values As List(Of String))
        ' Where Unit_Name_TX IN ('Ready','Pending','Transmitted')
        '...put outer quotes (') on list of strings...
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Unit_Name_TX"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Overloads Sub SetWhere_Unit_Name_TX_IsNull()
        'Where Unit_Name_TX is null
        m_DataQuery.AddCriteria("Unit_Name_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Overloads Sub SetWhere_Unit_Name_TX_IsNotNull()
        'Where Unit_Name_TX is not null
        m_DataQuery.AddCriteria("Unit_Name_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Any non-blank text is matched exactly; no set of allowed values is enforced here.
    ''' </summary>
    Overloads Sub SetWhere_TransmitToScale_YN_Equals(value As String)
        'Where TransmitToScale_YN = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_TransmitToScale_YN_Contains(value As String)
        'Where TransmitToScale_YN contains ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_TransmitToScale_YN_StartsWith(value As String)
        'Where TransmitToScale_YN starts with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_TransmitToScale_YN_EndsWith(value As String)
        'Where TransmitToScale_YN ends with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Equality with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_TransmitToScale_YN_EqualsNoCase(value As String)
        'Where TransmitToScale_YN = ? ignoring Case
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Unknown option codes add nothing, so a misspelt code silently leaves this column unfiltered.
    ''' </summary>
    Overloads Sub SetWhere_TransmitToScale_YN(value As String, QueryOption As String)
        'Search on TransmitToScale_YN for string value based on querytype requested(CE, E, SW, EW, ENC)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then 'Contains
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then 'Starts With
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then 'Ends With
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals No Case
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' An empty list adds no criterion.
    ''' </summary>
    Overloads Sub SetWhere_TransmitToScale_YN_IN_List(values As List(Of String))
        ' Where TransmitToScale_YN IN ('Ready','Pending','Transmitted')
        '...put outer quotes (') on list of strings...
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "TransmitToScale_YN"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Overloads Sub SetWhere_TransmitToScale_YN_IsNull()
        'Where TransmitToScale_YN is null
        m_DataQuery.AddCriteria("TransmitToScale_YN", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Overloads Sub SetWhere_TransmitToScale_YN_IsNotNull()
        'Where TransmitToScale_YN is not null
        m_DataQuery.AddCriteria("TransmitToScale_YN", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Handled as text, so leading zeros are kept: "00123" is matched as "00123", not as 123.
    ''' </summary>
    Overloads Sub SetWhere_PLU_TX_Equals(value As String)
        'Where PLU_TX = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' ToString on a String returns that same string, so this passes the same value the other
        ' text filters pass.
        m_DataQuery.AddCriteria("PLU_TX", value.ToString, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains with the True flag; the value goes through the same no-op ToString.
    ''' </summary>
    Overloads Sub SetWhere_PLU_TX_Contains(value As String)
        'Where PLU_TX contains ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("PLU_TX", value.ToString, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_PLU_TX_StartsWith(value As String)
        'Where PLU_TX starts with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("PLU_TX", value.ToString, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_PLU_TX_EndsWith(value As String)
        'Where PLU_TX ends with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("PLU_TX", value.ToString, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Equality with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_PLU_TX_EqualsNoCase(value As String)
        'Where PLU_TX = ? ignoring Case
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("PLU_TX", value.ToString, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option dispatch as for the other text columns; every branch passes value.ToString.
    ''' </summary>
    Overloads Sub SetWhere_PLU_TX(value As String, QueryOption As String)
        'Search on PLU_TX for string value based on querytype requested(CE, E, SW, EW, ENC)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then 'Contains
            m_DataQuery.AddCriteria("PLU_TX", value.ToString, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
            m_DataQuery.AddCriteria("PLU_TX", value.ToString, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then 'Starts With
            m_DataQuery.AddCriteria("PLU_TX", value.ToString, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then 'Ends With
            m_DataQuery.AddCriteria("PLU_TX", value.ToString, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals No Case
            m_DataQuery.AddCriteria("PLU_TX", value.ToString, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Hands the list to StaticInValues; leading zeros in the items are preserved because nothing
    ''' converts them.
    ''' </summary>
    Overloads Sub SetWhere_PLU_TX_IN_List(values As List(Of String))
        ' Where PLU_TX IN ('Ready','Pending','Transmitted')
        '...put outer quotes (') on list of strings...
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "PLU_TX"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Overloads Sub SetWhere_PLU_TX_IsNull()
        'Where PLU_TX is null
        m_DataQuery.AddCriteria("PLU_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Overloads Sub SetWhere_PLU_TX_IsNotNull()
        'Where PLU_TX is not null
        m_DataQuery.AddCriteria("PLU_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' A weight of "0" returns early, so this filter cannot search for a zero weight. "0.25"
    ''' becomes the Decimal 0.25.
    ''' </summary>
    Overloads Sub SetWhere_Wrapped_Tare_Wght_NR_Equals(value As String)
        'Where Wrapped_Tare_Wght_NR = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' "0" is allowed here and gives Wrapped_Tare_Wght_NR &gt; 0; the raw text is passed.
    ''' </summary>
    Overloads Sub SetWhere_Wrapped_Tare_Wght_NR_GreaterThan(value As String)
        'Where Wrapped_Tare_Wght_NR > ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' List items are passed as strings with no numeric check.
    ''' </summary>
    Overloads Sub SetWhere_Wrapped_Tare_Wght_NR_IN_List(values As List(Of String))
        'Where Wrapped_Tare_Wght_NR IN (200, 214, 318)
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Wrapped_Tare_Wght_NR"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Added unconditionally.
    ''' </summary>
    Overloads Sub SetWhere_Wrapped_Tare_Wght_NR_IsNull()
        'Where Wrapped_Tare_Wght_NR is null
        m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Added unconditionally.
    ''' </summary>
    Overloads Sub SetWhere_Wrapped_Tare_Wght_NR_IsNotNull()
        'Where Wrapped_Tare_Wght_NR is not null
        m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Zero, blank and non-numeric text are skipped; "1.5" is passed as the Decimal 1.5.
    ''' </summary>
    Overloads Sub SetWhere_Unwrapped_Tare_Wght_NR_Equals(value As String)
        'Where Unwrapped_Tare_Wght_NR = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Only the numeric check applies, so a negative such as "-0.5" is passed through.
    ''' </summary>
    Overloads Sub SetWhere_Unwrapped_Tare_Wght_NR_GreaterThan(value As String)
        'Where Unwrapped_Tare_Wght_NR > ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' An empty list leaves the column unfiltered.
    ''' </summary>
    Overloads Sub SetWhere_Unwrapped_Tare_Wght_NR_IN_List(values As List(Of String))
        'Where Unwrapped_Tare_Wght_NR IN (200, 214, 318)
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Unwrapped_Tare_Wght_NR"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Added unconditionally.
    ''' </summary>
    Overloads Sub SetWhere_Unwrapped_Tare_Wght_NR_IsNull()
        'Where Unwrapped_Tare_Wght_NR is null
        m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Added unconditionally.
    ''' </summary>
    Overloads Sub SetWhere_Unwrapped_Tare_Wght_NR_IsNotNull()
        'Where Unwrapped_Tare_Wght_NR is not null
        m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on the whole text; no trimming beyond the blank test.
    ''' </summary>
    Overloads Sub SetWhere_Ingredients_TX_Equals(value As String)
        'Where Ingredients_TX = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains with the True flag, for searching a fragment within longer text.
    ''' </summary>
    Overloads Sub SetWhere_Ingredients_TX_Contains(value As String)
        'Where Ingredients_TX contains ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Ingredients_TX_StartsWith(value As String)
        'Where Ingredients_TX starts with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Ingredients_TX_EndsWith(value As String)
        'Where Ingredients_TX ends with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Equality with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Ingredients_TX_EqualsNoCase(value As String)
        'Where Ingredients_TX = ? ignoring Case
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Same option codes as the other text columns; the blank check runs before the option is read.
    ''' </summary>
    Overloads Sub SetWhere_Ingredients_TX(value As String, QueryOption As String)
        'Search on Ingredients_TX for string value based on querytype requested(CE, E, SW, EW, ENC)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then 'Contains
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then 'Starts With
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then 'Ends With
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals No Case
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Passes the list through unchanged.
    ''' </summary>
    Overloads Sub SetWhere_Ingredients_TX_IN_List(values As List(Of String))
        ' Where Ingredients_TX IN ('Ready','Pending','Transmitted')
        '...put outer quotes (') on list of strings...
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Ingredients_TX"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Overloads Sub SetWhere_Ingredients_TX_IsNull()
        'Where Ingredients_TX is null
        m_DataQuery.AddCriteria("Ingredients_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Overloads Sub SetWhere_Ingredients_TX_IsNotNull()
        'Where Ingredients_TX is not null
        m_DataQuery.AddCriteria("Ingredients_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Zero is treated as no filter; other numeric text is converted with CDec.
    ''' </summary>
    Overloads Sub SetWhere_Ingredients_ID_Equals(value As String)
        'Where Ingredients_ID = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Ingredients_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Text such as "10" is passed unconverted with type "Decimal".
    ''' </summary>
    Overloads Sub SetWhere_Ingredients_ID_GreaterThan(value As String)
        'Where Ingredients_ID > ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Ingredients_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Empty list adds nothing; Nothing throws at Count.
    ''' </summary>
    Overloads Sub SetWhere_Ingredients_ID_IN_List(values As List(Of String))
        'Where Ingredients_ID IN (200, 214, 318)
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Ingredients_ID"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' No guard.
    ''' </summary>
    Overloads Sub SetWhere_Ingredients_ID_IsNull()
        'Where Ingredients_ID is null
        m_DataQuery.AddCriteria("Ingredients_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' No guard.
    ''' </summary>
    Overloads Sub SetWhere_Ingredients_ID_IsNotNull()
        'Where Ingredients_ID is not null
        m_DataQuery.AddCriteria("Ingredients_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Stored and compared as text, so "7" and "07" are different values here.
    ''' </summary>
    Overloads Sub SetWhere_Shelf_Life_TX_Equals(value As String)
        'Where Shelf_Life_TX = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Shelf_Life_TX_Contains(value As String)
        'Where Shelf_Life_TX contains ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Shelf_Life_TX_StartsWith(value As String)
        'Where Shelf_Life_TX starts with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Shelf_Life_TX_EndsWith(value As String)
        'Where Shelf_Life_TX ends with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Equality with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Shelf_Life_TX_EqualsNoCase(value As String)
        'Where Shelf_Life_TX = ? ignoring Case
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option dispatch; an option of Nothing falls into the plain equality branch.
    ''' </summary>
    Overloads Sub SetWhere_Shelf_Life_TX(value As String, QueryOption As String)
        'Search on Shelf_Life_TX for string value based on querytype requested(CE, E, SW, EW, ENC)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then 'Contains
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then 'Starts With
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then 'Ends With
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals No Case
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The list goes to StaticInValues as given.
    ''' </summary>
    Overloads Sub SetWhere_Shelf_Life_TX_IN_List(values As List(Of String))
        ' Where Shelf_Life_TX IN ('Ready','Pending','Transmitted')
        '...put outer quotes (') on list of strings...
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Shelf_Life_TX"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always added.
    ''' </summary>
    Overloads Sub SetWhere_Shelf_Life_TX_IsNull()
        'Where Shelf_Life_TX is null
        m_DataQuery.AddCriteria("Shelf_Life_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always added.
    ''' </summary>
    Overloads Sub SetWhere_Shelf_Life_TX_IsNotNull()
        'Where Shelf_Life_TX is not null
        m_DataQuery.AddCriteria("Shelf_Life_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Non-blank text only; the text is passed untrimmed.
    ''' </summary>
    Overloads Sub SetWhere_Product_Life_TX_Equals(value As String)
        'Where Product_Life_TX = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Product_Life_TX_Contains(value As String)
        'Where Product_Life_TX contains ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Product_Life_TX_StartsWith(value As String)
        'Where Product_Life_TX starts with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Product_Life_TX_EndsWith(value As String)
        'Where Product_Life_TX ends with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Equality with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Product_Life_TX_EqualsNoCase(value As String)
        'Where Product_Life_TX = ? ignoring Case
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Chooses one operator from the option code; codes outside the five listed add nothing.
    ''' </summary>
    Overloads Sub SetWhere_Product_Life_TX(value As String, QueryOption As String)
        'Search on Product_Life_TX for string value based on querytype requested(CE, E, SW, EW, ENC)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then 'Contains
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then 'Starts With
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then 'Ends With
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals No Case
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' An empty list adds no criterion.
    ''' </summary>
    Overloads Sub SetWhere_Product_Life_TX_IN_List(values As List(Of String))
        ' Where Product_Life_TX IN ('Ready','Pending','Transmitted')
        '...put outer quotes (') on list of strings...
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Product_Life_TX"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Overloads Sub SetWhere_Product_Life_TX_IsNull()
        'Where Product_Life_TX is null
        m_DataQuery.AddCriteria("Product_Life_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Overloads Sub SetWhere_Product_Life_TX_IsNotNull()
        'Where Product_Life_TX is not null
        m_DataQuery.AddCriteria("Product_Life_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Treated as text, so leading zeros in a code such as "0123" survive, which a numeric filter
    ''' would lose.
    ''' </summary>
    Overloads Sub SetWhere_UPC_TX_Equals(value As String)
        'Where UPC_TX = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains with the True flag, so a partial code can match.
    ''' </summary>
    Overloads Sub SetWhere_UPC_TX_Contains(value As String)
        'Where UPC_TX contains ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_UPC_TX_StartsWith(value As String)
        'Where UPC_TX starts with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_UPC_TX_EndsWith(value As String)
        'Where UPC_TX ends with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Equality with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_UPC_TX_EqualsNoCase(value As String)
        'Where UPC_TX = ? ignoring Case
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option dispatch; for example, ("0123", "SW") adds a StartsWith criterion.
    ''' </summary>
    Overloads Sub SetWhere_UPC_TX(value As String, QueryOption As String)
        'Search on UPC_TX for string value based on querytype requested(CE, E, SW, EW, ENC)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then 'Contains
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then 'Starts With
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then 'Ends With
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals No Case
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The items go to StaticInValues as strings, keeping any leading zeros.
    ''' </summary>
    Overloads Sub SetWhere_UPC_TX_IN_List(values As List(Of String))
        ' Where UPC_TX IN ('Ready','Pending','Transmitted')
        '...put outer quotes (') on list of strings...
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "UPC_TX"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Overloads Sub SetWhere_UPC_TX_IsNull()
        'Where UPC_TX is null
        m_DataQuery.AddCriteria("UPC_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Overloads Sub SetWhere_UPC_TX_IsNotNull()
        'Where UPC_TX is not null
        m_DataQuery.AddCriteria("UPC_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Any non-blank text is accepted.
    ''' </summary>
    Overloads Sub SetWhere_Origin_TX_Equals(value As String)
        'Where Origin_TX = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Origin_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Origin_TX_Contains(value As String)
        'Where Origin_TX contains ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Origin_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Origin_TX_StartsWith(value As String)
        'Where Origin_TX starts with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Origin_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Origin_TX_EndsWith(value As String)
        'Where Origin_TX ends with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Origin_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Equality with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Origin_TX_EqualsNoCase(value As String)
        'Where Origin_TX = ? ignoring Case
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Origin_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatches on QueryOption after the blank check on value.
    ''' </summary>
    Overloads Sub SetWhere_Origin_TX(value As String, QueryOption As String)
        'Search on Origin_TX for string value based on querytype requested(CE, E, SW, EW, ENC)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then 'Contains
            m_DataQuery.AddCriteria("Origin_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
            m_DataQuery.AddCriteria("Origin_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then 'Starts With
            m_DataQuery.AddCriteria("Origin_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then 'Ends With
            m_DataQuery.AddCriteria("Origin_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals No Case
            m_DataQuery.AddCriteria("Origin_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The list is passed unchanged; empty means no criterion.
    ''' </summary>
    Overloads Sub SetWhere_Origin_TX_IN_List(values As List(Of String))
        ' Where Origin_TX IN ('Ready','Pending','Transmitted')
        '...put outer quotes (') on list of strings...
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Origin_TX"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always added.
    ''' </summary>
    Overloads Sub SetWhere_Origin_TX_IsNull()
        'Where Origin_TX is null
        m_DataQuery.AddCriteria("Origin_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always added.
    ''' </summary>
    Overloads Sub SetWhere_Origin_TX_IsNotNull()
        'Where Origin_TX is not null
        m_DataQuery.AddCriteria("Origin_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' A quantity of "0" returns early, so this filter cannot find rows where the quantity is zero.
    ''' </summary>
    Overloads Sub SetWhere_Min_Order_Qty_NR_Equals(value As String)
        'Where Min_Order_Qty_NR = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Min_Order_Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' "0" is accepted here, giving Min_Order_Qty_NR &gt; 0.
    ''' </summary>
    Overloads Sub SetWhere_Min_Order_Qty_NR_GreaterThan(value As String)
        'Where Min_Order_Qty_NR > ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Min_Order_Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Items are not converted; the list goes to StaticInValues.
    ''' </summary>
    Overloads Sub SetWhere_Min_Order_Qty_NR_IN_List(values As List(Of String))
        'Where Min_Order_Qty_NR IN (200, 214, 318)
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Min_Order_Qty_NR"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Added unconditionally.
    ''' </summary>
    Overloads Sub SetWhere_Min_Order_Qty_NR_IsNull()
        'Where Min_Order_Qty_NR is null
        m_DataQuery.AddCriteria("Min_Order_Qty_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Added unconditionally.
    ''' </summary>
    Overloads Sub SetWhere_Min_Order_Qty_NR_IsNotNull()
        'Where Min_Order_Qty_NR is not null
        m_DataQuery.AddCriteria("Min_Order_Qty_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' "4" adds Order_Qty_NR = 4 as a Decimal; "0" or "x" adds nothing.
    ''' </summary>
    Overloads Sub SetWhere_Order_Qty_NR_Equals(value As String)
        'Where Order_Qty_NR = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Order_Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Passes the caller's text, not CDec of it, under type "Decimal".
    ''' </summary>
    Overloads Sub SetWhere_Order_Qty_NR_GreaterThan(value As String)
        'Where Order_Qty_NR > ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Order_Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Empty list adds nothing; Nothing throws at Count.
    ''' </summary>
    Overloads Sub SetWhere_Order_Qty_NR_IN_List(values As List(Of String))
        'Where Order_Qty_NR IN (200, 214, 318)
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Order_Qty_NR"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' No guard.
    ''' </summary>
    Overloads Sub SetWhere_Order_Qty_NR_IsNull()
        'Where Order_Qty_NR is null
        m_DataQuery.AddCriteria("Order_Qty_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' No guard.
    ''' </summary>
    Overloads Sub SetWhere_Order_Qty_NR_IsNotNull()
        'Where Order_Qty_NR is not null
        m_DataQuery.AddCriteria("Order_Qty_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Non-numeric and zero input are both skipped before CDec runs.
    ''' </summary>
    Overloads Sub SetWhere_Case_Qty_NR_Equals(value As String)
        'Where Case_Qty_NR = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Case_Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Only blank and non-numeric text is rejected here.
    ''' </summary>
    Overloads Sub SetWhere_Case_Qty_NR_GreaterThan(value As String)
        'Where Case_Qty_NR > ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Case_Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' The list is handed over without checks.
    ''' </summary>
    Overloads Sub SetWhere_Case_Qty_NR_IN_List(values As List(Of String))
        'Where Case_Qty_NR IN (200, 214, 318)
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Case_Qty_NR"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Overloads Sub SetWhere_Case_Qty_NR_IsNull()
        'Where Case_Qty_NR is null
        m_DataQuery.AddCriteria("Case_Qty_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Overloads Sub SetWhere_Case_Qty_NR_IsNotNull()
        'Where Case_Qty_NR is not null
        m_DataQuery.AddCriteria("Case_Qty_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' A price of "0" counts as no filter; "2.99" is passed as the Decimal 2.99.
    ''' </summary>
    Overloads Sub SetWhere_Price_NR_Equals(value As String)
        'Where Price_NR = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Price_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' "0" gives Price_NR &gt; 0, which the Equals filter would have ignored.
    ''' </summary>
    Overloads Sub SetWhere_Price_NR_GreaterThan(value As String)
        'Where Price_NR > ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Price_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' The strings in the list are not checked as prices here.
    ''' </summary>
    Overloads Sub SetWhere_Price_NR_IN_List(values As List(Of String))
        'Where Price_NR IN (200, 214, 318)
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Price_NR"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional.
    ''' </summary>
    Overloads Sub SetWhere_Price_NR_IsNull()
        'Where Price_NR is null
        m_DataQuery.AddCriteria("Price_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Unconditional.
    ''' </summary>
    Overloads Sub SetWhere_Price_NR_IsNotNull()
        'Where Price_NR is not null
        m_DataQuery.AddCriteria("Price_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Zero, blank and non-numeric text add nothing; CDec runs only after IsNumeric succeeds.
    ''' </summary>
    Overloads Sub SetWhere_Cost_NR_Equals(value As String)
        'Where Cost_NR = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Cost_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' The text is passed as it is with type "Decimal".
    ''' </summary>
    Overloads Sub SetWhere_Cost_NR_GreaterThan(value As String)
        'Where Cost_NR > ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' An empty list leaves Cost_NR unfiltered.
    ''' </summary>
    Overloads Sub SetWhere_Cost_NR_IN_List(values As List(Of String))
        'Where Cost_NR IN (200, 214, 318)
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Cost_NR"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional.
    ''' </summary>
    Overloads Sub SetWhere_Cost_NR_IsNull()
        'Where Cost_NR is null
        m_DataQuery.AddCriteria("Cost_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Unconditional.
    ''' </summary>
    Overloads Sub SetWhere_Cost_NR_IsNotNull()
        'Where Cost_NR is not null
        m_DataQuery.AddCriteria("Cost_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' "1.25" becomes the Decimal 1.25; "0" returns early.
    ''' </summary>
    Overloads Sub SetWhere_SuggestedMarkup_NR_Equals(value As String)
        'Where SuggestedMarkup_NR = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("SuggestedMarkup_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Rejects only blank and non-numeric input.
    ''' </summary>
    Overloads Sub SetWhere_SuggestedMarkup_NR_GreaterThan(value As String)
        'Where SuggestedMarkup_NR > ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("SuggestedMarkup_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' List passed unchanged.
    ''' </summary>
    Overloads Sub SetWhere_SuggestedMarkup_NR_IN_List(values As List(Of String))
        'Where SuggestedMarkup_NR IN (200, 214, 318)
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "SuggestedMarkup_NR"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always added.
    ''' </summary>
    Overloads Sub SetWhere_SuggestedMarkup_NR_IsNull()
        'Where SuggestedMarkup_NR is null
        m_DataQuery.AddCriteria("SuggestedMarkup_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always added.
    ''' </summary>
    Overloads Sub SetWhere_SuggestedMarkup_NR_IsNotNull()
        'Where SuggestedMarkup_NR is not null
        m_DataQuery.AddCriteria("SuggestedMarkup_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Kept as text like UPC_TX, so leading zeros in the value are kept.
    ''' </summary>
    Overloads Sub SetWhere_CaseUPC_Equals(value As String)
        'Where CaseUPC = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("CaseUPC", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_CaseUPC_Contains(value As String)
        'Where CaseUPC contains ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("CaseUPC", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_CaseUPC_StartsWith(value As String)
        'Where CaseUPC starts with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("CaseUPC", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_CaseUPC_EndsWith(value As String)
        'Where CaseUPC ends with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("CaseUPC", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Equality with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_CaseUPC_EqualsNoCase(value As String)
        'Where CaseUPC = ? ignoring Case
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("CaseUPC", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option dispatch like the other text columns; a blank value returns before the option is
    ''' looked at.
    ''' </summary>
    Overloads Sub SetWhere_CaseUPC(value As String, QueryOption As String)
        'Search on CaseUPC for string value based on querytype requested(CE, E, SW, EW, ENC)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then 'Contains
            m_DataQuery.AddCriteria("CaseUPC", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
            m_DataQuery.AddCriteria("CaseUPC", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then 'Starts With
            m_DataQuery.AddCriteria("CaseUPC", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then 'Ends With
            m_DataQuery.AddCriteria("CaseUPC", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals No Case
            m_DataQuery.AddCriteria("CaseUPC", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Items keep their exact text, including leading zeros.
    ''' </summary>
    Overloads Sub SetWhere_CaseUPC_IN_List(values As List(Of String))
        ' Where CaseUPC IN ('Ready','Pending','Transmitted')
        '...put outer quotes (') on list of strings...
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "CaseUPC"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Overloads Sub SetWhere_CaseUPC_IsNull()
        'Where CaseUPC is null
        m_DataQuery.AddCriteria("CaseUPC", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Overloads Sub SetWhere_CaseUPC_IsNotNull()
        'Where CaseUPC is not null
        m_DataQuery.AddCriteria("CaseUPC", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Zero, blank and non-numeric text are skipped; "0.10" is passed as the Decimal 0.10.
    ''' </summary>
    Overloads Sub SetWhere_Unit_Price_NR_Equals(value As String)
        'Where Unit_Price_NR = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Unit_Price_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' "0" passes and adds Unit_Price_NR &gt; 0.
    ''' </summary>
    Overloads Sub SetWhere_Unit_Price_NR_GreaterThan(value As String)
        'Where Unit_Price_NR > ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Unit_Price_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Empty list adds nothing.
    ''' </summary>
    Overloads Sub SetWhere_Unit_Price_NR_IN_List(values As List(Of String))
        'Where Unit_Price_NR IN (200, 214, 318)
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Unit_Price_NR"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' No guard.
    ''' </summary>
    Overloads Sub SetWhere_Unit_Price_NR_IsNull()
        'Where Unit_Price_NR is null
        m_DataQuery.AddCriteria("Unit_Price_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' No guard.
    ''' </summary>
    Overloads Sub SetWhere_Unit_Price_NR_IsNotNull()
        'Where Unit_Price_NR is not null
        m_DataQuery.AddCriteria("Unit_Price_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same numeric rules as the other Decimal equality filters: non-zero numeric text only.
    ''' </summary>
    Overloads Sub SetWhere_Unit_Cost_NR_Equals(value As String)
        'Where Unit_Cost_NR = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Unit_Cost_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Text passed unconverted.
    ''' </summary>
    Overloads Sub SetWhere_Unit_Cost_NR_GreaterThan(value As String)
        'Where Unit_Cost_NR > ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Unit_Cost_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' List passed unchanged; Nothing throws at Count.
    ''' </summary>
    Overloads Sub SetWhere_Unit_Cost_NR_IN_List(values As List(Of String))
        'Where Unit_Cost_NR IN (200, 214, 318)
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Unit_Cost_NR"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Overloads Sub SetWhere_Unit_Cost_NR_IsNull()
        'Where Unit_Cost_NR is null
        m_DataQuery.AddCriteria("Unit_Cost_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Overloads Sub SetWhere_Unit_Cost_NR_IsNotNull()
        'Where Unit_Cost_NR is not null
        m_DataQuery.AddCriteria("Unit_Cost_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact text match on Vendor_Num_TX; the IN variants near the top of the class cover lists and
    ''' pre-built IN strings.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Num_TX_Equals(value As String)
        'Where Vendor_Num_TX = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Vendor_Num_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Num_TX_Contains(value As String)
        'Where Vendor_Num_TX contains ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Vendor_Num_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Num_TX_StartsWith(value As String)
        'Where Vendor_Num_TX starts with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Vendor_Num_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Num_TX_EndsWith(value As String)
        'Where Vendor_Num_TX ends with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Vendor_Num_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Equality with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Num_TX_EqualsNoCase(value As String)
        'Where Vendor_Num_TX = ? ignoring Case
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Vendor_Num_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option dispatch; ("A1", "ENC") adds an equality with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Num_TX(value As String, QueryOption As String)
        'Search on Vendor_Num_TX for string value based on querytype requested(CE, E, SW, EW, ENC)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then 'Contains
            m_DataQuery.AddCriteria("Vendor_Num_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
            m_DataQuery.AddCriteria("Vendor_Num_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then 'Starts With
            m_DataQuery.AddCriteria("Vendor_Num_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then 'Ends With
            m_DataQuery.AddCriteria("Vendor_Num_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals No Case
            m_DataQuery.AddCriteria("Vendor_Num_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses StaticInValues with the list itself, while SetWhere_Vendor_Num_TX_IN_List2 joins the
    ''' list into a single NamedSubQuery string.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Num_TX_IN_List(values As List(Of String))
        ' Where Vendor_Num_TX IN ('Ready','Pending','Transmitted')
        '...put outer quotes (') on list of strings...
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Vendor_Num_TX"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Num_TX_IsNull()
        'Where Vendor_Num_TX is null
        m_DataQuery.AddCriteria("Vendor_Num_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Num_TX_IsNotNull()
        'Where Vendor_Num_TX is not null
        m_DataQuery.AddCriteria("Vendor_Num_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' "0" returns early; "42" adds Vendor_ID = 42 as a Decimal.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_ID_Equals(value As String)
        'Where Vendor_ID = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Text such as "100" is passed without conversion.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_ID_GreaterThan(value As String)
        'Where Vendor_ID > ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' The list goes to StaticInValues; an empty list skips the criterion.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_ID_IN_List(values As List(Of String))
        'Where Vendor_ID IN (200, 214, 318)
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Vendor_ID"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_ID_IsNull()
        'Where Vendor_ID is null
        m_DataQuery.AddCriteria("Vendor_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Unconditional.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_ID_IsNotNull()
        'Where Vendor_ID is not null
        m_DataQuery.AddCriteria("Vendor_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Parsed with CDate after IsDate, both culture-dependent; compares the full DateTime without
    ''' truncation.
    ''' </summary>
    Overloads Sub SetWhere_Last_Puchase_DT_Equals(value As String)
        'Where Last_Puchase_DT = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsDate(value) Then Return
        m_DataQuery.AddCriteria("Last_Puchase_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Delegates with TruncDateField True, so day-level comparison is the default.
    ''' </summary>
    Overloads Sub SetWhere_Last_Puchase_DT_Range(StartValue As String, EndValue As String)
        'Where Last_Puchase_DT >= and <= ? truncate  Date portion of value and column
        SetWhere_Last_Puchase_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Needs a non-blank start. Both ends valid gives Between; only the start valid gives a
    ''' single-date equality; an invalid start adds nothing.
    ''' </summary>
    Overloads Sub SetWhere_Last_Puchase_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        'Where Last_Puchase_DT >= and <= ? ...with option to truncate Date portion of value and column      
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Return
        ' The start is checked first, so an invalid start with a valid end adds nothing at all.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim DateCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            DateCriteria.colname = "Last_Puchase_DT"
            DateCriteria.value = CDate(StartValue)
            DateCriteria.Endvalue = CDate(EndValue)
            DateCriteria.op = GalriVik.DataqueryOps.Between
            DateCriteria.TruncDate = TruncDateField
        Else
            ' Fallback when EndValue does not parse. The range collapses to the start date,
            ' keeping the caller's truncation choice.
            If IsDate(StartValue) Then
                Dim DateCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                DateCriteria.colname = "Last_Puchase_DT"
                DateCriteria.value = CDate(StartValue)
                DateCriteria.op = GalriVik.DataqueryOps._Equals
                DateCriteria.TruncDate = TruncDateField
                DateCriteria.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Query on the Date portion of Last_Puchase_DT, ignoring the time portion of the column
    ''' </summary>
    ''' <param name="value"></param>
    Overloads Sub SetWhere_Last_Puchase_DT_DateTrunc(value As String)
        'Where Last_Puchase_DT = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Blank or non-date text returns before any criterion is created.
        If Not IsDate(value) Then Return
        ' Built directly so TruncDate can be set; this matches any time on the given day.
        Dim DateCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
        DateCriteria.colname = "Last_Puchase_DT"
        DateCriteria.value = CDate(value)
        DateCriteria.op = GalriVik.DataqueryOps._Equals
        DateCriteria.TruncDate = True
        DateCriteria.DataType = "DateTime"
    End Sub
    ''' <summary>
    ''' No parsing or guard, because the argument is already a Date.
    ''' </summary>
    Overloads Sub SetWhere_Last_Puchase_DT_GreaterThan(value As Date)
        'Where Last_Puchase_DT > ?
        m_DataQuery.AddCriteria("Last_Puchase_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' No parsing or guard, because the argument is already a Date.
    ''' </summary>
    Overloads Sub SetWhere_Last_Puchase_DT_LessThan(value As Date)
        'Where Last_Puchase_DT < ?
        m_DataQuery.AddCriteria("Last_Puchase_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Overloads Sub SetWhere_Last_Puchase_DT_IsNull()
        'Where Last_Puchase_DT is null
        m_DataQuery.AddCriteria("Last_Puchase_DT", "", "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Overloads Sub SetWhere_Last_Puchase_DT_IsNotNull()
        'Where Last_Puchase_DT is not null
        m_DataQuery.AddCriteria("Last_Puchase_DT", "", "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' "0" is treated as no filter; other numeric text becomes a Decimal.
    ''' </summary>
    Overloads Sub SetWhere_Last_Puchase_Qty_NR_Equals(value As String)
        'Where Last_Puchase_Qty_NR = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Last_Puchase_Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' "0" passes here and adds Last_Puchase_Qty_NR &gt; 0.
    ''' </summary>
    Overloads Sub SetWhere_Last_Puchase_Qty_NR_GreaterThan(value As String)
        'Where Last_Puchase_Qty_NR > ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Last_Puchase_Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' List passed unchanged.
    ''' </summary>
    Overloads Sub SetWhere_Last_Puchase_Qty_NR_IN_List(values As List(Of String))
        'Where Last_Puchase_Qty_NR IN (200, 214, 318)
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Last_Puchase_Qty_NR"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' No guard.
    ''' </summary>
    Overloads Sub SetWhere_Last_Puchase_Qty_NR_IsNull()
        'Where Last_Puchase_Qty_NR is null
        m_DataQuery.AddCriteria("Last_Puchase_Qty_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' No guard.
    ''' </summary>
    Overloads Sub SetWhere_Last_Puchase_Qty_NR_IsNotNull()
        'Where Last_Puchase_Qty_NR is not null
        m_DataQuery.AddCriteria("Last_Puchase_Qty_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Zero, blank and non-numeric text are skipped; "3.50" becomes the Decimal 3.50.
    ''' </summary>
    Overloads Sub SetWhere_Last_Puchase_Price_NR_Equals(value As String)
        'Where Last_Puchase_Price_NR = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Last_Puchase_Price_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' The caller's text is passed with type "Decimal".
    ''' </summary>
    Overloads Sub SetWhere_Last_Puchase_Price_NR_GreaterThan(value As String)
        'Where Last_Puchase_Price_NR > ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Last_Puchase_Price_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Empty list adds nothing; Nothing throws at Count.
    ''' </summary>
    Overloads Sub SetWhere_Last_Puchase_Price_NR_IN_List(values As List(Of String))
        'Where Last_Puchase_Price_NR IN (200, 214, 318)
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Last_Puchase_Price_NR"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always added.
    ''' </summary>
    Overloads Sub SetWhere_Last_Puchase_Price_NR_IsNull()
        'Where Last_Puchase_Price_NR is null
        m_DataQuery.AddCriteria("Last_Puchase_Price_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always added.
    ''' </summary>
    Overloads Sub SetWhere_Last_Puchase_Price_NR_IsNotNull()
        'Where Last_Puchase_Price_NR is not null
        m_DataQuery.AddCriteria("Last_Puchase_Price_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same numeric rules as Last_Puchase_Price_NR: non-zero numeric text only.
    ''' </summary>
    Overloads Sub SetWhere_Prev_Puchase_Price_NR_Equals(value As String)
        'Where Prev_Puchase_Price_NR = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Prev_Puchase_Price_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Accepts "0", unlike the Equals filter.
    ''' </summary>
    Overloads Sub SetWhere_Prev_Puchase_Price_NR_GreaterThan(value As String)
        'Where Prev_Puchase_Price_NR > ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Prev_Puchase_Price_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Items are passed as strings.
    ''' </summary>
    Overloads Sub SetWhere_Prev_Puchase_Price_NR_IN_List(values As List(Of String))
        'Where Prev_Puchase_Price_NR IN (200, 214, 318)
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Prev_Puchase_Price_NR"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional.
    ''' </summary>
    Overloads Sub SetWhere_Prev_Puchase_Price_NR_IsNull()
        'Where Prev_Puchase_Price_NR is null
        m_DataQuery.AddCriteria("Prev_Puchase_Price_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Unconditional.
    ''' </summary>
    Overloads Sub SetWhere_Prev_Puchase_Price_NR_IsNotNull()
        'Where Prev_Puchase_Price_NR is not null
        m_DataQuery.AddCriteria("Prev_Puchase_Price_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Full DateTime equality; text without a time part parses to midnight.
    ''' </summary>
    Overloads Sub SetWhere_Puchase_Price_Start_DT_Equals(value As String)
        'Where Puchase_Price_Start_DT = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsDate(value) Then Return
        m_DataQuery.AddCriteria("Puchase_Price_Start_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Delegates with TruncDateField True.
    ''' </summary>
    Overloads Sub SetWhere_Puchase_Price_Start_DT_Range(StartValue As String, EndValue As String)
        'Where Puchase_Price_Start_DT >= and <= ? truncate  Date portion of value and column
        SetWhere_Puchase_Price_Start_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Between when both ends parse, single-date equality when only the start parses, nothing when
    ''' the start is blank or invalid.
    ''' </summary>
    Overloads Sub SetWhere_Puchase_Price_Start_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        'Where Puchase_Price_Start_DT >= and <= ? ...with option to truncate Date portion of value and column      
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Return
        ' AndAlso keeps an invalid start from ever reaching the end check.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim DateCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            DateCriteria.colname = "Puchase_Price_Start_DT"
            DateCriteria.value = CDate(StartValue)
            DateCriteria.Endvalue = CDate(EndValue)
            DateCriteria.op = GalriVik.DataqueryOps.Between
            DateCriteria.TruncDate = TruncDateField
        Else
            ' Used when the end is missing or unparseable, turning the range into one date.
            If IsDate(StartValue) Then
                Dim DateCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                DateCriteria.colname = "Puchase_Price_Start_DT"
                DateCriteria.value = CDate(StartValue)
                DateCriteria.op = GalriVik.DataqueryOps._Equals
                DateCriteria.TruncDate = TruncDateField
                DateCriteria.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Query on the Date portion of Puchase_Price_Start_DT, ignoring the time portion of the column
    ''' </summary>
    ''' <param name="value"></param>
    Overloads Sub SetWhere_Puchase_Price_Start_DT_DateTrunc(value As String)
        'Where Puchase_Price_Start_DT = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Invalid input returns before the criterion object is made.
        If Not IsDate(value) Then Return
        ' Built through NewQueryCriteria because TruncDate cannot be passed to AddCriteria in this
        ' class's calls.
        Dim DateCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
        DateCriteria.colname = "Puchase_Price_Start_DT"
        DateCriteria.value = CDate(value)
        DateCriteria.op = GalriVik.DataqueryOps._Equals
        DateCriteria.TruncDate = True
        DateCriteria.DataType = "DateTime"
    End Sub
    ''' <summary>
    ''' No guard; the Date argument is used as given.
    ''' </summary>
    Overloads Sub SetWhere_Puchase_Price_Start_DT_GreaterThan(value As Date)
        'Where Puchase_Price_Start_DT > ?
        m_DataQuery.AddCriteria("Puchase_Price_Start_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' No guard; the Date argument is used as given.
    ''' </summary>
    Overloads Sub SetWhere_Puchase_Price_Start_DT_LessThan(value As Date)
        'Where Puchase_Price_Start_DT < ?
        m_DataQuery.AddCriteria("Puchase_Price_Start_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Overloads Sub SetWhere_Puchase_Price_Start_DT_IsNull()
        'Where Puchase_Price_Start_DT is null
        m_DataQuery.AddCriteria("Puchase_Price_Start_DT", "", "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Overloads Sub SetWhere_Puchase_Price_Start_DT_IsNotNull()
        'Where Puchase_Price_Start_DT is not null
        m_DataQuery.AddCriteria("Puchase_Price_Start_DT", "", "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' "0" returns early; other numeric text is converted with CDec.
    ''' </summary>
    Overloads Sub SetWhere_Last_Freight_Cost_NR_Equals(value As String)
        'Where Last_Freight_Cost_NR = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Last_Freight_Cost_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' The text is passed unconverted, and "0" is allowed.
    ''' </summary>
    Overloads Sub SetWhere_Last_Freight_Cost_NR_GreaterThan(value As String)
        'Where Last_Freight_Cost_NR > ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Last_Freight_Cost_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' The list is handed over as is.
    ''' </summary>
    Overloads Sub SetWhere_Last_Freight_Cost_NR_IN_List(values As List(Of String))
        'Where Last_Freight_Cost_NR IN (200, 214, 318)
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Last_Freight_Cost_NR"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional.
    ''' </summary>
    Overloads Sub SetWhere_Last_Freight_Cost_NR_IsNull()
        'Where Last_Freight_Cost_NR is null
        m_DataQuery.AddCriteria("Last_Freight_Cost_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Unconditional.
    ''' </summary>
    Overloads Sub SetWhere_Last_Freight_Cost_NR_IsNotNull()
        'Where Last_Freight_Cost_NR is not null
        m_DataQuery.AddCriteria("Last_Freight_Cost_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Plain equality. To exclude one origin while keeping nulls, the grouped criteria in
    ''' SetWhere_NotEqual_Monthly_Specials are used instead.
    ''' </summary>
    Overloads Sub SetWhere_Last_Price_Origin_TX_Equals(value As String)
        'Where Last_Price_Origin_TX = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Last_Price_Origin_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Last_Price_Origin_TX_Contains(value As String)
        'Where Last_Price_Origin_TX contains ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Last_Price_Origin_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Last_Price_Origin_TX_StartsWith(value As String)
        'Where Last_Price_Origin_TX starts with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Last_Price_Origin_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Last_Price_Origin_TX_EndsWith(value As String)
        'Where Last_Price_Origin_TX ends with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Last_Price_Origin_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Equality with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Last_Price_Origin_TX_EqualsNoCase(value As String)
        'Where Last_Price_Origin_TX = ? ignoring Case
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Last_Price_Origin_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option dispatch like the other text columns; an unknown code adds nothing.
    ''' </summary>
    Overloads Sub SetWhere_Last_Price_Origin_TX(value As String, QueryOption As String)
        'Search on Last_Price_Origin_TX for string value based on querytype requested(CE, E, SW, EW, ENC)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then 'Contains
            m_DataQuery.AddCriteria("Last_Price_Origin_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
            m_DataQuery.AddCriteria("Last_Price_Origin_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then 'Starts With
            m_DataQuery.AddCriteria("Last_Price_Origin_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then 'Ends With
            m_DataQuery.AddCriteria("Last_Price_Origin_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals No Case
            m_DataQuery.AddCriteria("Last_Price_Origin_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' An IN list here does not match rows where the column is null; the IsNull filter covers
    ''' those.
    ''' </summary>
    Overloads Sub SetWhere_Last_Price_Origin_TX_IN_List(values As List(Of String))
        ' Where Last_Price_Origin_TX IN ('Ready','Pending','Transmitted')
        '...put outer quotes (') on list of strings...
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Last_Price_Origin_TX"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Same null test the custom grouped filter adds, but standalone and without brackets.
    ''' </summary>
    Overloads Sub SetWhere_Last_Price_Origin_TX_IsNull()
        'Where Last_Price_Origin_TX is null
        m_DataQuery.AddCriteria("Last_Price_Origin_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Overloads Sub SetWhere_Last_Price_Origin_TX_IsNotNull()
        'Where Last_Price_Origin_TX is not null
        m_DataQuery.AddCriteria("Last_Price_Origin_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on the given text; no set of allowed values is enforced.
    ''' </summary>
    Overloads Sub SetWhere_On_Sale_YN_Equals(value As String)
        'Where On_Sale_YN = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("On_Sale_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_On_Sale_YN_Contains(value As String)
        'Where On_Sale_YN contains ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("On_Sale_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_On_Sale_YN_StartsWith(value As String)
        'Where On_Sale_YN starts with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("On_Sale_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_On_Sale_YN_EndsWith(value As String)
        'Where On_Sale_YN ends with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("On_Sale_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Equality with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_On_Sale_YN_EqualsNoCase(value As String)
        'Where On_Sale_YN = ? ignoring Case
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("On_Sale_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatches on QueryOption; Nothing or "" gives plain equality.
    ''' </summary>
    Overloads Sub SetWhere_On_Sale_YN(value As String, QueryOption As String)
        'Search on On_Sale_YN for string value based on querytype requested(CE, E, SW, EW, ENC)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then 'Contains
            m_DataQuery.AddCriteria("On_Sale_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
            m_DataQuery.AddCriteria("On_Sale_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then 'Starts With
            m_DataQuery.AddCriteria("On_Sale_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then 'Ends With
            m_DataQuery.AddCriteria("On_Sale_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals No Case
            m_DataQuery.AddCriteria("On_Sale_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' An empty list adds no criterion.
    ''' </summary>
    Overloads Sub SetWhere_On_Sale_YN_IN_List(values As List(Of String))
        ' Where On_Sale_YN IN ('Ready','Pending','Transmitted')
        '...put outer quotes (') on list of strings...
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "On_Sale_YN"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always added.
    ''' </summary>
    Overloads Sub SetWhere_On_Sale_YN_IsNull()
        'Where On_Sale_YN is null
        m_DataQuery.AddCriteria("On_Sale_YN", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always added.
    ''' </summary>
    Overloads Sub SetWhere_On_Sale_YN_IsNotNull()
        'Where On_Sale_YN is not null
        m_DataQuery.AddCriteria("On_Sale_YN", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Text column: "2" and "2.0" are different values here because no numeric conversion happens.
    ''' </summary>
    Overloads Sub SetWhere_Servings_Per_Container_TX_Equals(value As String)
        'Where Servings_Per_Container_TX = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Servings_Per_Container_TX_Contains(value As String)
        'Where Servings_Per_Container_TX contains ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Servings_Per_Container_TX_StartsWith(value As String)
        'Where Servings_Per_Container_TX starts with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Servings_Per_Container_TX_EndsWith(value As String)
        'Where Servings_Per_Container_TX ends with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Equality with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Servings_Per_Container_TX_EqualsNoCase(value As String)
        'Where Servings_Per_Container_TX = ? ignoring Case
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Same five option codes; the blank check on value runs first.
    ''' </summary>
    Overloads Sub SetWhere_Servings_Per_Container_TX(value As String, QueryOption As String)
        'Search on Servings_Per_Container_TX for string value based on querytype requested(CE, E, SW, EW, ENC)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then 'Contains
            m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
            m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then 'Starts With
            m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then 'Ends With
            m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals No Case
            m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Passes the list unchanged.
    ''' </summary>
    Overloads Sub SetWhere_Servings_Per_Container_TX_IN_List(values As List(Of String))
        ' Where Servings_Per_Container_TX IN ('Ready','Pending','Transmitted')
        '...put outer quotes (') on list of strings...
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Servings_Per_Container_TX"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Overloads Sub SetWhere_Servings_Per_Container_TX_IsNull()
        'Where Servings_Per_Container_TX is null
        m_DataQuery.AddCriteria("Servings_Per_Container_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Overloads Sub SetWhere_Servings_Per_Container_TX_IsNotNull()
        'Where Servings_Per_Container_TX is not null
        m_DataQuery.AddCriteria("Servings_Per_Container_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Non-blank text only, passed untrimmed.
    ''' </summary>
    Overloads Sub SetWhere_Serving_Size_Description_TX_Equals(value As String)
        'Where Serving_Size_Description_TX = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Serving_Size_Description_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Serving_Size_Description_TX_Contains(value As String)
        'Where Serving_Size_Description_TX contains ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Serving_Size_Description_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Serving_Size_Description_TX_StartsWith(value As String)
        'Where Serving_Size_Description_TX starts with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Serving_Size_Description_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Serving_Size_Description_TX_EndsWith(value As String)
        'Where Serving_Size_Description_TX ends with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Serving_Size_Description_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Equality with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Serving_Size_Description_TX_EqualsNoCase(value As String)
        'Where Serving_Size_Description_TX = ? ignoring Case
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Serving_Size_Description_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' At most one criterion is added, chosen by the first matching option code.
    ''' </summary>
    Overloads Sub SetWhere_Serving_Size_Description_TX(value As String, QueryOption As String)
        'Search on Serving_Size_Description_TX for string value based on querytype requested(CE, E, SW, EW, ENC)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then 'Contains
            m_DataQuery.AddCriteria("Serving_Size_Description_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
            m_DataQuery.AddCriteria("Serving_Size_Description_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then 'Starts With
            m_DataQuery.AddCriteria("Serving_Size_Description_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then 'Ends With
            m_DataQuery.AddCriteria("Serving_Size_Description_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals No Case
            m_DataQuery.AddCriteria("Serving_Size_Description_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Empty list adds nothing; Nothing throws at Count.
    ''' </summary>
    Overloads Sub SetWhere_Serving_Size_Description_TX_IN_List(values As List(Of String))
        ' Where Serving_Size_Description_TX IN ('Ready','Pending','Transmitted')
        '...put outer quotes (') on list of strings...
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Serving_Size_Description_TX"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Overloads Sub SetWhere_Serving_Size_Description_TX_IsNull()
        'Where Serving_Size_Description_TX is null
        m_DataQuery.AddCriteria("Serving_Size_Description_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Overloads Sub SetWhere_Serving_Size_Description_TX_IsNotNull()
        'Where Serving_Size_Description_TX is not null
        m_DataQuery.AddCriteria("Serving_Size_Description_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' "0" and non-numeric text return early; "9" adds Item_ID = 9 as a Decimal.
    ''' </summary>
    Overloads Sub SetWhere_Item_ID_Equals(value As String)
        'Where Item_ID = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Passes the text as it is, so "9.0" goes on as "9.0".
    ''' </summary>
    Overloads Sub SetWhere_Item_ID_GreaterThan(value As String)
        'Where Item_ID > ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' The list goes to StaticInValues without conversion.
    ''' </summary>
    Overloads Sub SetWhere_Item_ID_IN_List(values As List(Of String))
        'Where Item_ID IN (200, 214, 318)
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Item_ID"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional.
    ''' </summary>
    Overloads Sub SetWhere_Item_ID_IsNull()
        'Where Item_ID is null
        m_DataQuery.AddCriteria("Item_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Unconditional.
    ''' </summary>
    Overloads Sub SetWhere_Item_ID_IsNotNull()
        'Where Item_ID is not null
        m_DataQuery.AddCriteria("Item_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Handled as text despite the code-style name, unlike Ref_Unit_CD, which is filtered as a
    ''' number.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Category_CD_Equals(value As String)
        'Where Vendor_Category_CD = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Vendor_Category_CD", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Category_CD_Contains(value As String)
        'Where Vendor_Category_CD contains ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Vendor_Category_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Category_CD_StartsWith(value As String)
        'Where Vendor_Category_CD starts with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Vendor_Category_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Category_CD_EndsWith(value As String)
        'Where Vendor_Category_CD ends with ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Vendor_Category_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Equality with the True flag.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Category_CD_EqualsNoCase(value As String)
        'Where Vendor_Category_CD = ? ignoring Case
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Vendor_Category_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option dispatch identical to the other text columns.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Category_CD(value As String, QueryOption As String)
        'Search on Vendor_Category_CD for string value based on querytype requested(CE, E, SW, EW, ENC)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then 'Contains
            m_DataQuery.AddCriteria("Vendor_Category_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
            m_DataQuery.AddCriteria("Vendor_Category_CD", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then 'Starts With
            m_DataQuery.AddCriteria("Vendor_Category_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then 'Ends With
            m_DataQuery.AddCriteria("Vendor_Category_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals No Case
            m_DataQuery.AddCriteria("Vendor_Category_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' List passed unchanged.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Category_CD_IN_List(values As List(Of String))
        ' Where Vendor_Category_CD IN ('Ready','Pending','Transmitted')
        '...put outer quotes (') on list of strings...
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Vendor_Category_CD"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Category_CD_IsNull()
        'Where Vendor_Category_CD is null
        m_DataQuery.AddCriteria("Vendor_Category_CD", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Category_CD_IsNotNull()
        'Where Vendor_Category_CD is not null
        m_DataQuery.AddCriteria("Vendor_Category_CD", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Zero, blank and non-numeric text add nothing; other text is converted with CDec.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Catalog_Header_ID_Equals(value As String)
        'Where Vendor_Catalog_Header_ID = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Vendor_Catalog_Header_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' "0" is accepted and gives Vendor_Catalog_Header_ID &gt; 0.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Catalog_Header_ID_GreaterThan(value As String)
        'Where Vendor_Catalog_Header_ID > ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Vendor_Catalog_Header_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' An empty list leaves this column unfiltered.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Catalog_Header_ID_IN_List(values As List(Of String))
        'Where Vendor_Catalog_Header_ID IN (200, 214, 318)
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Vendor_Catalog_Header_ID"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' No guard.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Catalog_Header_ID_IsNull()
        'Where Vendor_Catalog_Header_ID is null
        m_DataQuery.AddCriteria("Vendor_Catalog_Header_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' No guard.
    ''' </summary>
    Overloads Sub SetWhere_Vendor_Catalog_Header_ID_IsNotNull()
        'Where Vendor_Catalog_Header_ID is not null
        m_DataQuery.AddCriteria("Vendor_Catalog_Header_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same numeric rules as Vendor_Catalog_ID: non-zero numeric text becomes a Decimal equality.
    ''' </summary>
    Overloads Sub SetWhere_Store_Catalog_ID_Equals(value As String)
        'Where Store_Catalog_ID = ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Store_Catalog_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Only blank and non-numeric text is rejected; the raw text is passed.
    ''' </summary>
    Overloads Sub SetWhere_Store_Catalog_ID_GreaterThan(value As String)
        'Where Store_Catalog_ID > ?
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Store_Catalog_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' The list is handed over as is; Nothing throws at Count.
    ''' </summary>
    Overloads Sub SetWhere_Store_Catalog_ID_IN_List(values As List(Of String))
        'Where Store_Catalog_ID IN (200, 214, 318)
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria
            qCriteria = MyBase.DataQuery.NewQueryCriteria
            qCriteria.colname = "Store_Catalog_ID"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Added on every call with the "Decimal" type name.
    ''' </summary>
    Overloads Sub SetWhere_Store_Catalog_ID_IsNull()
        'Where Store_Catalog_ID is null
        m_DataQuery.AddCriteria("Store_Catalog_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Added on every call, the IsNotNull counterpart of the filter above.
    ''' </summary>
    Overloads Sub SetWhere_Store_Catalog_ID_IsNotNull()
        'Where Store_Catalog_ID is not null
        m_DataQuery.AddCriteria("Store_Catalog_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region
End Class
