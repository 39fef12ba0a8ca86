''' <summary>
''' Builds the filter conditions for a query over special-price rows. The columns cover items,
''' departments, categories, UPC, size, unit, amount, regular price, start and end times, and
''' promotion and name text. Each public method takes one raw argument, usually text from a screen,
''' and checks it. If the check passes, the method records a condition on one column through the
''' inherited m_DataQuery, with an operator and a type tag of "Decimal", "String" or "DateTime".
''' Null, blank, unparsable input and numeric zero in equality filters are dropped quietly instead
''' of raising errors, so callers can pass every field of a search form unconditionally. The list
''' methods fill a criteria object field by field from NewQueryCriteria instead of calling
''' AddCriteria.
''' </summary>
Public Class V_CurrentSpecialPricesReportQueryHelper
    Inherits GalriVik.BaseQueryHelper


    Sub New()
        ' Only the base constructor runs. This class declares no fields of its own, so every
        ' condition below is reached through members inherited from GalriVik.BaseQueryHelper.
        MyBase.New()
    End Sub

    'WhereItem_ID_Equals
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        ' The null test must come first, because value.Trim() on the next line would throw a
        ' NullReferenceException on Nothing.
        If value IsNot Nothing Then
            ' Whitespace-only text such as "   " trims to empty and is ignored, so an unfilled
            ' text box adds no Item_ID filter.
            If String.IsNullOrEmpty(value.Trim()) = False Then
                ' IsNumeric guards the CDbl and CDec conversions below, which would throw on text
                ' such as "abc". Non-numeric input adds nothing and raises no error.
                If IsNumeric(value) = True Then
                    ' Zero means "no filter" here: "0" or "0.00" passes IsNumeric but adds no
                    ' condition. As a result, this method can never search for Item_ID equal to
                    ' zero.
                    If CDbl(value) <> 0 Then
                        ' The text is converted with CDec, so " 42 " is stored as the Decimal 42
                        ' with the _Equals operator, not as the original string.
                        Me.m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub
    'WhereItem_ID_GreaterThan
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        ' The null and blank guards run in the same order as in the equality method and for the
        ' same reason.
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                ' There is no zero test here, unlike the equality method, so "0" does add an
                ' Item_ID greater-than-0 condition.
                If IsNumeric(value) = True Then
                    ' The original string is passed as the value, not a CDec result. Only the
                    ' "Decimal" tag says what type the text stands for, so "1e2" goes through as
                    ' that text.
                    Me.m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
                End If
            End If
        End If

    End Sub
    'WhereItem_ID_IN_List
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing, because Count is read without a null test. An empty list
        ' skips the block and builds no criterion.
        If values.Count > 0 Then
            ' This criterion comes from DataQuery.NewQueryCriteria and is filled field by field,
            ' whereas the single-value methods go through m_DataQuery.AddCriteria.
            Dim v_Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            v_Criteria.colname = "Item_ID"
            v_Criteria.op = GalriVik.DataqueryOps.InQuery
            ' The list goes in as strings with no per-item numeric check, so an entry such as
            ' "abc" is kept as given alongside numeric IDs.
            v_Criteria.StaticInValues = values
        End If
    End Sub

    'WhereItem_ID_IsNull
    Public Sub SetWhere_Item_ID_IsNull()
        ' IsNull needs no comparison value, so String.Empty fills the value slot. The "Decimal"
        ' tag matches the tag the other Item_ID conditions use.
        Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    'WhereItem_ID_IsNotNull
    Public Sub SetWhere_Item_ID_IsNotNull()
        ' This is the counterpart of the IsNull method above: the same placeholder value and tag,
        ' with only the operator changed.
        Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    'WhereDept_ID_Equals
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
        ' The department equality filter keeps the Item_ID rules: Nothing, blank, non-numeric and
        ' zero input add nothing.
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                If IsNumeric(value) = True Then
                    ' For example, "12.0" passes, because CDbl gives 12, and becomes the Decimal
                    ' 12. "0.0" fails this test and is dropped.
                    If CDbl(value) <> 0 Then
                        Me.m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub
    'WhereDept_ID_GreaterThan
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                ' The greater-than filter takes zero and negatives: "-1" adds Dept_ID greater than
                ' the text "-1", tagged "Decimal".
                If IsNumeric(value) = True Then
                    Me.m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
                End If
            End If
        End If

    End Sub
    'WhereDept_ID_IN_List
    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String))

        ' As with the Item_ID list, Nothing throws at Count and an empty list builds nothing.
        If values.Count > 0 Then
            Dim v_Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            v_Criteria.colname = "Dept_ID"
            v_Criteria.op = GalriVik.DataqueryOps.InQuery
            ' Department IDs are carried as strings in StaticInValues, so "007" and "7" stay
            ' distinct entries.
            v_Criteria.StaticInValues = values
        End If
    End Sub

    'WhereDept_ID_IsNull
    Public Sub SetWhere_Dept_ID_IsNull()
        ' String.Empty is only a placeholder value, because IsNull compares against no value.
        Me.m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    'WhereDept_ID_IsNotNull
    Public Sub SetWhere_Dept_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    'WhereDeptnameTx_Equals
    Public Sub SetWhere_DeptnameTx_Equals(ByVal value As String)
        ' String filters check only for null and blank. The value itself is passed untrimmed, so "
        ' Deli" keeps its leading space in the condition even though the blank test used a trimmed
        ' copy.
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                ' Plain _Equals is passed without the trailing flag.
                ' SetWhere_DeptnameTx_EqualsNoCase below differs from this call only by passing
                ' True.
                Me.m_DataQuery.AddCriteria("DeptnameTx", value, "String", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    'WhereDeptnameTx_Contains
    Public Sub SetWhere_DeptnameTx_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                ' The trailing True goes with Contains, StartsWith, EndsWith and the EqualsNoCase
                ' variant. Plain equality is the only string operator sent without it.
                Me.m_DataQuery.AddCriteria("DeptnameTx", value, "String", GalriVik.DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    'WhereDeptnameTx_StartsWith
    Public Sub SetWhere_DeptnameTx_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                ' The value is added as given. Characters such as "%" in the text are not escaped
                ' here, so how they behave depends on how the query builder renders StartsWith.
                Me.m_DataQuery.AddCriteria("DeptnameTx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    'WhereDeptnameTx_EndsWith
    Public Sub SetWhere_DeptnameTx_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                Me.m_DataQuery.AddCriteria("DeptnameTx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    'WhereDeptnameTx_EqualsNoCase
    Public Sub SetWhere_DeptnameTx_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                ' The only difference from SetWhere_DeptnameTx_Equals is the final True argument.
                Me.m_DataQuery.AddCriteria("DeptnameTx", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    'WhereDeptnameTx
    Public Sub SetWhere_DeptnameTx(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                ' QueryOption selects the operator. "C" gives Contains, "E" or empty gives plain
                ' equality, "SW" gives StartsWith, "EW" gives EndsWith, and "ENC" gives equality
                ' with the True flag. Any other code matches no branch and adds nothing, even for
                ' a valid value.
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("DeptnameTx", value, "String", GalriVik.DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("DeptnameTx", value, "String", GalriVik.DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("DeptnameTx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("DeptnameTx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("DeptnameTx", value, "String", GalriVik.DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub
    'WhereDeptnameTx_IN_List
    Public Sub SetWhere_DeptnameTx_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws at Count, and an empty list is skipped. Names are placed in
        ' StaticInValues exactly as given, with no trimming.
        If values.Count > 0 Then
            Dim v_Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            v_Criteria.colname = "DeptnameTx"
            v_Criteria.op = GalriVik.DataqueryOps.InQuery
            v_Criteria.StaticInValues = values
        End If
    End Sub

    'WhereDeptnameTx_IsNull
    Public Sub SetWhere_DeptnameTx_IsNull()
        ' The "String" tag here matches the other DeptnameTx conditions, and String.Empty stands
        ' in for the unused comparison value.
        Me.m_DataQuery.AddCriteria("DeptnameTx", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    'WhereDeptnameTx_IsNotNull
    Public Sub SetWhere_DeptnameTx_IsNotNull()
        Me.m_DataQuery.AddCriteria("DeptnameTx", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    'WhereCategory_ID_Equals
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
        ' The category ID follows the same numeric equality rules: null, blank, non-numeric and
        ' zero input leave the query unchanged.
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                If IsNumeric(value) = True Then
                    ' For example, "3" gives CDbl 3, which is not 0, so Category_ID equal to the
                    ' Decimal 3 is added. "0" stops here.
                    If CDbl(value) <> 0 Then
                        Me.m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub
    'WhereCategory_ID_GreaterThan
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                ' IsNumeric is the only check, so fractional text such as "2.5" is also accepted
                ' as a lower bound.
                If IsNumeric(value) = True Then
                    Me.m_DataQuery.AddCriteria("Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
                End If
            End If
        End If

    End Sub
    'WhereCategory_ID_IN_List
    Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))

        ' Category IDs given as a list skip the IsNumeric and zero checks that the single-value
        ' methods apply.
        If values.Count > 0 Then
            Dim v_Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            v_Criteria.colname = "Category_ID"
            v_Criteria.op = GalriVik.DataqueryOps.InQuery
            v_Criteria.StaticInValues = values
        End If
    End Sub

    'WhereCategory_ID_IsNull
    Public Sub SetWhere_Category_ID_IsNull()
        ' The IsNull and IsNotNull pair for Category_ID use the "Decimal" tag, the same as its
        ' comparisons.
        Me.m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    'WhereCategory_ID_IsNotNull
    Public Sub SetWhere_Category_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    'WhereCatNameTx_Equals
    Public Sub SetWhere_CatNameTx_Equals(ByVal value As String)
        ' CatNameTx equality adds a condition only for non-blank text, and it passes the untrimmed
        ' original.
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                Me.m_DataQuery.AddCriteria("CatNameTx", value, "String", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    'WhereCatNameTx_Contains
    Public Sub SetWhere_CatNameTx_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                ' Contains is sent with the True flag, the same as every other partial-match
                ' string filter here.
                Me.m_DataQuery.AddCriteria("CatNameTx", value, "String", GalriVik.DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    'WhereCatNameTx_StartsWith
    Public Sub SetWhere_CatNameTx_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                ' StartsWith for a category name, for example "Bev", is stored with the True flag
                ' and no wildcard characters added here.
                Me.m_DataQuery.AddCriteria("CatNameTx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    'WhereCatNameTx_EndsWith
    Public Sub SetWhere_CatNameTx_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                Me.m_DataQuery.AddCriteria("CatNameTx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    'WhereCatNameTx_EqualsNoCase
    Public Sub SetWhere_CatNameTx_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                ' EqualsNoCase for category names, which differs from the Equals method only by
                ' the final True.
                Me.m_DataQuery.AddCriteria("CatNameTx", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    'WhereCatNameTx
    Public Sub SetWhere_CatNameTx(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                ' The dispatcher uses the same option codes as the other text columns. An unknown
                ' code such as "X" silently adds nothing, and Nothing or "" gives plain equality.
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("CatNameTx", value, "String", GalriVik.DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("CatNameTx", value, "String", GalriVik.DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("CatNameTx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    ' "EW" maps to EndsWith with the True flag, for example matching category
                    ' names that end in "Foods".
                    Me.m_DataQuery.AddCriteria("CatNameTx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    ' Only "ENC" reaches this call, because empty QueryOption values are taken by
                    ' the "E" branch.
                    Me.m_DataQuery.AddCriteria("CatNameTx", value, "String", GalriVik.DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub
    'WhereCatNameTx_IN_List
    Public Sub SetWhere_CatNameTx_IN_List(ByVal values As List(Of String))

        ' The category name list must not be Nothing. With zero entries, no criterion object is
        ' requested.
        If values.Count > 0 Then
            Dim v_Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            v_Criteria.colname = "CatNameTx"
            v_Criteria.op = GalriVik.DataqueryOps.InQuery
            v_Criteria.StaticInValues = values
        End If
    End Sub

    'WhereCatNameTx_IsNull
    Public Sub SetWhere_CatNameTx_IsNull()
        ' A "String" tag and an empty placeholder value build the IsNull test on CatNameTx.
        Me.m_DataQuery.AddCriteria("CatNameTx", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    'WhereCatNameTx_IsNotNull
    Public Sub SetWhere_CatNameTx_IsNotNull()
        Me.m_DataQuery.AddCriteria("CatNameTx", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    'WhereUPC_TX_Equals
    Public Sub SetWhere_UPC_TX_Equals(ByVal value As String)
        ' UPC text is handled as a string, not a number, so leading zeros such as "0001" are kept.
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                ' No IsNumeric check applies to UPC_TX, so any non-blank text, digits or not,
                ' becomes an equality condition.
                Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    'WhereUPC_TX_Contains
    Public Sub SetWhere_UPC_TX_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                ' Contains on UPC_TX allows partial codes, for example the last few digits typed
                ' at a counter.
                Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    'WhereUPC_TX_StartsWith
    Public Sub SetWhere_UPC_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    'WhereUPC_TX_EndsWith
    Public Sub SetWhere_UPC_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                ' EndsWith is sent with the True flag, like the other partial-match operators.
                Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    'WhereUPC_TX_EqualsNoCase
    Public Sub SetWhere_UPC_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    'WhereUPC_TX
    Public Sub SetWhere_UPC_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                ' The same option codes apply to UPC_TX. A blank value stops the method before
                ' QueryOption is looked at, so the option alone never adds a condition.
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    ' Reached only for "ENC". It adds equality with the True flag on UPC_TX.
                    Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub
    'WhereUPC_TX_IN_List
    Public Sub SetWhere_UPC_TX_IN_List(ByVal values As List(Of String))

        ' A UPC list is passed as strings, so values with and without leading zeros count as
        ' different entries.
        If values.Count > 0 Then
            Dim v_Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            v_Criteria.colname = "UPC_TX"
            v_Criteria.op = GalriVik.DataqueryOps.InQuery
            v_Criteria.StaticInValues = values
        End If
    End Sub

    'WhereUPC_TX_IsNull
    Public Sub SetWhere_UPC_TX_IsNull()
        ' IsNull on UPC_TX uses String.Empty only as a placeholder value.
        Me.m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    'WhereUPC_TX_IsNotNull
    Public Sub SetWhere_UPC_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    'WhereItemNameTx_Equals
    Public Sub SetWhere_ItemNameTx_Equals(ByVal value As String)
        ' Item names must be non-blank after trimming, but the untrimmed text is what gets
        ' compared.
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                Me.m_DataQuery.AddCriteria("ItemNameTx", value, "String", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    'WhereItemNameTx_Contains
    Public Sub SetWhere_ItemNameTx_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                ' Contains on ItemNameTx, for example "cola" against longer product names, with
                ' the True flag.
                Me.m_DataQuery.AddCriteria("ItemNameTx", value, "String", GalriVik.DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    'WhereItemNameTx_StartsWith
    Public Sub SetWhere_ItemNameTx_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                ' StartsWith on ItemNameTx is added only when the text is not blank.
                Me.m_DataQuery.AddCriteria("ItemNameTx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    'WhereItemNameTx_EndsWith
    Public Sub SetWhere_ItemNameTx_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                Me.m_DataQuery.AddCriteria("ItemNameTx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    'WhereItemNameTx_EqualsNoCase
    Public Sub SetWhere_ItemNameTx_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                ' The final True is the only difference from SetWhere_ItemNameTx_Equals.
                Me.m_DataQuery.AddCriteria("ItemNameTx", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    'WhereItemNameTx
    Public Sub SetWhere_ItemNameTx(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                ' The option codes are compared as exact strings, so "C " with a trailing space
                ' matches no branch and adds nothing.
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("ItemNameTx", value, "String", GalriVik.DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("ItemNameTx", value, "String", GalriVik.DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("ItemNameTx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("ItemNameTx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    ' Unreachable for an empty option, because the earlier "E" test already covers
                    ' String.Empty. Only "ENC" lands here.
                    Me.m_DataQuery.AddCriteria("ItemNameTx", value, "String", GalriVik.DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub
    'WhereItemNameTx_IN_List
    Public Sub SetWhere_ItemNameTx_IN_List(ByVal values As List(Of String))

        ' The item name list goes into StaticInValues unchanged. Duplicates are neither removed
        ' nor checked here.
        If values.Count > 0 Then
            Dim v_Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            v_Criteria.colname = "ItemNameTx"
            v_Criteria.op = GalriVik.DataqueryOps.InQuery
            v_Criteria.StaticInValues = values
        End If
    End Sub

    'WhereItemNameTx_IsNull
    Public Sub SetWhere_ItemNameTx_IsNull()
        ' A "String" tag and an empty value build the IsNull condition on ItemNameTx.
        Me.m_DataQuery.AddCriteria("ItemNameTx", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    'WhereItemNameTx_IsNotNull
    Public Sub SetWhere_ItemNameTx_IsNotNull()
        Me.m_DataQuery.AddCriteria("ItemNameTx", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    'WhereSize_TX_Equals
    Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
        ' Size text is free-form, so "12 oz" and "12oz" are different equality values. No
        ' normalising is done.
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    'WhereSize_TX_Contains
    Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                ' Contains lets a partial size such as "oz" match any size text that includes it.
                Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    'WhereSize_TX_StartsWith
    Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                ' StartsWith on Size_TX, sent with the True flag.
                Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    'WhereSize_TX_EndsWith
    Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    'WhereSize_TX_EqualsNoCase
    Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                ' This is the EqualsNoCase form for Size_TX, separated from Equals only by the
                ' trailing True.
                Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    'WhereSize_TX
    Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                ' The same dispatcher rules as the other text columns apply: "C", "E" or empty,
                ' "SW", "EW" and "ENC". Anything else is ignored.
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub
    'WhereSize_TX_IN_List
    Public Sub SetWhere_Size_TX_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws at Count, and an empty list builds no Size_TX criterion.
        If values.Count > 0 Then
            Dim v_Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            v_Criteria.colname = "Size_TX"
            v_Criteria.op = GalriVik.DataqueryOps.InQuery
            v_Criteria.StaticInValues = values
        End If
    End Sub

    'WhereSize_TX_IsNull
    Public Sub SetWhere_Size_TX_IsNull()
        ' The IsNull test on Size_TX carries String.Empty as a placeholder.
        Me.m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    'WhereSize_TX_IsNotNull
    Public Sub SetWhere_Size_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    'WhereUnit_Name_TX_Equals
    Public Sub SetWhere_Unit_Name_TX_Equals(ByVal value As String)
        ' Unit names are matched as text. Only null and whitespace-only input is rejected.
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    'WhereUnit_Name_TX_Contains
    Public Sub SetWhere_Unit_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                ' Contains on Unit_Name_TX with the True flag.
                Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    'WhereUnit_Name_TX_StartsWith
    Public Sub SetWhere_Unit_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    'WhereUnit_Name_TX_EndsWith
    Public Sub SetWhere_Unit_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    'WhereUnit_Name_TX_EqualsNoCase
    Public Sub SetWhere_Unit_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                ' The final True is the only difference from SetWhere_Unit_Name_TX_Equals.
                Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    'WhereUnit_Name_TX
    Public Sub SetWhere_Unit_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                ' An option code of "SW" or "EW" selects StartsWith or EndsWith. A value that is
                ' non-blank but paired with an unknown code is dropped.
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub
    'WhereUnit_Name_TX_IN_List
    Public Sub SetWhere_Unit_Name_TX_IN_List(ByVal values As List(Of String))

        ' The unit name list is carried as strings in StaticInValues, and no per-item blank check
        ' is made.
        If values.Count > 0 Then
            Dim v_Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            v_Criteria.colname = "Unit_Name_TX"
            v_Criteria.op = GalriVik.DataqueryOps.InQuery
            v_Criteria.StaticInValues = values
        End If
    End Sub

    'WhereUnit_Name_TX_IsNull
    Public Sub SetWhere_Unit_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    'WhereUnit_Name_TX_IsNotNull
    Public Sub SetWhere_Unit_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    'WhereAmnt_NR_Equals
    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
        ' Amnt_NR equality keeps the numeric rules, so an amount of zero cannot be searched for
        ' with this method.
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                If IsNumeric(value) = True Then
                    ' For example, "1.50" passes, because CDbl gives 1.5, and becomes the Decimal
                    ' 1.5. "0.00" gives 0 and is dropped before any condition is added.
                    If CDbl(value) <> 0 Then
                        Me.m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub
    'WhereAmnt_NR_GreaterThan
    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                ' The greater-than filter on Amnt_NR accepts "0", so it can select every amount
                ' above zero. The value is passed as the original text.
                If IsNumeric(value) = True Then
                    Me.m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
                End If
            End If
        End If

    End Sub
    'WhereAmnt_NR_IN_List
    Public Sub SetWhere_Amnt_NR_IN_List(ByVal values As List(Of String))

        ' Amount lists are not checked with IsNumeric, unlike the single-value Amnt_NR methods.
        If values.Count > 0 Then
            Dim v_Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            v_Criteria.colname = "Amnt_NR"
            v_Criteria.op = GalriVik.DataqueryOps.InQuery
            v_Criteria.StaticInValues = values
        End If
    End Sub

    'WhereAmnt_NR_IsNull
    Public Sub SetWhere_Amnt_NR_IsNull()
        ' The IsNull test on Amnt_NR with the "Decimal" tag.
        Me.m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    'WhereAmnt_NR_IsNotNull
    Public Sub SetWhere_Amnt_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    'WhereStart_Time_DT_Equals
    Public Sub SetWhere_Start_Time_DT_Equals(ByVal value As String)
        ' Nothing is tested before Trim for the same reason as in the numeric methods.
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                ' IsDate guards CDate, which would throw on unparsable text. Parsing follows the
                ' current culture, and a date without a time becomes midnight of that day.
                If IsDate(value) = True Then
                    ' The parsed DateTime, not the text, is stored with _Equals and the "DateTime"
                    ' tag.
                    Me.m_DataQuery.AddCriteria("Start_Time_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    'WhereStart_Time_DT_Range
    Public Sub SetWhere_Start_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument form always forwards True as TruncDateField, so callers get truncation
        ' unless they use the three-argument overload.
        SetWhere_Start_Time_DT_Range(StartValue, EndValue, True)
    End Sub
    'WhereStart_Time_DT_Range
    Public Sub SetWhere_Start_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue is tested for null and blank. EndValue is checked only by IsDate, which
        ' returns False for Nothing or blank text, so a missing end falls through to the
        ' single-date branch below.
        If StartValue IsNot Nothing Then
            If String.IsNullOrEmpty(StartValue.Trim()) = False Then
                ' When both ends parse, the result is a Between criterion with value as the lower
                ' bound and Endvalue as the upper. Their order is not checked, so an end earlier
                ' than the start is stored as given.
                If IsDate(StartValue) = True AndAlso IsDate(EndValue) = True Then
                    Dim v_Criteria As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
                    v_Criteria.colname = "Start_Time_DT"
                    v_Criteria.value = CDate(StartValue)
                    v_Criteria.Endvalue = CDate(EndValue)
                    v_Criteria.op = GalriVik.DataqueryOps.Between
                    v_Criteria.TruncDate = TruncDateField
                ElseIf IsDate(StartValue) = True Then
                    Dim v_Criteria As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
                    v_Criteria.colname = "Start_Time_DT"
                    v_Criteria.value = CDate(StartValue)
                    v_Criteria.op = GalriVik.DataqueryOps._Equals
                    v_Criteria.TruncDate = TruncDateField
                    ' Only this single-date branch sets DataType explicitly. The Between branch
                    ' above leaves that field as NewQueryCriteria produced it.
                    v_Criteria.DataType = "DateTime"
                End If
            End If
        End If
    End Sub
    'WhereStart_Time_DT_DateTrunc
    Public Sub SetWhere_Start_Time_DT_DateTrunc(ByVal value As String)
        ' This matches the single-date branch of the range method with TruncDateField fixed to
        ' True, so the caller cannot turn truncation off here.
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                If IsDate(value) = True Then
                    Dim v_Criteria As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
                    v_Criteria.colname = "Start_Time_DT"
                    v_Criteria.value = CDate(value)
                    v_Criteria.op = GalriVik.DataqueryOps._Equals
                    ' TruncDate is always True here, whatever the time part of the parsed value.
                    v_Criteria.TruncDate = True
                    v_Criteria.DataType = "DateTime"
                End If
            End If
        End If
    End Sub
    'WhereStart_Time_DT_GreaterThan
    Public Sub SetWhere_Start_Time_DT_GreaterThan(ByVal value As DateTime)
        ' The parameter is already a DateTime, so there is no parsing or blank check. CDate leaves
        ' the value unchanged, and even a default DateTime is added as a bound.
        Me.m_DataQuery.AddCriteria("Start_Time_DT", CDate(value), "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    'WhereStart_Time_DT_LessThan
    Public Sub SetWhere_Start_Time_DT_LessThan(ByVal value As DateTime)
        ' There is no range check against any greater-than bound. Calling both with a lower bound
        ' after the upper bound stores both conditions as given.
        Me.m_DataQuery.AddCriteria("Start_Time_DT", CDate(value), "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    'WhereStart_Time_DT_IsNull
    Public Sub SetWhere_Start_Time_DT_IsNull()
        ' String.Empty is a placeholder under the "DateTime" tag, because IsNull uses no
        ' comparison value.
        Me.m_DataQuery.AddCriteria("Start_Time_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    'WhereStart_Time_DT_IsNotNull
    Public Sub SetWhere_Start_Time_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Start_Time_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    'WhereEnd_Time_DT_Equals
    Public Sub SetWhere_End_Time_DT_Equals(ByVal value As String)
        ' End_Time_DT equality follows the same null, blank and IsDate guards as Start_Time_DT.
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                If IsDate(value) = True Then
                    ' The parsed value is compared exactly. With no truncation flag, a stored time
                    ' later in the day does not equal a date-only input.
                    Me.m_DataQuery.AddCriteria("End_Time_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    'WhereEnd_Time_DT_Range
    Public Sub SetWhere_End_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument overload always forwards True for truncation.
        SetWhere_End_Time_DT_Range(StartValue, EndValue, True)
    End Sub
    'WhereEnd_Time_DT_Range
    Public Sub SetWhere_End_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' As for the start-time range, a missing EndValue is not an error: IsDate returns False
        ' and the single-date branch is used.
        If StartValue IsNot Nothing Then
            If String.IsNullOrEmpty(StartValue.Trim()) = False Then
                ' Both ends parse, so End_Time_DT gets a Between criterion from StartValue to
                ' EndValue. Both are converted with CDate.
                If IsDate(StartValue) = True AndAlso IsDate(EndValue) = True Then
                    Dim v_Criteria As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
                    v_Criteria.colname = "End_Time_DT"
                    v_Criteria.value = CDate(StartValue)
                    v_Criteria.Endvalue = CDate(EndValue)
                    v_Criteria.op = GalriVik.DataqueryOps.Between
                    v_Criteria.TruncDate = TruncDateField
                ElseIf IsDate(StartValue) = True Then
                    Dim v_Criteria As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
                    v_Criteria.colname = "End_Time_DT"
                    v_Criteria.value = CDate(StartValue)
                    v_Criteria.op = GalriVik.DataqueryOps._Equals
                    v_Criteria.TruncDate = TruncDateField
                    v_Criteria.DataType = "DateTime"
                End If
            End If
        End If
    End Sub
    'WhereEnd_Time_DT_DateTrunc
    Public Sub SetWhere_End_Time_DT_DateTrunc(ByVal value As String)
        ' End_Time_DT equality with truncation forced on. Blank or unparsable text adds nothing.
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                If IsDate(value) = True Then
                    Dim v_Criteria As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
                    v_Criteria.colname = "End_Time_DT"
                    v_Criteria.value = CDate(value)
                    v_Criteria.op = GalriVik.DataqueryOps._Equals
                    v_Criteria.TruncDate = True
                    v_Criteria.DataType = "DateTime"
                End If
            End If
        End If
    End Sub
    'WhereEnd_Time_DT_GreaterThan
    Public Sub SetWhere_End_Time_DT_GreaterThan(ByVal value As DateTime)
        ' The lower bound on End_Time_DT is taken as a DateTime with no validation.
        Me.m_DataQuery.AddCriteria("End_Time_DT", CDate(value), "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    'WhereEnd_Time_DT_LessThan
    Public Sub SetWhere_End_Time_DT_LessThan(ByVal value As DateTime)
        ' The upper bound on End_Time_DT is added as a LessThan condition with the "DateTime" tag.
        Me.m_DataQuery.AddCriteria("End_Time_DT", CDate(value), "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    'WhereEnd_Time_DT_IsNull
    Public Sub SetWhere_End_Time_DT_IsNull()
        ' String.Empty under the "DateTime" tag builds the IsNull test on End_Time_DT.
        Me.m_DataQuery.AddCriteria("End_Time_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    'WhereEnd_Time_DT_IsNotNull
    Public Sub SetWhere_End_Time_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("End_Time_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    'WhereRegPrice_Equals
    Public Sub SetWhere_RegPrice_Equals(ByVal value As String)
        ' Regular price equality skips zero, so "0" or "0.00" leaves the query unchanged instead
        ' of selecting free items.
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                If IsNumeric(value) = True Then
                    If CDbl(value) <> 0 Then
                        ' For example, "2.99" passes every guard and is stored as the Decimal 2.99
                        ' with _Equals.
                        Me.m_DataQuery.AddCriteria("RegPrice", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub
    'WhereRegPrice_GreaterThan
    Public Sub SetWhere_RegPrice_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                ' RegPrice greater-than accepts any numeric text, including "0" and negatives, and
                ' passes the original string with the "Decimal" tag.
                If IsNumeric(value) = True Then
                    Me.m_DataQuery.AddCriteria("RegPrice", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
                End If
            End If
        End If

    End Sub
    'WhereRegPrice_IN_List
    Public Sub SetWhere_RegPrice_IN_List(ByVal values As List(Of String))

        ' Price lists are strings in StaticInValues, so "2.5" and "2.50" remain separate entries.
        If values.Count > 0 Then
            Dim v_Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            v_Criteria.colname = "RegPrice"
            v_Criteria.op = GalriVik.DataqueryOps.InQuery
            v_Criteria.StaticInValues = values
        End If
    End Sub

    'WhereRegPrice_IsNull
    Public Sub SetWhere_RegPrice_IsNull()
        ' The IsNull test on RegPrice uses an empty placeholder value.
        Me.m_DataQuery.AddCriteria("RegPrice", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    'WhereRegPrice_IsNotNull
    Public Sub SetWhere_RegPrice_IsNotNull()
        Me.m_DataQuery.AddCriteria("RegPrice", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    'Wherepromoname_Equals
    Public Sub SetWhere_promoname_Equals(ByVal value As String)
        ' Promotion names are matched as text, and only Nothing or whitespace-only input is
        ' ignored.
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                Me.m_DataQuery.AddCriteria("promoname", value, "String", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    'Wherepromoname_Contains
    Public Sub SetWhere_promoname_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                ' Contains on promoname with the True flag, the same as other partial text
                ' matches.
                Me.m_DataQuery.AddCriteria("promoname", value, "String", GalriVik.DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    'Wherepromoname_StartsWith
    Public Sub SetWhere_promoname_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                Me.m_DataQuery.AddCriteria("promoname", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    'Wherepromoname_EndsWith
    Public Sub SetWhere_promoname_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                Me.m_DataQuery.AddCriteria("promoname", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    'Wherepromoname_EqualsNoCase
    Public Sub SetWhere_promoname_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                ' The final True is the only difference from SetWhere_promoname_Equals.
                Me.m_DataQuery.AddCriteria("promoname", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    'Wherepromoname
    Public Sub SetWhere_promoname(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                ' The promoname dispatcher uses the same option codes. A value of Nothing or blank
                ' returns before any option is tested.
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("promoname", value, "String", GalriVik.DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("promoname", value, "String", GalriVik.DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("promoname", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("promoname", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    ' Only "ENC" reaches this equality with the True flag.
                    Me.m_DataQuery.AddCriteria("promoname", value, "String", GalriVik.DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub
    'Wherepromoname_IN_List
    Public Sub SetWhere_promoname_IN_List(ByVal values As List(Of String))

        ' The promotion name list must not be Nothing, and an empty list builds nothing.
        If values.Count > 0 Then
            Dim v_Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            v_Criteria.colname = "promoname"
            v_Criteria.op = GalriVik.DataqueryOps.InQuery
            v_Criteria.StaticInValues = values
        End If
    End Sub

    'Wherepromoname_IsNull
    Public Sub SetWhere_promoname_IsNull()
        ' The IsNull test on promoname with the "String" tag.
        Me.m_DataQuery.AddCriteria("promoname", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    'Wherepromoname_IsNotNull
    Public Sub SetWhere_promoname_IsNotNull()
        Me.m_DataQuery.AddCriteria("promoname", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    'WhereName_TX_Equals
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        ' Name_TX equality needs non-blank text. The untrimmed value is what gets compared.
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    'WhereName_TX_Contains
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                ' Contains on Name_TX with the True flag.
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    'WhereName_TX_StartsWith
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    'WhereName_TX_EndsWith
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    'WhereName_TX_EqualsNoCase
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                ' The EqualsNoCase form for Name_TX, separated from Equals only by the final True.
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    'WhereName_TX
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If String.IsNullOrEmpty(value.Trim()) = False Then
                ' The Name_TX dispatcher maps "C", "E" or empty, "SW", "EW" and "ENC" to
                ' operators. Other codes add nothing.
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub
    'WhereName_TX_IN_List
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))

        ' The Name_TX list is passed unchanged in StaticInValues. A Nothing list throws at Count.
        If values.Count > 0 Then
            Dim v_Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            v_Criteria.colname = "Name_TX"
            v_Criteria.op = GalriVik.DataqueryOps.InQuery
            v_Criteria.StaticInValues = values
        End If
    End Sub

    'WhereName_TX_IsNull
    Public Sub SetWhere_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    'WhereName_TX_IsNotNull
    Public Sub SetWhere_Name_TX_IsNotNull()
        ' The IsNotNull test on Name_TX, the last filter in the class, again with String.Empty as
        ' the unused value.
        Me.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

End Class
