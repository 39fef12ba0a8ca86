Imports System.Collections.Generic
Imports GalriVik

''' <summary>
''' Each SetWhere method adds at most one criterion on m_DataQuery for one column of the
''' discount report. Blank, non-numeric or non-date text is dropped without an error, so a
''' caller can pass raw form fields and only the ones that parse become filters.
''' </summary>
Public Class V_TransactionDiscountReportQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Set the SQL WHERE Clause for Store_ID
    ''' </summary>
    ''' <param name="value">Fixed value search for Store_ID</param>
    ''' <remarks>Tests the value to ensure that it is numeric, and is not equal to zero, then applies it to the Query Object</remarks>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        ' Trim is used only for the blank test, and the untrimmed text goes on to IsNumeric
        ' and CDec. Nothing and whitespace-only input add no criterion.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        ' IsNumeric and CDec both read the current culture, so text that passes this test is
        ' expected to convert below.
        If IsNumeric(value) = False Then
            Return
        End If

        'Don't allow searches for zero.
        If CDbl(value) = 0 Then
            ' Any text equal to zero is skipped, not only "0". For example, "0.00" and "-0"
            ' both compare equal to zero and add nothing, while "0.5" is kept.
            Return
        End If

        ' The value is converted to Decimal only after the zero test. Equals is the only
        ' Store_ID filter that converts its input.
        m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Set the SQL WHERE Clause for Store_ID with Greater Than condition 
    ''' </summary>
    ''' <param name="value">Starting value for Store_ID.</param>
    ''' <remarks>Tests the value to ensure that it is numeric, then applies it to the Query Object</remarks>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        If IsNumeric(value) = False Then
            Return
        End If

        ' The text is passed unconverted and there is no zero test, so "0" here does add a
        ' criterion for Store_ID greater than zero.
        m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Set the SQL WHERE Clause for Store_ID for IN condition
    ''' </summary>
    ''' <param name="values">List object of values - This method is only called from the SQL parser.</param>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws on Count, and an empty list adds nothing. The values are
        ' stored as given, without the numeric checks the single-value methods make.
        If values.Count > 0 Then
            Dim mCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            mCriteria.colname = "Store_ID"
            mCriteria.op = DataqueryOps.InQuery
            mCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input, so it always adds the test. The empty string only fills the value
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Set the SQL WHERE Clause for Store_Name_TX
    ''' </summary>
    ''' <param name="value">Fixed value search for Store_Name_TX</param>
    Public Sub SetWhere_Store_Name_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        ' This is the case-sensitive exact match. The partial-text and NoCase forms pass a
        ' trailing True, which the EqualsNoCase summary ties to matching without case.
        m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Store_Name_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Store_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Store_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Set the SQL WHERE Clause for Store_Name_TX
    ''' </summary>
    ''' <param name="value">Fixed value search for Store_Name_TX - no case sensitivity</param>
    Public Sub SetWhere_Store_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        ' This differs from SetWhere_Store_Name_TX_Equals only by the trailing True.
        m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Options are tested in order and the first match wins. "C" gives Contains, "E" or empty
    ''' gives an exact match with case, "SW" gives StartsWith, "EW" gives EndsWith and "ENC"
    ''' gives an exact match without case. Visual Basic compares a Nothing option as equal to an
    ''' empty string, so Nothing also gives the exact match. Any other option adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Store_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Set the SQL WHERE Clause for Store_Name_TX for IN condition
    ''' </summary>
    ''' <param name="values">List object of values - This method is only called from the SQL parser.</param>
    Public Sub SetWhere_Store_Name_TX_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws on Count, and an empty list adds nothing. Names are stored as
        ' given, with no blank check.
        If values.Count > 0 Then
            Dim mCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            mCriteria.colname = "Store_Name_TX"
            mCriteria.op = DataqueryOps.InQuery
            mCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Store_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Store_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Store_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Store_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Set the SQL WHERE Clause for Discount_Name_TX
    ''' </summary>
    ''' <param name="value">Fixed value search for Discount_Name_TX</param>
    Public Sub SetWhere_Discount_Name_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Discount_Name_TX", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Discount_Name_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Discount_Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Discount_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Discount_Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Discount_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Discount_Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Set the SQL WHERE Clause for Discount_Name_TX
    ''' </summary>
    ''' <param name="value">Fixed value search for Discount_Name_TX - no case sensitivity</param>
    Public Sub SetWhere_Discount_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Discount_Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Same option rules as SetWhere_Store_Name_TX. "C", "E" or empty, "SW", "EW" and "ENC" are
    ''' tested in that order, and an unknown option adds nothing.
    ''' </summary>
    Public Sub SetWhere_Discount_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Discount_Name_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Discount_Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Discount_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Discount_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Discount_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Set the SQL WHERE Clause for Discount_Name_TX for IN condition
    ''' </summary>
    ''' <param name="values">List object of values - This method is only called from the SQL parser.</param>
    Public Sub SetWhere_Discount_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim mCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            mCriteria.colname = "Discount_Name_TX"
            mCriteria.op = DataqueryOps.InQuery
            mCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Discount_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Discount_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Discount_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Discount_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Set the SQL WHERE Clause for Amnt_Nr
    ''' </summary>
    ''' <param name="value">Fixed value search for Amnt_Nr</param>
    ''' <remarks>Tests the value to ensure that it is numeric, and is not equal to zero, then applies it to the Query Object</remarks>
    Public Sub SetWhere_Amnt_Nr_Equals(ByVal value As String)
        ' Same checks as Store_ID: blank and non-numeric text is dropped, and any value equal
        ' to zero, such as "0.00", adds no criterion.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        If IsNumeric(value) = False Then
            Return
        End If

        'Don't allow searches for zero.
        If CDbl(value) = 0 Then
            Return
        End If

        m_DataQuery.AddCriteria("Amnt_Nr", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Set the SQL WHERE Clause for Amnt_Nr with Greater Than condition 
    ''' </summary>
    ''' <param name="value">Starting value for Amnt_Nr.</param>
    ''' <remarks>Tests the value to ensure that it is numeric, then applies it to the Query Object</remarks>
    Public Sub SetWhere_Amnt_Nr_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        If IsNumeric(value) = False Then
            Return
        End If

        ' The text is passed unconverted and has no zero test, unlike SetWhere_Amnt_Nr_Equals.
        m_DataQuery.AddCriteria("Amnt_Nr", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Set the SQL WHERE Clause for Amnt_Nr for IN condition
    ''' </summary>
    ''' <param name="values">List object of values - This method is only called from the SQL parser.</param>
    Public Sub SetWhere_Amnt_Nr_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws on Count, and an empty list adds nothing.
        If values.Count > 0 Then
            Dim mCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            mCriteria.colname = "Amnt_Nr"
            mCriteria.op = DataqueryOps.InQuery
            mCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Amnt_Nr_IsNull()
        m_DataQuery.AddCriteria("Amnt_Nr", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Amnt_Nr_IsNotNull()
        m_DataQuery.AddCriteria("Amnt_Nr", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Set the SQL WHERE Clause for Qty
    ''' </summary>
    ''' <param name="value">Fixed value search for Qty</param>
    ''' <remarks>Tests the value to ensure that it is numeric, and is not equal to zero, then applies it to the Query Object</remarks>
    Public Sub SetWhere_Qty_Equals(ByVal value As String)
        ' Same checks as Store_ID. A quantity of zero cannot be searched with Equals, but
        ' SetWhere_Qty_IN_List with "0" is not filtered.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        If IsNumeric(value) = False Then
            Return
        End If

        'Don't allow searches for zero.
        If CDbl(value) = 0 Then
            Return
        End If

        m_DataQuery.AddCriteria("Qty", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Set the SQL WHERE Clause for Qty with Greater Than condition 
    ''' </summary>
    ''' <param name="value">Starting value for Qty.</param>
    ''' <remarks>Tests the value to ensure that it is numeric, then applies it to the Query Object</remarks>
    Public Sub SetWhere_Qty_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        If IsNumeric(value) = False Then
            Return
        End If

        ' The text is passed unconverted and has no zero test.
        m_DataQuery.AddCriteria("Qty", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Set the SQL WHERE Clause for Qty for IN condition
    ''' </summary>
    ''' <param name="values">List object of values - This method is only called from the SQL parser.</param>
    Public Sub SetWhere_Qty_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim mCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            mCriteria.colname = "Qty"
            mCriteria.op = DataqueryOps.InQuery
            mCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Qty_IsNull()
        m_DataQuery.AddCriteria("Qty", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Qty_IsNotNull()
        m_DataQuery.AddCriteria("Qty", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Set the SQL WHERE Clause for Sale_DT
    ''' </summary>
    ''' <param name="value">Fixed value search for Sale_DT</param>
    ''' <remarks>Tests the value to ensure that it is a date, then applies it to the Query Object</remarks>
    Public Sub SetWhere_Sale_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        ' IsDate accepts what CDate can parse, so the conversion below does not fail on text
        ' that passes. No TruncDate flag is set on this path.
        If IsDate(value) = False Then
            Return
        End If

        'This column is defined as allowing the utilization of the DATETRUNC() function.
        m_DataQuery.AddCriteria("Sale_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' This form defaults TruncDateField to True, so by default the time portion is dropped as
    ''' the DateTrunc summary describes.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Sale_DT_Range(StartValue, EndValue, True)
    End Sub

    Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only the start is required. A blank or invalid start adds nothing, even when the end
        ' is a valid date.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then
            Return
        End If

        ' With both dates valid the result is Between, with the start as value and the end as
        ' Endvalue. The two are not reordered, so an end earlier than the start is passed as
        ' given.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "Sale_DT"
            crit.value = CDate(StartValue)
            crit.Endvalue = CDate(EndValue)
            crit.op = DataqueryOps.Between
            crit.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "Sale_DT"
            crit.value = CDate(StartValue)
            crit.op = DataqueryOps._Equals
            crit.TruncDate = TruncDateField
            crit.DataType = "DateTime"
        End If
    End Sub


    ''' <summary>
    ''' Set the SQL WHERE Clause for Sale_DT that permits the set of the TRUNC() function for the date field allowing you to search on only the date portion of a datetime column
    ''' </summary>
    ''' <param name="value">Search value for Sale_DT - Date portion only</param>
    ''' <remarks>Tests the value to ensure that it is a date, then applies it to the Query Object</remarks>
    Public Sub SetWhere_Sale_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        If IsDate(value) = False Then
            Return
        End If

        'By setting property TruncDate to "true" the set WHERE sql code will use the TRUNC() SQL function which is used to eliminate the time portion of a datetime field.
        Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        ' This builds the same criterion as the single-date branch of SetWhere_Sale_DT_Range
        ' with TruncDateField True.
        crit.colname = "Sale_DT"
        crit.value = CDate(value)
        crit.op = DataqueryOps._Equals
        crit.TruncDate = True
        crit.DataType = "DateTime"
    End Sub

    ''' <summary>
    ''' A DateTime parameter cannot be blank, so there is no guard, and a default DateTime is
    ''' added as it stands. The same applies to SetWhere_Sale_DT_LessThan.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Sale_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Takes no input, so it always adds the test.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_IsNull()
        m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Sale_DT_IsNotNull()
        m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

End Class
