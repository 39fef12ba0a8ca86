' Turns search inputs into WHERE criteria for the item price check query, all added to the query
' object held in m_DataQuery that the class inherits through BaseQueryHelper. Text columns get a
' setter per match mode plus a dispatcher keyed by a short option code, the two amount columns get
' numeric equality and greater-than, the two date columns get equality, range, truncated-date and
' before/after tests, and every column gets IsNull and IsNotNull. Nothing here removes or replaces
' a criterion, so calling several setters, or one setter twice, stacks the conditions on the same
' query. Blank, unparseable or zero input is skipped without raising, so an empty search field
' leaves its column unfiltered.
Imports GalriVik

Partial Public Class V_ItemPriceCheckQueryHelper
    Inherits BaseQueryHelper


#Region " Where Definitions "

    ''' <summary>
    ''' Chooses the Color operator from QueryOption: C for contains, E or empty for plain equals, SW
    ''' for starts-with, EW for ends-with, ENC for equals with the trailing True flag. Any other
    ''' code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Color(value As String, QueryOption As String)
        ' Whitespace-only input counts as blank and adds no filter, but the check trims only a
        ' copy, so a value of "  Red " is passed on with its spaces.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the criteria object returned by DataQuery.NewQueryCriteria with colname Color, the
    ''' InQuery operator and the caller's list as its static IN values.
    ''' </summary>
    Public Sub SetWhere_Color_IN_List(values As List(Of String))
        ' An empty list sets nothing. values must not be Nothing, since Count is read without a
        ' check.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteria.colname = "Color"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' String.Empty only fills AddCriteria's value slot, since a null test takes no comparison
    ''' value from the caller.
    ''' </summary>
    Public Sub SetWhere_Color_IsNull()
        m_DataQuery.AddCriteria("Color", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Color_IsNotNull()
        m_DataQuery.AddCriteria("Color", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The fixed-mode ItemType setters share the dispatcher's non-blank rule. Equals passes no
    ''' trailing flag, while Contains, StartsWith, EndsWith and EqualsNoCase pass True.
    ''' </summary>
    Public Sub SetWhere_ItemType_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_ItemType_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_ItemType_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_ItemType_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_ItemType_Equals only by the trailing True argument, the same flag the
    ''' partial-match setters pass.
    ''' </summary>
    Public Sub SetWhere_ItemType_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch as SetWhere_Color, so SetWhere_ItemType(v, "SW") adds exactly the criterion
    ''' SetWhere_ItemType_StartsWith(v) adds. An empty or Nothing QueryOption gives the equals
    ''' without the trailing flag.
    ''' </summary>
    Public Sub SetWhere_ItemType(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds an InQuery criteria for ItemType from the list. An empty list sets nothing, and a
    ''' Nothing list fails on Count.
    ''' </summary>
    Public Sub SetWhere_ItemType_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteria.colname = "ItemType"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' The null tests need no input, so they add a criterion on every call.
    ''' </summary>
    Public Sub SetWhere_ItemType_IsNull()
        m_DataQuery.AddCriteria("ItemType", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_ItemType_IsNotNull()
        m_DataQuery.AddCriteria("ItemType", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Dept setters follow the same pattern as ItemType: input that trims to empty is ignored, and
    ''' only Equals omits the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Dept_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Dept_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Dept_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Dept_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equals with the trailing True flag, which is what SetWhere_Dept chooses for option code ENC.
    ''' </summary>
    Public Sub SetWhere_Dept_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Tests codes in the order C, E/empty, SW, EW, ENC. The first match wins, and unknown codes
    ''' add no Dept filter.
    ''' </summary>
    Public Sub SetWhere_Dept(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets colname Dept, operator InQuery and the list on a criteria from
    ''' DataQuery.NewQueryCriteria. An empty list sets nothing.
    ''' </summary>
    Public Sub SetWhere_Dept_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteria.colname = "Dept"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' String.Empty stands in for the value that a null test does not use.
    ''' </summary>
    Public Sub SetWhere_Dept_IsNull()
        m_DataQuery.AddCriteria("Dept", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Dept_IsNotNull()
        m_DataQuery.AddCriteria("Dept", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Category fixed-mode setters skip Nothing, empty and whitespace-only input. The untrimmed
    ''' value is what gets compared.
    ''' </summary>
    Public Sub SetWhere_Category_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Category_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Category_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Category_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Only the trailing True argument separates this from SetWhere_Category_Equals.
    ''' </summary>
    Public Sub SetWhere_Category_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Maps option codes the same way as the other text dispatchers. For example, ("Shoes", "EW")
    ''' adds an EndsWith criterion on Category with the True flag.
    ''' </summary>
    Public Sub SetWhere_Category(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each call sets up its own InQuery criteria for Category. An empty list sets nothing, and a
    ''' Nothing list fails on Count.
    ''' </summary>
    Public Sub SetWhere_Category_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteria.colname = "Category"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test unconditionally, even if other Category criteria already exist.
    ''' </summary>
    Public Sub SetWhere_Category_IsNull()
        m_DataQuery.AddCriteria("Category", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Category_IsNotNull()
        m_DataQuery.AddCriteria("Category", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Sub_Category is matched under the same rules as the other text columns. Blank input adds
    ''' nothing, and partial matches carry the True flag.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Sub_Category_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Sub_Category_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Sub_Category_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equals plus the trailing True flag, the variant the dispatcher picks for code ENC.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' An empty or Nothing QueryOption always takes the E branch, so reaching the flagged equals
    ''' requires passing "ENC" explicitly.
    ''' </summary>
    Public Sub SetWhere_Sub_Category(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list. A list with zero entries sets nothing, and any other list
    ''' becomes the static IN values for Sub_Category.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteria.colname = "Sub_Category"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' String.Empty with type String fills the unused value argument of the null test.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_IsNull()
        m_DataQuery.AddCriteria("Sub_Category", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Sub_Category_IsNotNull()
        m_DataQuery.AddCriteria("Sub_Category", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Requires text that IsNumeric accepts, then converts it with CDec, so "12.50" is added as the
    ''' Decimal 12.50.
    ''' </summary>
    Public Sub SetWhere_Reg_Price_NR_Equals(value As String)
        ' CDbl is used only for the zero test. Any value that evaluates to zero, such as "0" or
        ' "0.00", is treated like blank input and adds no filter.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Reg_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals setter, this accepts zero, so "0" adds Reg_Price_NR &gt; 0. The value is
    ''' handed over as the original string together with the type name Decimal.
    ''' </summary>
    Public Sub SetWhere_Reg_Price_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The IN values are kept as the caller's strings. No IsNumeric or CDec check is applied to the
    ''' list.
    ''' </summary>
    Public Sub SetWhere_Reg_Price_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteria.colname = "Reg_Price_NR"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' The null test on Reg_Price_NR passes type Decimal with String.Empty as the unused value.
    ''' </summary>
    Public Sub SetWhere_Reg_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Reg_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Reg_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same rule as the Reg_Price_NR equality: numeric, non-blank and non-zero input only,
    ''' converted with CDec. For example, "5" adds Amnt_NR = 5 and "0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts any IsNumeric text including zero, and passes it as a string tagged Decimal.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Builds an InQuery criteria for Amnt_NR from the string list. An empty list sets nothing.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteria.colname = "Amnt_NR"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test on every call, since there is no input to validate.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' IsDate must accept the text before CDate converts it by the current culture's date rules.
    ''' TruncDate is not set here, unlike the DateTrunc setter.
    ''' </summary>
    Public Sub SetWhere_PriceChange_DT_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("PriceChange_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The two-argument overload defaults TruncDateField to True.
    ''' </summary>
    Public Sub SetWhere_PriceChange_DT_Range(StartValue As String, EndValue As String)
        SetWhere_PriceChange_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' StartValue must be non-blank and a valid date. EndValue decides the shape: when both parse,
    ''' a Between criteria from start to end is set. When EndValue is Nothing, blank or not a date,
    ''' the method falls back to equality on the start date. When StartValue does not parse, nothing
    ''' is set, even if EndValue is valid.
    ''' </summary>
    Public Sub SetWhere_PriceChange_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                criteria.colname = "PriceChange_DT"
                criteria.value = CType(StartValue, Date)
                criteria.Endvalue = CType(EndValue, Date)
                criteria.op = DataqueryOps.Between
                ' Passes the caller's TruncDateField through, so the two-argument overload
                ' truncates by default.
                criteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                criteria.colname = "PriceChange_DT"
                criteria.value = CType(StartValue, Date)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = TruncDateField
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Always sets TruncDate to True. The result matches the range method's single-date fallback
    ''' called through its two-argument overload.
    ''' </summary>
    Public Sub SetWhere_PriceChange_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            criteria.colname = "PriceChange_DT"
            criteria.value = CType(value, Date)
            criteria.op = DataqueryOps._Equals
            criteria.TruncDate = True
            criteria.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Takes a Date, so there is no parsing or blank check. Date is a value type and cannot be
    ''' Nothing, so a strict greater-than criterion is always added.
    ''' </summary>
    Public Sub SetWhere_PriceChange_DT_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("PriceChange_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' A strict less-than on PriceChange_DT with the caller's Date as is. TruncDate is not set.
    ''' </summary>
    Public Sub SetWhere_PriceChange_DT_LessThan(value As Date)
        m_DataQuery.AddCriteria("PriceChange_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' String.Empty fills the value slot, and the DateTime type matches the column's other
    ''' criteria.
    ''' </summary>
    Public Sub SetWhere_PriceChange_DT_IsNull()
        m_DataQuery.AddCriteria("PriceChange_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_PriceChange_DT_IsNotNull()
        m_DataQuery.AddCriteria("PriceChange_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact equality on PriceEnd_DT after IsDate and CDate. Unparseable text is ignored rather
    ''' than raising.
    ''' </summary>
    Public Sub SetWhere_PriceEnd_DT_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("PriceEnd_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Defaults TruncDateField to True, like the PriceChange_DT range overload.
    ''' </summary>
    Public Sub SetWhere_PriceEnd_DT_Range(StartValue As String, EndValue As String)
        SetWhere_PriceEnd_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' For PriceEnd_DT, a valid start and end give Between, and a valid start alone gives equality
    ''' on the start date. An unparseable start sets nothing.
    ''' </summary>
    Public Sub SetWhere_PriceEnd_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                criteria.colname = "PriceEnd_DT"
                criteria.value = CType(StartValue, Date)
                criteria.Endvalue = CType(EndValue, Date)
                criteria.op = DataqueryOps.Between
                criteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                criteria.colname = "PriceEnd_DT"
                criteria.value = CType(StartValue, Date)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = TruncDateField
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Equality on PriceEnd_DT with TruncDate forced to True, built directly on a criteria object
    ''' from NewQueryCriteria.
    ''' </summary>
    Public Sub SetWhere_PriceEnd_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            criteria.colname = "PriceEnd_DT"
            criteria.value = CType(value, Date)
            criteria.op = DataqueryOps._Equals
            criteria.TruncDate = True
            criteria.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Adds an unconditional strict greater-than criterion on PriceEnd_DT. Combining it with
    ''' SetWhere_PriceEnd_DT_LessThan gives an exclusive window.
    ''' </summary>
    Public Sub SetWhere_PriceEnd_DT_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("PriceEnd_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_PriceEnd_DT_LessThan(value As Date)
        m_DataQuery.AddCriteria("PriceEnd_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' The null test on PriceEnd_DT uses String.Empty for the unused value.
    ''' </summary>
    Public Sub SetWhere_PriceEnd_DT_IsNull()
        m_DataQuery.AddCriteria("PriceEnd_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_PriceEnd_DT_IsNotNull()
        m_DataQuery.AddCriteria("PriceEnd_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Mix_Name_TX follows the text-column pattern. Equals passes no trailing flag, while the
    ''' partial-match setters and EqualsNoCase pass True.
    ''' </summary>
    Public Sub SetWhere_Mix_Name_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mix_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Mix_Name_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mix_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Mix_Name_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mix_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mix_Name_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mix_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equals with the trailing True flag, the criterion SetWhere_Mix_Name_TX adds for code ENC.
    ''' </summary>
    Public Sub SetWhere_Mix_Name_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mix_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on C, E or empty, SW, EW and ENC in that order. Any other code, or blank input,
    ''' leaves Mix_Name_TX unfiltered.
    ''' </summary>
    Public Sub SetWhere_Mix_Name_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mix_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mix_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mix_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mix_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mix_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets up an InQuery criteria for Mix_Name_TX from the list. An empty list sets nothing, and a
    ''' Nothing list fails on Count.
    ''' </summary>
    Public Sub SetWhere_Mix_Name_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteria.colname = "Mix_Name_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test with String.Empty in the value slot on every call.
    ''' </summary>
    Public Sub SetWhere_Mix_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Mix_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mix_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Mix_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

End Class
