''' <summary>
''' Turns loosely typed filter input, mostly strings from callers, into query criteria on five
''' columns (Cust_ID, FullName, Dol_Sold_NR, Sale_Dtl_DT and Store_ID), working on the data query
''' inherited from GalriVik.BaseQueryHelper. Each SetWhere method checks its input first and, if it
''' passes, adds one criterion: either through m_DataQuery.AddCriteria with a column name, value,
''' type name and operator, or by filling in an object returned from NewQueryCriteria. Input that
''' fails a check is dropped without error, so a caller can pass raw form fields straight in. The
''' calls do not depend on each other, so any number of them can be made in any order before the
''' inherited query is used.
''' </summary>
Public Class V_CustomerSalesReportQueryHelper
    Inherits GalriVik.BaseQueryHelper


#Region "Cust_ID"

    '''<summary>
    ''' 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>
    ''' <para>Table:V_CustomerSalesReport  ColumnName:Cust_ID</para>
    ''' </remarks>
    Public Sub SetWhere_Cust_ID_Equals(value As String)
        ' A numeric value is added only when it is present, not just whitespace, numeric and not
        ' zero, so "0" or "0.00" adds no filter. For example, "12" passes IsNumeric, CDbl gives
        ' 12, which is not 0, and CDec(12) is added as a Decimal equality.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub


    '''<summary>
    ''' 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>
    ''' <para>Table:V_CustomerSalesReport  ColumnName:Cust_ID</para>
    ''' </remarks>
    Public Sub SetWhere_Cust_ID_GreaterThan(value As String)
        ' Unlike the Equals filter, zero is accepted here, so "0" gives Cust_ID > 0.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
            ' The string is passed as it came in, not converted with CDec, and the "Decimal" type
            ' name travels with it.
            m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    '''<summary>
    ''' 
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks>
    ''' <para>Table:V_CustomerSalesReport  ColumnName:Cust_ID</para>
    ''' </remarks>
    Public Sub SetWhere_Cust_ID_IN_List(values As List(Of String))
        ' values must not be Nothing, because Count is read before anything else; an empty list
        ' adds no criterion.
        If values.Count > 0 Then
            ' The list criterion is obtained from MyBase.DataQuery rather than from m_DataQuery
            ' and is filled in field by field; AddCriteria is not called.
            Dim criteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Cust_ID"
            criteria.op = GalriVik.DataqueryOps.InQuery
            ' The caller's list object itself is assigned, with no check on its items.
            criteria.StaticInValues = values
        End If
    End Sub


    '''<summary>
    ''' 
    ''' </summary>
    ''' <remarks>
    ''' <para>Table:V_CustomerSalesReport  ColumnName:Cust_ID</para>
    ''' </remarks>
    Public Sub SetWhere_Cust_ID_IsNull()
        ' Has no input to check, so a criterion is added on every call; the value argument is
        ' String.Empty.
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub


    '''<summary>
    ''' 
    ''' </summary>
    ''' <remarks>
    ''' <para>Table:V_CustomerSalesReport  ColumnName:Cust_ID</para>
    ''' </remarks>
    Public Sub SetWhere_Cust_ID_IsNotNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "FullName"

    '''<summary>
    ''' 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>
    ''' <para>Table:V_CustomerSalesReport  ColumnName:FullName</para>
    ''' </remarks>
    Public Sub SetWhere_FullName_Equals(value As String)
        ' Blank or whitespace-only text is skipped, but text that passes is sent untrimmed, so "
        ' Smith " keeps its spaces.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    '''<summary>
    ''' 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>
    ''' <para>Table:V_CustomerSalesReport  ColumnName:FullName</para>
    ''' </remarks>
    Public Sub SetWhere_FullName_Contains(value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Contains, StartsWith, EndsWith and EqualsNoCase all pass a trailing True to
            ' AddCriteria, while plain Equals omits it.
            m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub


    '''<summary>
    ''' 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>
    ''' <para>Table:V_CustomerSalesReport  ColumnName:FullName</para>
    ''' </remarks>
    Public Sub SetWhere_FullName_StartsWith(value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub


    '''<summary>
    ''' 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>
    ''' <para>Table:V_CustomerSalesReport  ColumnName:FullName</para>
    ''' </remarks>
    Public Sub SetWhere_FullName_EndsWith(value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub


    '''<summary>
    ''' 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>
    ''' <para>Table:V_CustomerSalesReport  ColumnName:FullName</para>
    ''' </remarks>
    Public Sub SetWhere_FullName_EqualsNoCase(value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Same operator as SetWhere_FullName_Equals; the only difference is the trailing True
            ' argument.
            m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


    '''<summary>
    ''' 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <param name="QueryOption">: (E)=Equal  (EW)=EndWith  (SW)=StartWith  (C)=Contains ()=Equal</param>
    ''' <remarks>
    ''' <para>Table:V_CustomerSalesReport  ColumnName:FullName</para>
    ''' </remarks>
    Public Sub SetWhere_FullName(value As String, QueryOption As String)
        ' Checks the value once, then maps QueryOption onto one of the dedicated FullName calls;
        ' an option that matches none of the branches, such as "X", adds nothing.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' The option strings are compared with VB's = operator, under which Nothing equals
            ' String.Empty, so passing Nothing for QueryOption selects the plain Equals branch.
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                ' Handles "E", an empty option and Nothing, and matches SetWhere_FullName_Equals,
                ' with no trailing True.
                m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                ' "SW" gives the same criterion as SetWhere_FullName_StartsWith.
                m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                ' "EW" gives the same criterion as SetWhere_FullName_EndsWith.
                m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                ' "ENC" gives the same criterion as SetWhere_FullName_EqualsNoCase, with the
                ' trailing True.
                m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    '''<summary>
    ''' 
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks>
    ''' <para>Table:V_CustomerSalesReport  ColumnName:FullName</para>
    ''' </remarks>
    Public Sub SetWhere_FullName_IN_List(values As List(Of String))
        ' As with the other list filters, a Nothing list fails on Count and an empty list adds
        ' nothing.
        If values.Count > 0 Then
            Dim criteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "FullName"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub


    '''<summary>
    ''' 
    ''' </summary>
    ''' <remarks>
    ''' <para>Table:V_CustomerSalesReport  ColumnName:FullName</para>
    ''' </remarks>
    Public Sub SetWhere_FullName_IsNull()
        ' Adds the criterion on every call, with String.Empty as the value and "String" as the
        ' type name.
        m_DataQuery.AddCriteria("FullName", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub


    '''<summary>
    ''' 
    ''' </summary>
    ''' <remarks>
    ''' <para>Table:V_CustomerSalesReport  ColumnName:FullName</para>
    ''' </remarks>
    Public Sub SetWhere_FullName_IsNotNull()
        m_DataQuery.AddCriteria("FullName", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Dol_Sold_NR"

    '''<summary>
    ''' 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>
    ''' <para>Table:V_CustomerSalesReport  ColumnName:Dol_Sold_NR</para>
    ''' </remarks>
    Public Sub SetWhere_Dol_Sold_NR_Equals(value As String)
        ' Zero is again treated as "no filter", so Dol_Sold_NR = 0 cannot be asked for through
        ' this method.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Dol_Sold_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub


    '''<summary>
    ''' 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>
    ''' <para>Table:V_CustomerSalesReport  ColumnName:Dol_Sold_NR</para>
    ''' </remarks>
    Public Sub SetWhere_Dol_Sold_NR_GreaterThan(value As String)
        ' Accepts zero and negative numbers; "-5" passes IsNumeric and is added as the raw string.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Dol_Sold_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    '''<summary>
    ''' 
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks>
    ''' <para>Table:V_CustomerSalesReport  ColumnName:Dol_Sold_NR</para>
    ''' </remarks>
    Public Sub SetWhere_Dol_Sold_NR_IN_List(values As List(Of String))
        ' The criterion comes from MyBase.DataQuery.NewQueryCriteria and holds the caller's list
        ' object directly.
        If values.Count > 0 Then
            Dim criteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Dol_Sold_NR"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub


    '''<summary>
    ''' 
    ''' </summary>
    ''' <remarks>
    ''' <para>Table:V_CustomerSalesReport  ColumnName:Dol_Sold_NR</para>
    ''' </remarks>
    Public Sub SetWhere_Dol_Sold_NR_IsNull()
        ' Adds the criterion on every call, with String.Empty as the value and "Decimal" as the
        ' type name.
        m_DataQuery.AddCriteria("Dol_Sold_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub


    '''<summary>
    ''' 
    ''' </summary>
    ''' <remarks>
    ''' <para>Table:V_CustomerSalesReport  ColumnName:Dol_Sold_NR</para>
    ''' </remarks>
    Public Sub SetWhere_Dol_Sold_NR_IsNotNull()
        m_DataQuery.AddCriteria("Dol_Sold_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Sale_Dtl_DT"

    '''<summary>
    ''' 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>
    ''' <para>Table:V_CustomerSalesReport  ColumnName:Sale_Dtl_DT</para>
    ''' </remarks>
    Public Sub SetWhere_Sale_Dtl_DT_Equals(value As String)
        ' IsDate screens the text before CDate is called, so text that cannot be parsed is skipped
        ' rather than raising a conversion error.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value)) Then
            ' The parsed Date goes in as is, time part included; there is no TruncDate here,
            ' unlike the DateTrunc and Range methods.
            m_DataQuery.AddCriteria("Sale_Dtl_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub


    '''<summary>
    ''' True parameter TruncDateField.
    ''' </summary>
    ''' <param name="StartValue"></param>
    ''' <param name="EndValue"></param>
    ''' <remarks>
    ''' <para>Table:V_CustomerSalesReport  ColumnName:Sale_Dtl_DT</para>
    ''' </remarks>
    Public Sub SetWhere_Sale_Dtl_DT_Range(StartValue As String, EndValue As String)
        ' Defaults TruncDateField to True, so the two-argument call always asks for truncated
        ' comparison.
        SetWhere_Sale_Dtl_DT_Range(StartValue, EndValue, True)
    End Sub
    '''<summary>
    ''' 
    ''' </summary>
    ''' <param name="StartValue"></param>
    ''' <param name="EndValue"></param>
    ''' <param name="TruncDateField">if the date part of the fields should be 'truncated' for the purpose of filtering
    ''' <para>Table:V_CustomerSalesReport  ColumnName:Sale_Dtl_DT</para>
    ''' </param>
    ''' <remarks>
    '''</remarks>
    Public Sub SetWhere_Sale_Dtl_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        ' A blank start turns off the whole range, even when EndValue holds a valid date.
        If (StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim())) Then
            ' IsDate(Nothing) returns False, so a missing EndValue falls through to the
            ' single-date branch below.
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                ' Both dates parse, so a Between criterion is built from the start and end values;
                ' DataType is not set on this path.
                Dim criteria = m_DataQuery.NewQueryCriteria()
                criteria.colname = "Sale_Dtl_DT"
                criteria.value = CDate(StartValue)
                criteria.Endvalue = CDate(EndValue)
                criteria.op = GalriVik.DataqueryOps.Between
                ' TruncDate is copied from the caller's flag on both branches.
                criteria.TruncDate = TruncDateField
            ElseIf (IsDate(StartValue)) Then
                ' Only the start parses, so the range becomes an equality on that one date; a
                ' start that does not parse adds nothing at all.
                Dim criteria = m_DataQuery.NewQueryCriteria()
                criteria.colname = "Sale_Dtl_DT"
                criteria.value = CDate(StartValue)
                criteria.op = GalriVik.DataqueryOps._Equals
                criteria.TruncDate = TruncDateField
                ' DataType is set here, as in SetWhere_Sale_Dtl_DT_DateTrunc, which builds the
                ' same criterion.
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub


    '''<summary>
    ''' 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>
    ''' <para>Table:V_CustomerSalesReport  ColumnName:Sale_Dtl_DT</para>
    ''' </remarks>
    Public Sub SetWhere_Sale_Dtl_DT_DateTrunc(value As String)
        ' Gives the same result as calling the three-argument Range with this value, no end date
        ' and TruncDateField True.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value)) Then
            Dim criteria = m_DataQuery.NewQueryCriteria()
            criteria.colname = "Sale_Dtl_DT"
            criteria.value = CDate(value)
            criteria.op = GalriVik.DataqueryOps._Equals
            ' Forced to True whatever the caller wants; use SetWhere_Sale_Dtl_DT_Equals when the
            ' time part must count.
            criteria.TruncDate = True
            criteria.DataType = "DateTime"
        End If
    End Sub


    '''<summary>
    ''' 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>
    ''' <para>Table:V_CustomerSalesReport  ColumnName:Sale_Dtl_DT</para>
    ''' </remarks>
    Public Sub SetWhere_Sale_Dtl_DT_GreaterThan(value As Date)
        ' The parameter is a Date, so there is nothing to check; passing Nothing arrives as
        ' Date.MinValue and is still added.
        m_DataQuery.AddCriteria("Sale_Dtl_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub


    '''<summary>
    ''' 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>
    ''' <para>Table:V_CustomerSalesReport  ColumnName:Sale_Dtl_DT</para>
    ''' </remarks>
    Public Sub SetWhere_Sale_Dtl_DT_LessThan(value As Date)
        ' Like GreaterThan, this adds a criterion on every call, with no truncation flag.
        m_DataQuery.AddCriteria("Sale_Dtl_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub


    '''<summary>
    ''' 
    ''' </summary>
    ''' <remarks>
    ''' <para>Table:V_CustomerSalesReport  ColumnName:Sale_Dtl_DT</para>
    ''' </remarks>
    Public Sub SetWhere_Sale_Dtl_DT_IsNull()
        ' Adds the criterion on every call, with String.Empty as the value and "DateTime" as the
        ' type name.
        m_DataQuery.AddCriteria("Sale_Dtl_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub


    '''<summary>
    ''' 
    ''' </summary>
    ''' <remarks>
    ''' <para>Table:V_CustomerSalesReport  ColumnName:Sale_Dtl_DT</para>
    ''' </remarks>
    Public Sub SetWhere_Sale_Dtl_DT_IsNotNull()
        m_DataQuery.AddCriteria("Sale_Dtl_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Store_ID"

    '''<summary>
    ''' 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>
    ''' <para>Table:V_CustomerSalesReport  ColumnName:Store_ID</para>
    ''' </remarks>
    Public Sub SetWhere_Store_ID_Equals(value As String)
        ' Same rule as the other decimal IDs: "0", blank or non-numeric input adds no Store_ID
        ' filter; "7" is added as Decimal 7.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub


    '''<summary>
    ''' 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>
    ''' <para>Table:V_CustomerSalesReport  ColumnName:Store_ID</para>
    ''' </remarks>
    Public Sub SetWhere_Store_ID_GreaterThan(value As String)
        ' The raw string is passed on, and zero is allowed.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    '''<summary>
    ''' 
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks>
    ''' <para>Table:V_CustomerSalesReport  ColumnName:Store_ID</para>
    ''' </remarks>
    Public Sub SetWhere_Store_ID_IN_List(values As List(Of String))
        ' Requires a list that is not Nothing; an empty list adds nothing.
        If values.Count > 0 Then
            Dim criteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Store_ID"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub


    '''<summary>
    ''' 
    ''' </summary>
    ''' <remarks>
    ''' <para>Table:V_CustomerSalesReport  ColumnName:Store_ID</para>
    ''' </remarks>
    Public Sub SetWhere_Store_ID_IsNull()
        ' Adds the criterion on every call, with String.Empty as the value and "Decimal" as the
        ' type name.
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub


    '''<summary>
    ''' 
    ''' </summary>
    ''' <remarks>
    ''' <para>Table:V_CustomerSalesReport  ColumnName:Store_ID</para>
    ''' </remarks>
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

End Class
