Imports GalriVik
Imports PosCommon

Partial Public Class LocalItemQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Adds the where statement that compares the field "Mfg_Type_CD" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "Mfg_Type_CD" to
    Public Sub SetWhere_Mfg_Type_CD_StartsWith(value As String)
        ' Nothing must be tested before Trim, because calling Trim on Nothing would throw. A blank
        ' or all-whitespace value adds no criterion, so the query is left as wide as before.
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        Else
            ' The trimmed copy is used only for the blank test. The untrimmed value is what gets
            ' compared, so " AB" is searched with its leading space.
            m_DataQuery.AddCriteria("Mfg_Type_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "Mfg_Type_CD" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "Mfg_Type_CD" to
    Public Sub SetWhere_Mfg_Type_CD_EndsWith(value As String)
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        Else
            ' Each call appends one more criterion to the shared m_DataQuery. Calling a setter
            ' twice adds the criterion twice; nothing here replaces an earlier one.
            m_DataQuery.AddCriteria("Mfg_Type_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "Mfg_Type_CD" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "Mfg_Type_CD" to
    Public Sub SetWhere_Mfg_Type_CD_EqualsNoCase(value As String)
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        Else
            ' This is the same call the "ENC" option of SetWhere_Mfg_Type_CD makes. It differs
            ' from the "E" option only in the trailing True.
            m_DataQuery.AddCriteria("Mfg_Type_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "Mfg_Type_CD" to the given search value and takes into account the QueryOption
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "Mfg_Type_CD" to
    ''' <param name="QueryOption"></param>
    ''' Specifies how to compare the column to the search value. Valid values are: C, E, SW, EW, ENC. Defaults to E
    Public Sub SetWhere_Mfg_Type_CD(value As String, QueryOption As String)
        ' A blank value wins over the option. Nothing is added whatever QueryOption holds, even a
        ' valid one such as "C".
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
            'Queryoption option not valid with this empty string
        Else
            ' Only the first matching option runs. In Visual Basic a QueryOption of Nothing
            ' compares equal to "", so it takes the "E" branch: plain Equals without the trailing
            ' True. Any code not listed here adds no criterion and raises no error.
            If (QueryOption = "C") Then m_DataQuery.AddCriteria("Mfg_Type_CD", value, "String", DataqueryOps.Contains, True) _
            Else If (QueryOption = "E") Or (QueryOption = "") Then m_DataQuery.AddCriteria("Mfg_Type_CD", value, "String", DataqueryOps._Equals) _
            Else If (QueryOption = "SW") Then m_DataQuery.AddCriteria("Mfg_Type_CD", value, "String", DataqueryOps.StartsWith, True) _
            Else If (QueryOption = "EW") Then m_DataQuery.AddCriteria("Mfg_Type_CD", value, "String", DataqueryOps.EndsWith, True) _
            Else If (QueryOption = "ENC") Or (QueryOption = "") Then m_DataQuery.AddCriteria("Mfg_Type_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds the where statement that checks if the field "Mfg_Type_CD" is Null
    ''' </summary>
    ''' <remarks>
    ''' Note: testing for Null is not the same as testing for Nothing!</remarks>
    Public Sub SetWhere_Mfg_Type_CD_IsNull()
        ' This takes no input, so unlike the value setters it always adds a criterion, once per
        ' call. String.Empty fills the value slot because there is no caller value for IsNull.
        m_DataQuery.AddCriteria("Mfg_Type_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "Deposit_Item_ID" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "Deposit_Item_ID" to
    Public Sub SetWhere_Deposit_Item_ID_Equals(value As String)
        ' A zero value never adds a criterion. "0", "0.00" and "-0" all convert to 0 and fall
        ' through, so this setter cannot search for a zero Deposit_Item_ID. Nothing, blank and
        ' non-numeric text such as "abc" are dropped the same way, with no error.
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        ElseIf ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value))) _
     AndAlso (CType(value, Double) <> 0) Then
            ' The value goes in converted to Decimal, so "12.50" and "12.5" give the same
            ' criterion, 12.5D. This is the only path that adds anything; every other branch
            ' leaves m_DataQuery untouched.
            m_DataQuery.AddCriteria("Deposit_Item_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "Deposit_Item_ID" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "Deposit_Item_ID" to
    Public Sub SetWhere_Deposit_Item_ID_GreaterThan(value As String)
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        ElseIf ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value))) Then
            ' Unlike the Equals setter, zero passes here. "0" adds a criterion for Deposit_Item_ID
            ' greater than zero, while SetWhere_Deposit_Item_ID_Equals("0") adds nothing. The
            ' caller's string is passed as typed, with "Decimal" as its type name.
            m_DataQuery.AddCriteria("Deposit_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Adds the where statement that checks if the field "Deposit_Item_ID" is Null
    ''' </summary>
    ''' <remarks>
    ''' Note: testing for Null is not the same as testing for Nothing!</remarks>
    Public Sub SetWhere_Deposit_Item_ID_IsNull()
        ' Null and zero are different cases. SetWhere_Deposit_Item_ID_Equals skips "0", and this
        ' setter adds a null test that needs no value.
        m_DataQuery.AddCriteria("Deposit_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "Tax1_ID" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "Tax1_ID" to
    Public Sub SetWhere_Tax1_ID_Equals(value As String)
        ' The rule is the same as for Deposit_Item_ID. "0" and non-numeric text add nothing, so a
        ' zero Tax1_ID cannot be searched for with this setter.
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        ElseIf ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value))) _
     AndAlso (CType(value, Double) <> 0) Then
            ' "3" and "3.0" both go in as 3D.
            m_DataQuery.AddCriteria("Tax1_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "Tax1_ID" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "Tax1_ID" to
    Public Sub SetWhere_Tax1_ID_GreaterThan(value As String)
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        ElseIf ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value))) Then
            ' Zero is accepted here. "0" selects Tax1_ID above zero, which Equals cannot express.
            m_DataQuery.AddCriteria("Tax1_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Adds the where statement that checks if the field "Tax1_ID" is Null
    ''' </summary>
    ''' <remarks>
    ''' Note: testing for Null is not the same as testing for Nothing!</remarks>
    Public Sub SetWhere_Tax1_ID_IsNull()
        ' This always adds a criterion. The value setters for this column never produce a null
        ' test.
        m_DataQuery.AddCriteria("Tax1_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "Tax2_ID" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "Tax2_ID" to
    Public Sub SetWhere_Tax2_ID_Equals(value As String)
        ' Zero and non-numeric input are skipped without error. Only a nonzero number reaches the
        ' criterion.
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        ElseIf ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value))) _
     AndAlso (CType(value, Double) <> 0) Then
            ' The value is converted to Decimal before it is added. Text that passes IsNumeric and
            ' is nonzero is the only input that gets here.
            m_DataQuery.AddCriteria("Tax2_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "Tax2_ID" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "Tax2_ID" to
    Public Sub SetWhere_Tax2_ID_GreaterThan(value As String)
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        ElseIf ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value))) Then
            ' Zero passes this check, unlike SetWhere_Tax2_ID_Equals. The string is handed on as
            ' the caller gave it.
            m_DataQuery.AddCriteria("Tax2_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Adds the where statement that checks if the field "Tax2_ID" is Null
    ''' </summary>
    ''' <remarks>
    ''' Note: testing for Null is not the same as testing for Nothing!</remarks>
    Public Sub SetWhere_Tax2_ID_IsNull()
        m_DataQuery.AddCriteria("Tax2_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "Tax3_ID" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "Tax3_ID" to
    Public Sub SetWhere_Tax3_ID_Equals(value As String)
        ' Zero and non-numeric input are skipped without error, so "0" never narrows the query on
        ' Tax3_ID.
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        ElseIf ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value))) _
     AndAlso (CType(value, Double) <> 0) Then
            ' The value is converted to Decimal, so "7" and "7.00" give the same criterion.
            m_DataQuery.AddCriteria("Tax3_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "Tax3_ID" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "Tax3_ID" to
    Public Sub SetWhere_Tax3_ID_GreaterThan(value As String)
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        ElseIf ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value))) Then
            ' Zero passes this check. "0" selects Tax3_ID above zero.
            m_DataQuery.AddCriteria("Tax3_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Adds the where statement that checks if the field "Tax3_ID" is Null
    ''' </summary>
    ''' <remarks>
    ''' Note: testing for Null is not the same as testing for Nothing!</remarks>
    Public Sub SetWhere_Tax3_ID_IsNull()
        m_DataQuery.AddCriteria("Tax3_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "Deposit_Item_Name_TX" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "Deposit_Item_Name_TX" to
    Public Sub SetWhere_Deposit_Item_Name_TX_Equals(value As String)
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        Else
            ' No trailing True here. That flag is the only difference from
            ' SetWhere_Deposit_Item_Name_TX_EqualsNoCase.
            m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "Deposit_Item_Name_TX" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "Deposit_Item_Name_TX" to
    Public Sub SetWhere_Deposit_Item_Name_TX_Contains(value As String)
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        Else
            ' Contains, StartsWith, EndsWith and EqualsNoCase on this column all pass True. Plain
            ' Equals is the only string comparison here that omits it.
            m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "Deposit_Item_Name_TX" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "Deposit_Item_Name_TX" to
    Public Sub SetWhere_Deposit_Item_Name_TX_StartsWith(value As String)
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        Else
            m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "Deposit_Item_Name_TX" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "Deposit_Item_Name_TX" to
    Public Sub SetWhere_Deposit_Item_Name_TX_EndsWith(value As String)
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        Else
            m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "Deposit_Item_Name_TX" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "Deposit_Item_Name_TX" to
    Public Sub SetWhere_Deposit_Item_Name_TX_EqualsNoCase(value As String)
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        Else
            m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "Deposit_Item_Name_TX" to the given search value and takes into account the QueryOption
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "Deposit_Item_Name_TX" to
    ''' <param name="QueryOption"></param>
    ''' Specifies how to compare the column to the search value. Valid values are: C, E, SW, EW, ENC. Defaults to E
    Public Sub SetWhere_Deposit_Item_Name_TX(value As String, QueryOption As String)
        ' A blank value adds nothing whatever QueryOption is. A nonblank value with an unlisted
        ' option also adds nothing.
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
            'Queryoption option not valid with this empty string
        Else
            ' Only the first matching branch runs. A QueryOption of Nothing equals "" in Visual
            ' Basic and therefore takes the plain Equals branch.
            If (QueryOption = "C") Then m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", DataqueryOps.Contains, True) _
            Else If (QueryOption = "E") Or (QueryOption = "") Then m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", DataqueryOps._Equals) _
            Else If (QueryOption = "SW") Then m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", DataqueryOps.StartsWith, True) _
            Else If (QueryOption = "EW") Then m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", DataqueryOps.EndsWith, True) _
            Else If (QueryOption = "ENC") Or (QueryOption = "") Then m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds the where statement that checks if the field "Deposit_Item_Name_TX" is Null
    ''' </summary>
    ''' <remarks>
    ''' Note: testing for Null is not the same as testing for Nothing!</remarks>
    Public Sub SetWhere_Deposit_Item_Name_TX_IsNull()
        ' This always adds a criterion and takes no caller input.
        m_DataQuery.AddCriteria("Deposit_Item_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "Inventory_Qty_NR" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "Inventory_Qty_NR" to
    Public Sub SetWhere_Inventory_Qty_NR_Equals(value As String)
        ' An item with zero stock cannot be found with this setter, because "0" is skipped
        ' silently. SetWhere_Inventory_Qty_NR_GreaterThan("0") does accept zero.
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        ElseIf ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value))) _
     AndAlso (CType(value, Double) <> 0) Then
            ' The value is converted to Decimal. "5" and "5.000" give the same criterion, 5D.
            m_DataQuery.AddCriteria("Inventory_Qty_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "Inventory_Qty_NR" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "Inventory_Qty_NR" to
    Public Sub SetWhere_Inventory_Qty_NR_GreaterThan(value As String)
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        ElseIf ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value))) Then
            ' Zero is allowed here. Negative text such as "-2" also passes IsNumeric, so "-2"
            ' selects quantities above -2.
            m_DataQuery.AddCriteria("Inventory_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Adds the where statement that checks if the field "Inventory_Qty_NR" is Null
    ''' </summary>
    ''' <remarks>
    ''' Note: testing for Null is not the same as testing for Nothing!</remarks>
    Public Sub SetWhere_Inventory_Qty_NR_IsNull()
        ' Rows with no Inventory_Qty_NR differ from rows holding zero. Neither the Equals setter
        ' nor this one matches a stored zero.
        m_DataQuery.AddCriteria("Inventory_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "Average_Margin_Cost_NR" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "Average_Margin_Cost_NR" to
    Public Sub SetWhere_Average_Margin_Cost_NR_Equals(value As String)
        ' Each value is tested through Double before the Decimal conversion. "0.001" is nonzero
        ' and goes in as 0.001D, while "0.000" is skipped.
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        ElseIf ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value))) _
     AndAlso (CType(value, Double) <> 0) Then
            ' Only nonzero numeric text reaches this line, converted to Decimal.
            m_DataQuery.AddCriteria("Average_Margin_Cost_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "Average_Margin_Cost_NR" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "Average_Margin_Cost_NR" to
    Public Sub SetWhere_Average_Margin_Cost_NR_GreaterThan(value As String)
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        ElseIf ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value))) Then
            ' Zero passes here, unlike the Equals setter, so "0" selects costs above zero.
            m_DataQuery.AddCriteria("Average_Margin_Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Adds the where statement that checks if the field "Average_Margin_Cost_NR" is Null
    ''' </summary>
    ''' <remarks>
    ''' Note: testing for Null is not the same as testing for Nothing!</remarks>
    Public Sub SetWhere_Average_Margin_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Average_Margin_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "Catalog_Margin_Cost_NR" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "Catalog_Margin_Cost_NR" to
    Public Sub SetWhere_Catalog_Margin_Cost_NR_Equals(value As String)
        ' The rule is the same as for Average_Margin_Cost_NR. Zero, blank and non-numeric input
        ' add nothing.
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        ElseIf ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value))) _
     AndAlso (CType(value, Double) <> 0) Then
            ' The value is converted to Decimal, so "1.5" goes in as 1.5D.
            m_DataQuery.AddCriteria("Catalog_Margin_Cost_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "Catalog_Margin_Cost_NR" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "Catalog_Margin_Cost_NR" to
    Public Sub SetWhere_Catalog_Margin_Cost_NR_GreaterThan(value As String)
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        ElseIf ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value))) Then
            ' Zero passes this check, and the string is handed on unconverted.
            m_DataQuery.AddCriteria("Catalog_Margin_Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Adds the where statement that checks if the field "Catalog_Margin_Cost_NR" is Null
    ''' </summary>
    ''' <remarks>
    ''' Note: testing for Null is not the same as testing for Nothing!</remarks>
    Public Sub SetWhere_Catalog_Margin_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Catalog_Margin_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "Discontinued_YN" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "Discontinued_YN" to
    Public Sub SetWhere_Discontinued_YN_Equals(value As String)
        ' The flag is compared as text; no conversion to Boolean happens here. "Y" and "y" are
        ' separate values for this setter, while EqualsNoCase passes True.
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        Else
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "Discontinued_YN" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "Discontinued_YN" to
    Public Sub SetWhere_Discontinued_YN_Contains(value As String)
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        Else
            ' Contains on a one-value flag still adds a text criterion. Any nonblank text is
            ' accepted, not only the flag values.
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "Discontinued_YN" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "Discontinued_YN" to
    Public Sub SetWhere_Discontinued_YN_StartsWith(value As String)
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        Else
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "Discontinued_YN" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "Discontinued_YN" to
    Public Sub SetWhere_Discontinued_YN_EndsWith(value As String)
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        Else
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "Discontinued_YN" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "Discontinued_YN" to
    Public Sub SetWhere_Discontinued_YN_EqualsNoCase(value As String)
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        Else
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "Discontinued_YN" to the given search value and takes into account the QueryOption
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "Discontinued_YN" to
    ''' <param name="QueryOption"></param>
    ''' Specifies how to compare the column to the search value. Valid values are: C, E, SW, EW, ENC. Defaults to E
    Public Sub SetWhere_Discontinued_YN(value As String, QueryOption As String)
        ' A blank value is ignored before QueryOption is looked at.
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
            'Queryoption option not valid with this empty string
        Else
            ' Only the first matching option runs. Nothing and "" both take the "E" branch, and
            ' unlisted codes add nothing.
            If (QueryOption = "C") Then m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.Contains, True) _
            Else If (QueryOption = "E") Or (QueryOption = "") Then m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals) _
            Else If (QueryOption = "SW") Then m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.StartsWith, True) _
            Else If (QueryOption = "EW") Then m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.EndsWith, True) _
            Else If (QueryOption = "ENC") Or (QueryOption = "") Then m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds the where statement that checks if the field "Discontinued_YN" is Null
    ''' </summary>
    ''' <remarks>
    ''' Note: testing for Null is not the same as testing for Nothing!</remarks>
    Public Sub SetWhere_Discontinued_YN_IsNull()
        ' This always adds a criterion and needs no caller value.
        m_DataQuery.AddCriteria("Discontinued_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "TransmitToScale_YN" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "TransmitToScale_YN" to
    Public Sub SetWhere_TransmitToScale_YN_Equals(value As String)
        ' Blank or Nothing input adds no criterion. Any other text, not only a single flag letter,
        ' is passed through unchanged.
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        Else
            ' No trailing True here, unlike SetWhere_TransmitToScale_YN_EqualsNoCase.
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "TransmitToScale_YN" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "TransmitToScale_YN" to
    Public Sub SetWhere_TransmitToScale_YN_Contains(value As String)
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        Else
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "TransmitToScale_YN" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "TransmitToScale_YN" to
    Public Sub SetWhere_TransmitToScale_YN_StartsWith(value As String)
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        Else
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "TransmitToScale_YN" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "TransmitToScale_YN" to
    Public Sub SetWhere_TransmitToScale_YN_EndsWith(value As String)
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        Else
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "TransmitToScale_YN" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "TransmitToScale_YN" to
    Public Sub SetWhere_TransmitToScale_YN_EqualsNoCase(value As String)
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        Else
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "TransmitToScale_YN" to the given search value and takes into account the QueryOption
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "TransmitToScale_YN" to
    ''' <param name="QueryOption"></param>
    ''' Specifies how to compare the column to the search value. Valid values are: C, E, SW, EW, ENC. Defaults to E
    Public Sub SetWhere_TransmitToScale_YN(value As String, QueryOption As String)
        ' A blank value is ignored whatever the option. An unlisted QueryOption also adds nothing.
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
            'Queryoption option not valid with this empty string
        Else
            ' Only the first matching branch runs. Nothing and "" both take the plain Equals form.
            If (QueryOption = "C") Then m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.Contains, True) _
            Else If (QueryOption = "E") Or (QueryOption = "") Then m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals) _
            Else If (QueryOption = "SW") Then m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.StartsWith, True) _
            Else If (QueryOption = "EW") Then m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.EndsWith, True) _
            Else If (QueryOption = "ENC") Or (QueryOption = "") Then m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds the where statement that checks if the field "TransmitToScale_YN" is Null
    ''' </summary>
    ''' <remarks>
    ''' Note: testing for Null is not the same as testing for Nothing!</remarks>
    Public Sub SetWhere_TransmitToScale_YN_IsNull()
        ' This always adds a criterion, once per call.
        m_DataQuery.AddCriteria("TransmitToScale_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "CalculateQtyFromPrice_YN" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "CalculateQtyFromPrice_YN" to
    Public Sub SetWhere_CalculateQtyFromPrice_YN_Equals(value As String)
        ' Blank or Nothing input adds no criterion, and the untrimmed text is what gets compared.
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        Else
            ' The only difference from the EqualsNoCase setter is the missing trailing True.
            m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "CalculateQtyFromPrice_YN" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "CalculateQtyFromPrice_YN" to
    Public Sub SetWhere_CalculateQtyFromPrice_YN_Contains(value As String)
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        Else
            m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "CalculateQtyFromPrice_YN" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "CalculateQtyFromPrice_YN" to
    Public Sub SetWhere_CalculateQtyFromPrice_YN_StartsWith(value As String)
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        Else
            m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "CalculateQtyFromPrice_YN" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "CalculateQtyFromPrice_YN" to
    Public Sub SetWhere_CalculateQtyFromPrice_YN_EndsWith(value As String)
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        Else
            m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "CalculateQtyFromPrice_YN" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "CalculateQtyFromPrice_YN" to
    Public Sub SetWhere_CalculateQtyFromPrice_YN_EqualsNoCase(value As String)
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        Else
            m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "CalculateQtyFromPrice_YN" to the given search value and takes into account the QueryOption
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "CalculateQtyFromPrice_YN" to
    ''' <param name="QueryOption"></param>
    ''' Specifies how to compare the column to the search value. Valid values are: C, E, SW, EW, ENC. Defaults to E
    Public Sub SetWhere_CalculateQtyFromPrice_YN(value As String, QueryOption As String)
        ' A blank value is ignored before QueryOption is looked at.
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
            'Queryoption option not valid with this empty string
        Else
            ' Only the first matching branch runs. Nothing and "" both take the plain Equals form,
            ' and unlisted codes add nothing.
            If (QueryOption = "C") Then m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.Contains, True) _
            Else If (QueryOption = "E") Or (QueryOption = "") Then m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals) _
            Else If (QueryOption = "SW") Then m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.StartsWith, True) _
            Else If (QueryOption = "EW") Then m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.EndsWith, True) _
            Else If (QueryOption = "ENC") Or (QueryOption = "") Then m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds the where statement that checks if the field "CalculateQtyFromPrice_YN" is Null
    ''' </summary>
    ''' <remarks>
    ''' Note: testing for Null is not the same as testing for Nothing!</remarks>
    Public Sub SetWhere_CalculateQtyFromPrice_YN_IsNull()
        m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "SendSpecialPrices_YN" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "SendSpecialPrices_YN" to
    Public Sub SetWhere_SendSpecialPrices_YN_Equals(value As String)
        ' Blank or Nothing input adds no criterion. Nonblank text goes through without being
        ' trimmed.
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        Else
            ' No trailing True here, unlike SetWhere_SendSpecialPrices_YN_EqualsNoCase.
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "SendSpecialPrices_YN" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "SendSpecialPrices_YN" to
    Public Sub SetWhere_SendSpecialPrices_YN_Contains(value As String)
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        Else
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "SendSpecialPrices_YN" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "SendSpecialPrices_YN" to
    Public Sub SetWhere_SendSpecialPrices_YN_StartsWith(value As String)
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        Else
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "SendSpecialPrices_YN" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "SendSpecialPrices_YN" to
    Public Sub SetWhere_SendSpecialPrices_YN_EndsWith(value As String)
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        Else
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "SendSpecialPrices_YN" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "SendSpecialPrices_YN" to
    Public Sub SetWhere_SendSpecialPrices_YN_EqualsNoCase(value As String)
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        Else
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "SendSpecialPrices_YN" to the given search value and takes into account the QueryOption
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "SendSpecialPrices_YN" to
    ''' <param name="QueryOption"></param>
    ''' Specifies how to compare the column to the search value. Valid values are: C, E, SW, EW, ENC. Defaults to E
    Public Sub SetWhere_SendSpecialPrices_YN(value As String, QueryOption As String)
        ' A blank value is ignored whatever QueryOption holds.
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
            'Queryoption option not valid with this empty string
        Else
            ' Only the first matching branch runs. Nothing equals "" in Visual Basic, so both take
            ' the plain Equals form.
            If (QueryOption = "C") Then m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.Contains, True) _
            Else If (QueryOption = "E") Or (QueryOption = "") Then m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals) _
            Else If (QueryOption = "SW") Then m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.StartsWith, True) _
            Else If (QueryOption = "EW") Then m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.EndsWith, True) _
            Else If (QueryOption = "ENC") Or (QueryOption = "") Then m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds the where statement that checks if the field "SendSpecialPrices_YN" is Null
    ''' </summary>
    ''' <remarks>
    ''' Note: testing for Null is not the same as testing for Nothing!</remarks>
    Public Sub SetWhere_SendSpecialPrices_YN_IsNull()
        ' This always adds a criterion and takes no caller input.
        m_DataQuery.AddCriteria("SendSpecialPrices_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "PLU_TX" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "PLU_TX" to
    Public Sub SetWhere_PLU_TX_Equals(value As String)
        ' The PLU is compared as text with no numeric conversion. "0042" and "42" are therefore
        ' different search values.
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        Else
            ' No trailing True here. That flag is the only difference from
            ' SetWhere_PLU_TX_EqualsNoCase.
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "PLU_TX" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "PLU_TX" to
    Public Sub SetWhere_PLU_TX_Contains(value As String)
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        Else
            ' The untrimmed value is used, so a trailing space typed by the caller becomes part of
            ' the Contains text.
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "PLU_TX" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "PLU_TX" to
    Public Sub SetWhere_PLU_TX_StartsWith(value As String)
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        Else
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "PLU_TX" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "PLU_TX" to
    Public Sub SetWhere_PLU_TX_EndsWith(value As String)
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        Else
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds the where statement that compares the field "PLU_TX" to the given search value
    ''' </summary>
    ''' <param name="value"></param>
    ''' The value to compare the column "PLU_TX" to
    Public Sub SetWhere_PLU_TX_EqualsNoCase(value As String)
        If (value Is Nothing) Then
        ElseIf (String.IsNullOrEmpty(value.Trim())) Then
        Else
            ' This is the same column and operator as SetWhere_PLU_TX_Equals, plus the trailing
            ' True.
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

End Class
