''' <summary>
''' Builds filter conditions for a report query over department, category, sub-category, item,
''' manufacturer, price and start/end time columns. Each public SetWhere_ method validates its
''' argument and then adds one condition to the query object held by GalriVik.BaseQueryHelper.
''' Conditions go in through m_DataQuery.AddCriteria, or through a criteria object from
''' NewQueryCriteria whose colname, op and value fields are filled in. Calls can come in any order,
''' and each call that passes validation adds one more condition. Blank, non-numeric or non-date
''' input is skipped silently, so callers can pass raw form text straight in.
''' </summary>
Public Class V_PricesStartingEndingReportQueryHelper
    Inherits GalriVik.BaseQueryHelper
    Public Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' Adds an equality test on Dept_ID only for text that is non-blank, numeric and not zero,
    ''' converting it with CDec. For example, "12" adds Dept_ID = 12. "0", "0.00", "   " and "abc"
    ''' add nothing, so zero works as "no department selected". Text that passes IsNumeric but lies
    ''' outside the Decimal range makes CDec throw an OverflowException.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
        ' AndAlso short-circuits, so value.Trim is never called on Nothing and CDbl is never
        ' reached for non-numeric text such as "x1".
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals variant, zero is accepted here, so "0" adds Dept_ID &gt; 0. The text is
    ''' passed as given, not converted with CDec.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The untrimmed string goes in with the "Decimal" type tag, so something like " 5 "
            ' reaches the query layer with its spaces.
            m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Turns a list of department values into one IN condition. An empty list adds nothing. A list
    ''' that is Nothing throws a NullReferenceException at values.Count.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' Gets a fresh criteria object from the base DataQuery and fills it in below. Nothing
            ' here calls AddCriteria for it.
            Dim Criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Criteria.colname = "Dept_ID"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            ' The caller's list object is assigned directly, and its entries stay as strings with
            ' no numeric check.
            Criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Takes no input and always adds the condition. Calling it twice adds two identical
    ''' conditions.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Selects rows where Dept_ID has a value. Combining it with SetWhere_Dept_ID_IsNull on the
    ''' same query leaves both conditions in place.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on the department name, without the extra True flag that the NoCase and pattern
    ''' variants pass. Whitespace-only input is rejected, but other text is passed untrimmed, so
    ''' "Deli " only matches a name with that trailing space.
    ''' </summary>
    Public Sub SetWhere_DeptnameTx_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("DeptnameTx", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match, passing the trailing True flag as EqualsNoCase does. For example, "ro" is
    ''' sent as the search text for any name holding that fragment.
    ''' </summary>
    Public Sub SetWhere_DeptnameTx_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("DeptnameTx", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Prefix match with the True flag. Blank or Nothing input adds no condition.
    ''' </summary>
    Public Sub SetWhere_DeptnameTx_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("DeptnameTx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Suffix match with the True flag. The same blank check as the other text filters applies.
    ''' </summary>
    Public Sub SetWhere_DeptnameTx_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("DeptnameTx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same operator as SetWhere_DeptnameTx_Equals. The only difference is the trailing True
    ''' argument given to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_DeptnameTx_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("DeptnameTx", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Picks the match kind from a short code so a single search box plus an option list can drive
    ''' every text filter. "C" means contains, "E" means equals, "SW" means starts-with, "EW" means
    ''' ends-with and "ENC" means equals with the True flag.
    ''' </summary>
    Public Sub SetWhere_DeptnameTx(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The codes are tested in order and the first match wins. An unrecognised code such as
            ' "Z" falls through every branch and adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("DeptnameTx", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("DeptnameTx", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("DeptnameTx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("DeptnameTx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("DeptnameTx", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' One IN condition over department name strings. The values are not trimmed or checked for
    ''' blanks.
    ''' </summary>
    Public Sub SetWhere_DeptnameTx_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Criteria.colname = "DeptnameTx"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Needs no argument. It adds a null test on DeptnameTx each time it is called.
    ''' </summary>
    Public Sub SetWhere_DeptnameTx_IsNull()
        m_DataQuery.AddCriteria("DeptnameTx", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on DeptnameTx and takes no input.
    ''' </summary>
    Public Sub SetWhere_DeptnameTx_IsNotNull()
        m_DataQuery.AddCriteria("DeptnameTx", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equality on Category_ID. "7" adds Category_ID = 7, while "0" and "-0" both fail the
    ''' CDbl(value) &lt;&gt; 0 test and add nothing.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Category_ID. Zero is allowed, and the raw text rather than a converted
    ''' number is handed over.
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Builds an IN condition from category values. An empty list adds nothing, and a list that is
    ''' Nothing throws at values.Count.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Criteria.colname = "Category_ID"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            ' The strings are stored as supplied, with none of the IsNumeric checks that the
            ' Equals variant applies.
            Criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Category_ID with no arguments.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on Category_ID.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact category-name match without the True flag. Blank input is ignored.
    ''' </summary>
    Public Sub SetWhere_CatNameTx_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("CatNameTx", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on CatNameTx with the True flag.
    ''' </summary>
    Public Sub SetWhere_CatNameTx_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("CatNameTx", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Starts-with match on CatNameTx. For example, "Bev" is sent as a prefix.
    ''' </summary>
    Public Sub SetWhere_CatNameTx_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("CatNameTx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Ends-with match on CatNameTx with the True flag.
    ''' </summary>
    Public Sub SetWhere_CatNameTx_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("CatNameTx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equality on CatNameTx with the True flag, which is the only difference from
    ''' SetWhere_CatNameTx_Equals.
    ''' </summary>
    Public Sub SetWhere_CatNameTx_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("CatNameTx", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven dispatch, as for the department name. For example, ("Snacks", "SW") adds a
    ''' starts-with condition, and ("Snacks", Nothing) adds a plain equality.
    ''' </summary>
    Public Sub SetWhere_CatNameTx(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Each branch adds at most one condition, so a single call never adds two filters on
            ' CatNameTx.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("CatNameTx", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("CatNameTx", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("CatNameTx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("CatNameTx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("CatNameTx", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN condition over category name strings. An empty list is skipped.
    ''' </summary>
    Public Sub SetWhere_CatNameTx_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Criteria.colname = "CatNameTx"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on CatNameTx.
    ''' </summary>
    Public Sub SetWhere_CatNameTx_IsNull()
        m_DataQuery.AddCriteria("CatNameTx", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on CatNameTx.
    ''' </summary>
    Public Sub SetWhere_CatNameTx_IsNotNull()
        m_DataQuery.AddCriteria("CatNameTx", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Sub_Category_ID after the numeric and non-zero checks. "3.0" parses to 3 and
    ''' adds Sub_Category_ID = 3.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Sub_Category_ID. Negative text such as "-1" passes IsNumeric and is
    ''' accepted.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IN condition over sub-category IDs held as strings.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            ' The column is set before the operator. The values come last, taken straight from the
            ' caller's list.
            Criteria.colname = "Sub_Category_ID"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Sub_Category_ID.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on Sub_Category_ID.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact sub-category name match without the True flag.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on Sub_Category_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Starts-with match on Sub_Category_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Ends-with match on Sub_Category_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equality with the True flag on Sub_Category_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven match on the sub-category name. "EW" selects ends-with, and an unknown code adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The value guard sits outside the option test, so blank text adds nothing whatever
            ' option is given.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN condition over sub-category names. An empty list is skipped.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Criteria.colname = "Sub_Category_Name_TX"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Sub_Category_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Sub_Category_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on Sub_Category_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Sub_Category_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' UPC_TX is filtered as text, not as a number, so leading zeros in a code such as "00123" are
    ''' kept as typed.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on UPC_TX, useful for partial barcode entry, with the True flag.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Starts-with match on UPC_TX.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Ends-with match on UPC_TX. For example, the last digits of a code can be entered.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equality on UPC_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven UPC match. ("012", "C") adds a contains condition, and ("012", "") adds plain
    ''' equality.
    ''' </summary>
    Public Sub SetWhere_UPC_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN condition over UPC strings.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Criteria.colname = "UPC_TX"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on UPC_TX.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IsNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on UPC_TX.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IsNotNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact item-name match without the True flag. A trailing space in the input is kept.
    ''' </summary>
    Public Sub SetWhere_ItemNameTx_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNameTx", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on ItemNameTx with the True flag.
    ''' </summary>
    Public Sub SetWhere_ItemNameTx_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNameTx", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Starts-with match on ItemNameTx.
    ''' </summary>
    Public Sub SetWhere_ItemNameTx_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNameTx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Ends-with match on ItemNameTx.
    ''' </summary>
    Public Sub SetWhere_ItemNameTx_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNameTx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equality on ItemNameTx with the True flag.
    ''' </summary>
    Public Sub SetWhere_ItemNameTx_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNameTx", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven item-name match, using the same code table as the other text columns.
    ''' </summary>
    Public Sub SetWhere_ItemNameTx(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The branch test is on QueryOption only. The value was already checked for Nothing
            ' and blank.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("ItemNameTx", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ItemNameTx", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("ItemNameTx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("ItemNameTx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ItemNameTx", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN condition over item names. Nothing is trimmed or de-duplicated, so repeated names stay in
    ''' the list.
    ''' </summary>
    Public Sub SetWhere_ItemNameTx_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Criteria.colname = "ItemNameTx"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on ItemNameTx.
    ''' </summary>
    Public Sub SetWhere_ItemNameTx_IsNull()
        m_DataQuery.AddCriteria("ItemNameTx", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on ItemNameTx.
    ''' </summary>
    Public Sub SetWhere_ItemNameTx_IsNotNull()
        m_DataQuery.AddCriteria("ItemNameTx", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Size_TX is free text. Input such as "12 oz" is matched exactly as typed, with no unit
    ''' parsing.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on Size_TX. For example, "oz" is sent as a fragment.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Starts-with match on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Ends-with match on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equality on Size_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven size match. ("12", "SW") adds a starts-with condition.
    ''' </summary>
    Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
    ''' IN condition over size strings.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Criteria.colname = "Size_TX"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IsNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IsNotNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact unit-name match without the True flag.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on Unit_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Starts-with match on Unit_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Ends-with match on Unit_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equality on Unit_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven unit-name match. Nothing as the option means plain equality.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN condition over unit names.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Criteria.colname = "Unit_Name_TX"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Unit_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on Unit_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Mfg_ID. Zero is treated as "no manufacturer chosen" and adds no condition.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Mfg_ID with the text passed unconverted. "0" is accepted here.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IN condition over manufacturer IDs as strings. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Criteria.colname = "Mfg_ID"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Mfg_ID.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IsNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on Mfg_ID.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact manufacturer-name match without the True flag.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on Mfg_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Starts-with match on Mfg_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Ends-with match on Mfg_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equality on Mfg_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven manufacturer-name match, using the same codes as the other text filters.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN condition over manufacturer names.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Criteria.colname = "Mfg_Name_TX"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Mfg_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Mfg_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on Mfg_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Equality on the amount column. Because zero is skipped, this method cannot filter for an
    ''' amount of exactly 0. For example, "2.50" adds Amnt_NR = 2.50, while "0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Amnt_NR. "0" adds Amnt_NR &gt; 0, which is the one way here to exclude zero
    ''' amounts.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IN condition over amounts held as strings, so "2.5" and "2.50" are separate entries.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Criteria.colname = "Amnt_NR"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Amnt_NR.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on Amnt_NR.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Start_Time_DT for text that IsDate accepts, converted with CDate. Without
    ''' truncation, a value that carries a time part must match to the full time.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Start_Time_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Two-argument form that always asks for date truncation by passing True.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Start_Time_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Adds a Between condition when both ends parse as dates, or an equality on the start alone
    ''' when only the start parses. A blank or Nothing start adds nothing even if the end is valid.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' IsDate(Nothing) is False, so an omitted end value falls through to the single-date
            ' branch below.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Start_Time_DT"
                    ' The start and end are stored as given, with no swap. An end earlier than the
                    ' start is passed through in that order.
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = GalriVik.DataqueryOps.Between
                    ' TruncDateField comes from the caller. The two-argument overload fixes it at
                    ' True.
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Start_Time_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    ' This branch sets DataType to "DateTime". The Between branch above leaves it
                    ' unset.
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Single-date equality with TruncDate forced to True. It builds the same criteria as the range
    ''' method's start-only branch, but always truncates.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Start_Time_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date, not text, so no parsing or validation happens here, and the value is always
    ''' added.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Start_Time_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Less-than on Start_Time_DT. Pairing it with the GreaterThan method gives a range that
    ''' excludes both ends, unlike Between.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Start_Time_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Adds a null test on Start_Time_DT.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_IsNull()
        m_DataQuery.AddCriteria("Start_Time_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on Start_Time_DT.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_IsNotNull()
        m_DataQuery.AddCriteria("Start_Time_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Equality on End_Time_DT after an IsDate check. Non-date text such as "soon" adds nothing.
    ''' </summary>
    Public Sub SetWhere_End_Time_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("End_Time_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Two-argument End_Time_DT range that always asks for truncation.
    ''' </summary>
    Public Sub SetWhere_End_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_End_Time_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same rules as the Start_Time_DT range. Both ends valid gives Between, a valid start alone
    ''' gives equality, and a blank start gives nothing.
    ''' </summary>
    Public Sub SetWhere_End_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' The end value is never trimmed or null-tested on its own. IsDate returning False for
            ' it is enough to choose the single-date branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "End_Time_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = GalriVik.DataqueryOps.Between
                    ' The truncation flag is applied to the Between condition as well as to the
                    ' single-date one.
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "End_Time_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    ' DataType is set only in this single-date branch.
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Single-date equality on End_Time_DT with truncation forced on.
    ''' </summary>
    Public Sub SetWhere_End_Time_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "End_Time_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on End_Time_DT with a Date argument, added without any check.
    ''' </summary>
    Public Sub SetWhere_End_Time_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("End_Time_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Less-than on End_Time_DT, also added without any check.
    ''' </summary>
    Public Sub SetWhere_End_Time_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("End_Time_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Adds a null test on End_Time_DT.
    ''' </summary>
    Public Sub SetWhere_End_Time_DT_IsNull()
        m_DataQuery.AddCriteria("End_Time_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on End_Time_DT.
    ''' </summary>
    Public Sub SetWhere_End_Time_DT_IsNotNull()
        m_DataQuery.AddCriteria("End_Time_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on the Ref_Price_CD code text without the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on Ref_Price_CD with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Starts-with match on Ref_Price_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Ends-with match on Ref_Price_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equality on Ref_Price_CD with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven match on Ref_Price_CD. ("A", "E") and ("A", "") both add plain equality.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN condition over Ref_Price_CD codes.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Criteria.colname = "Ref_Price_CD"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Ref_Price_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Price_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on Ref_Price_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Price_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on PrevPrice with the non-zero rule, so a previous price of 0 cannot be matched
    ''' through this method. For example, "1.99" adds PrevPrice = 1.99.
    ''' </summary>
    Public Sub SetWhere_PrevPrice_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("PrevPrice", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on PrevPrice, with the text passed unconverted and zero allowed.
    ''' </summary>
    Public Sub SetWhere_PrevPrice_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("PrevPrice", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IN condition over previous prices held as strings.
    ''' </summary>
    Public Sub SetWhere_PrevPrice_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Criteria.colname = "PrevPrice"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on PrevPrice.
    ''' </summary>
    Public Sub SetWhere_PrevPrice_IsNull()
        m_DataQuery.AddCriteria("PrevPrice", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on PrevPrice.
    ''' </summary>
    Public Sub SetWhere_PrevPrice_IsNotNull()
        m_DataQuery.AddCriteria("PrevPrice", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on RegPrice after the numeric and non-zero checks, converted with CDec.
    ''' </summary>
    Public Sub SetWhere_RegPrice_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("RegPrice", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on RegPrice. Text that IsNumeric rejects, such as "n/a", adds nothing.
    ''' </summary>
    Public Sub SetWhere_RegPrice_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("RegPrice", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IN condition over regular prices as strings. An empty list is skipped, and a list that is
    ''' Nothing throws at values.Count.
    ''' </summary>
    Public Sub SetWhere_RegPrice_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Criteria.colname = "RegPrice"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on RegPrice.
    ''' </summary>
    Public Sub SetWhere_RegPrice_IsNull()
        m_DataQuery.AddCriteria("RegPrice", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on RegPrice.
    ''' </summary>
    Public Sub SetWhere_RegPrice_IsNotNull()
        m_DataQuery.AddCriteria("RegPrice", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


End Class
