' Adds filter conditions for item columns to the shared m_DataQuery, one call per condition. Each
' setter first checks its input, then calls AddCriteria with the column name, the value, a type
' tag ("String" or "Decimal"), an operator and, for some operators, a trailing True argument.
' Criteria accumulate in m_DataQuery: every successful call adds one more, none is replaced or
' removed, and the order of calls is the order in which they are added. Blank input, and for
' numeric equality a zero value, returns without touching m_DataQuery, so an empty search field
' adds no filter. The multi-option setters choose an operator from a short code; the
' single-operator setters each fix one of those choices.
Imports GalriVik
Partial Public Class V_ItemQueryHelper
    Inherits BaseQueryHelper



    ''' <summary>
    ''' Chooses an operator from a short code. "C" means Contains, "E" or empty means plain equals,
    ''' "SW" means StartsWith, "EW" means EndsWith, and "ENC" means equals with the trailing True
    ''' argument. Any other code, such as "X", adds nothing. In VB, comparing a string that is
    ''' Nothing with = treats it as "", so a QueryOption of Nothing takes the "E" branch.
    ''' </summary>
    Public Sub SetWhere_Web_Desc_TX(value As String, QueryOption As String)

        ' The guard returns for Nothing, "" or whitespace only. Trim is used only in this test, so
        ' "  Red" is passed on to AddCriteria with its leading spaces intact. The Nothing test
        ' comes first under OrElse, so Trim is never called on Nothing.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        If QueryOption = "C" Then
            ' Contains, StartsWith, EndsWith and ENC pass True as the fifth argument. Only the
            ' plain "E" call leaves it out.
            m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' This test runs before the ENC branch, so an empty QueryOption always produces equals
            ' without the trailing True argument. For example, ("Blue", "") gives _Equals on
            ' Web_Desc_TX with no fifth argument.
            m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Web_Desc_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub


    ''' <summary>
    ''' When the list has at least one entry, this builds a DataQueryCriteria for an InQuery match,
    ''' using the caller's strings as its static values. An empty list builds nothing. The list must
    ''' not be Nothing, because reading Count on Nothing throws NullReferenceException.
    ''' </summary>
    Public Sub SetWhere_Web_Desc_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            ' A new criteria object comes from the shared DataQuery.NewQueryCriteria factory, not
            ' from m_DataQuery.
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Web_Desc_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Web_Desc_TX_IsNull()
        ' IS NULL needs no operand, so String.Empty is only a placeholder value. The "String" tag
        ' matches the one this column's other setters use.
        m_DataQuery.AddCriteria("Web_Desc_TX", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Web_Desc_TX_IsNotNull()
        ' This mirrors the IsNull setter above, with the same placeholder value, and differs only
        ' in the operator.
        m_DataQuery.AddCriteria("Web_Desc_TX", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

    ''' <summary>
    ''' Each single-operator setter for Depreciation_Item_YN repeats one branch of
    ''' SetWhere_Depreciation_Item_YN and uses the same blank guard. A blank value adds nothing.
    ''' </summary>
    Public Sub SetWhere_Depreciation_Item_YN_Equals(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Depreciation_Item_YN", value, "String", DataqueryOps._Equals)

    End Sub

    Public Sub SetWhere_Depreciation_Item_YN_Contains(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Depreciation_Item_YN", value, "String", DataqueryOps.Contains, True)

    End Sub

    Public Sub SetWhere_Depreciation_Item_YN_StartsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Depreciation_Item_YN", value, "String", DataqueryOps.StartsWith, True)

    End Sub

    Public Sub SetWhere_Depreciation_Item_YN_EndsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Depreciation_Item_YN", value, "String", DataqueryOps.EndsWith, True)

    End Sub

    ''' <summary>
    ''' The only difference from the Equals setter is the trailing True argument passed to
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Depreciation_Item_YN_EqualsNoCase(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Depreciation_Item_YN", value, "String", DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' The dispatch follows the same rules as SetWhere_Web_Desc_TX. For example, ("Y", "SW") adds
    ''' StartsWith with True, ("Y", "") adds plain _Equals, and ("Y", "ENC") adds _Equals with True.
    ''' </summary>
    Public Sub SetWhere_Depreciation_Item_YN(value As String, QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Depreciation_Item_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Depreciation_Item_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Depreciation_Item_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Depreciation_Item_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Depreciation_Item_YN", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub


    ''' <summary>
    ''' This follows the same pattern as the other list setters: nothing is built for an empty list,
    ''' and a list of Nothing throws when Count is read.
    ''' </summary>
    Public Sub SetWhere_Depreciation_Item_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Depreciation_Item_YN"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Depreciation_Item_YN_IsNull()
        ' String.Empty is a placeholder, because the null test uses no value.
        m_DataQuery.AddCriteria("Depreciation_Item_YN", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Depreciation_Item_YN_IsNotNull()
        m_DataQuery.AddCriteria("Depreciation_Item_YN", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

    ''' <summary>
    ''' Each Force_Shelf_Life_YN setter below fixes one operator. The value is passed through
    ''' exactly as given, so "y" and "Y" reach AddCriteria unchanged.
    ''' </summary>
    Public Sub SetWhere_Force_Shelf_Life_YN_Equals(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps._Equals)

    End Sub

    Public Sub SetWhere_Force_Shelf_Life_YN_Contains(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps.Contains, True)

    End Sub

    Public Sub SetWhere_Force_Shelf_Life_YN_StartsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps.StartsWith, True)

    End Sub

    Public Sub SetWhere_Force_Shelf_Life_YN_EndsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps.EndsWith, True)

    End Sub

    ''' <summary>
    ''' As with the other columns, EqualsNoCase differs from Equals only by the trailing True
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_Force_Shelf_Life_YN_EqualsNoCase(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' An unrecognised QueryOption falls through every branch and leaves m_DataQuery unchanged
    ''' without an error. For example, "GT" adds no filter on this text column.
    ''' </summary>
    Public Sub SetWhere_Force_Shelf_Life_YN(value As String, QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub


    ''' <summary>
    ''' The values go into StaticInValues as strings, with no check or conversion of each entry.
    ''' </summary>
    Public Sub SetWhere_Force_Shelf_Life_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Force_Shelf_Life_YN"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' The null checks skip the blank guard entirely, so each call adds a criterion
    ''' unconditionally.
    ''' </summary>
    Public Sub SetWhere_Force_Shelf_Life_YN_IsNull()
        m_DataQuery.AddCriteria("Force_Shelf_Life_YN", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Force_Shelf_Life_YN_IsNotNull()
        m_DataQuery.AddCriteria("Force_Shelf_Life_YN", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

    ''' <summary>
    ''' The Force_Product_Life_YN setters repeat the Force_Shelf_Life_YN pattern for a different
    ''' column. The Contains, StartsWith, EndsWith and EqualsNoCase forms pass True.
    ''' </summary>
    Public Sub SetWhere_Force_Product_Life_YN_Equals(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps._Equals)

    End Sub

    Public Sub SetWhere_Force_Product_Life_YN_Contains(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps.Contains, True)

    End Sub

    Public Sub SetWhere_Force_Product_Life_YN_StartsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps.StartsWith, True)

    End Sub

    Public Sub SetWhere_Force_Product_Life_YN_EndsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps.EndsWith, True)

    End Sub

    Public Sub SetWhere_Force_Product_Life_YN_EqualsNoCase(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' This applies the same code table as the other dispatch setters. A QueryOption of "c" in
    ''' lower case matches no branch, because the comparisons are case-sensitive under the default
    ''' Option Compare Binary.
    ''' </summary>
    Public Sub SetWhere_Force_Product_Life_YN(value As String, QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub


    ''' <summary>
    ''' The list is used only when Count &gt; 0. This avoids building an InQuery criteria with an
    ''' empty set of values.
    ''' </summary>
    Public Sub SetWhere_Force_Product_Life_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Force_Product_Life_YN"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Force_Product_Life_YN_IsNull()
        m_DataQuery.AddCriteria("Force_Product_Life_YN", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Force_Product_Life_YN_IsNotNull()
        m_DataQuery.AddCriteria("Force_Product_Life_YN", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

    ''' <summary>
    ''' Tax_Category_Code_ID is numeric, so its setters use the "Decimal" type tag and offer Equals,
    ''' GreaterThan, list and null checks instead of the text operators.
    ''' </summary>
    Public Sub SetWhere_Tax_Category_Code_ID_Equals(value As String)

        ' This rejects Nothing, blank, non-numeric and zero values. "abc" fails IsNumeric, and
        ' OrElse stops before CDbl, so no conversion error is raised. "0" and "0.00" pass
        ' IsNumeric but CDbl gives 0, so an equality filter on zero is never added.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return

        ' The string is converted with CDec before it is passed. For example, "12.50" arrives as
        ' the Decimal 12.5.
        m_DataQuery.AddCriteria("Tax_Category_Code_ID", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub

    Public Sub SetWhere_Tax_Category_Code_ID_GreaterThan(value As String)

        ' There is no zero test here, so "0" adds Tax_Category_Code_ID > 0. Only blank and
        ' non-numeric input are skipped.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) Then Return

        ' Unlike Equals, this passes the original string rather than a CDec result, and tags it
        ' "Decimal".
        m_DataQuery.AddCriteria("Tax_Category_Code_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Unlike the Equals setter, these entries are not checked with IsNumeric. Strings such as "7"
    ''' or "x" are stored exactly as given.
    ''' </summary>
    Public Sub SetWhere_Tax_Category_Code_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Tax_Category_Code_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Tax_Category_Code_ID_IsNull()
        ' The placeholder String.Empty is paired with the "Decimal" tag, because the null test on
        ' this numeric column ignores the value.
        m_DataQuery.AddCriteria("Tax_Category_Code_ID", String.Empty, "Decimal", DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Tax_Category_Code_ID_IsNotNull()
        m_DataQuery.AddCriteria("Tax_Category_Code_ID", String.Empty, "Decimal", DataqueryOps.IsNotNULL)
    End Sub

    ''' <summary>
    ''' The Ref_Tax_CD setters are text setters with the same blank guard. Each one adds at most one
    ''' criterion per call.
    ''' </summary>
    Public Sub SetWhere_Ref_Tax_CD_Equals(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Ref_Tax_CD", value, "String", DataqueryOps._Equals)

    End Sub

    Public Sub SetWhere_Ref_Tax_CD_Contains(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Ref_Tax_CD", value, "String", DataqueryOps.Contains, True)

    End Sub

    Public Sub SetWhere_Ref_Tax_CD_StartsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Ref_Tax_CD", value, "String", DataqueryOps.StartsWith, True)

    End Sub

    Public Sub SetWhere_Ref_Tax_CD_EndsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Ref_Tax_CD", value, "String", DataqueryOps.EndsWith, True)

    End Sub

    Public Sub SetWhere_Ref_Tax_CD_EqualsNoCase(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Ref_Tax_CD", value, "String", DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' This applies the same code table to Ref_Tax_CD. For example, ("TX", "EW") adds EndsWith with
    ''' True, and ("TX", "E") adds plain _Equals.
    ''' </summary>
    Public Sub SetWhere_Ref_Tax_CD(value As String, QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ref_Tax_CD", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ref_Tax_CD", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ref_Tax_CD", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ref_Tax_CD", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ref_Tax_CD", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub


    ''' <summary>
    ''' The list setter reads Count, so an empty list skips construction and Nothing throws
    ''' NullReferenceException.
    ''' </summary>
    Public Sub SetWhere_Ref_Tax_CD_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Ref_Tax_CD"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Ref_Tax_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Tax_CD", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Ref_Tax_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Tax_CD", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

    ''' <summary>
    ''' The Code_Name_TX setters follow the same text pattern. A value made only of spaces, such as
    ''' "   ", is treated as blank and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Code_Name_TX_Equals(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Code_Name_TX", value, "String", DataqueryOps._Equals)

    End Sub

    Public Sub SetWhere_Code_Name_TX_Contains(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Code_Name_TX", value, "String", DataqueryOps.Contains, True)

    End Sub

    Public Sub SetWhere_Code_Name_TX_StartsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Code_Name_TX", value, "String", DataqueryOps.StartsWith, True)

    End Sub

    Public Sub SetWhere_Code_Name_TX_EndsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Code_Name_TX", value, "String", DataqueryOps.EndsWith, True)

    End Sub

    Public Sub SetWhere_Code_Name_TX_EqualsNoCase(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Code_Name_TX", value, "String", DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Only the first matching branch runs, so one call adds at most one criterion, even for codes
    ''' tested twice such as an empty string.
    ''' </summary>
    Public Sub SetWhere_Code_Name_TX(value As String, QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Code_Name_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Code_Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Code_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Code_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Code_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub


    ''' <summary>
    ''' The criteria is given the column name Code_Name_TX and the InQuery operator before the list
    ''' is set.
    ''' </summary>
    Public Sub SetWhere_Code_Name_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Code_Name_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' These calls add a criterion unconditionally, so calling IsNull and IsNotNull together adds
    ''' both conditions.
    ''' </summary>
    Public Sub SetWhere_Code_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Code_Name_TX", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Code_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Code_Name_TX", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

    ''' <summary>
    ''' The Dont_Send_Nutrifacts_YN setters use the same text pattern and guard. The value is passed
    ''' as given, without trimming or changing its case.
    ''' </summary>
    Public Sub SetWhere_Dont_Send_Nutrifacts_YN_Equals(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", DataqueryOps._Equals)

    End Sub

    Public Sub SetWhere_Dont_Send_Nutrifacts_YN_Contains(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", DataqueryOps.Contains, True)

    End Sub

    Public Sub SetWhere_Dont_Send_Nutrifacts_YN_StartsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", DataqueryOps.StartsWith, True)

    End Sub

    Public Sub SetWhere_Dont_Send_Nutrifacts_YN_EndsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", DataqueryOps.EndsWith, True)

    End Sub

    Public Sub SetWhere_Dont_Send_Nutrifacts_YN_EqualsNoCase(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' This applies the same code table. For example, ("N", "C") adds Contains with True, and ("N",
    ''' "ENC") adds _Equals with True.
    ''' </summary>
    Public Sub SetWhere_Dont_Send_Nutrifacts_YN(value As String, QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub


    ''' <summary>
    ''' As with the other list setters, an empty list builds nothing and Nothing throws on Count.
    ''' </summary>
    Public Sub SetWhere_Dont_Send_Nutrifacts_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Dont_Send_Nutrifacts_YN"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Dont_Send_Nutrifacts_YN_IsNull()
        m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub

    ''' <summary>
    ''' No guard applies, so every call adds one IS NOT NULL criterion.
    ''' </summary>
    Public Sub SetWhere_Dont_Send_Nutrifacts_YN_IsNotNull()
        m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub

    ''' <summary>
    ''' Store_Catalog_ID is a numeric column that uses the same Equals, GreaterThan, list and null
    ''' setters as Tax_Category_Code_ID.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_Equals(value As String)

        ' The same guard applies as for Tax_Category_Code_ID. "0" and "0.0" are dropped because
        ' CDbl returns 0, and "abc" stops at IsNumeric before any conversion.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return

        ' CDec turns the accepted string into a Decimal. For example, " 42 " passes IsNumeric and
        ' arrives as 42.
        m_DataQuery.AddCriteria("Store_Catalog_ID", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub

    Public Sub SetWhere_Store_Catalog_ID_GreaterThan(value As String)

        ' There is no zero check, so "0" adds Store_Catalog_ID > 0, which the Equals setter would
        ' refuse.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) Then Return

        ' The raw string is passed with the "Decimal" tag, without the CDec conversion the Equals
        ' setter performs.
        m_DataQuery.AddCriteria("Store_Catalog_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' The list entries are kept as strings and, unlike in the Equals setter, are not checked as
    ''' numbers.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Store_Catalog_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Store_Catalog_ID_IsNull()
        ' For the null test on this numeric column, String.Empty is only a placeholder paired with
        ' the "Decimal" tag.
        m_DataQuery.AddCriteria("Store_Catalog_ID", String.Empty, "Decimal", DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Store_Catalog_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_Catalog_ID", String.Empty, "Decimal", DataqueryOps.IsNotNULL)
    End Sub

End Class
