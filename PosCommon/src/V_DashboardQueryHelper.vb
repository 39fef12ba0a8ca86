#Region "Imports"

Imports System
Imports System.Collections.Generic

Imports Microsoft.VisualBasic

Imports GalriVik

#End Region

''' <summary>
''' /// <title> V_DashboardQueryHelper </title>
'''   This class is designed for data selection. 
''' </summary>
Public Class V_DashboardQueryHelper
    Inherits BaseQueryHelper
#Region " Class Member Declarations "

#End Region
    ''' <summary>
    ''' This class declares no fields of its own, so every setter writes into m_DataQuery, which
    ''' comes from BaseQueryHelper. A blank or unparseable input is skipped silently rather than
    ''' raising an error.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

#Region "Generated Methods for Dept_ID"
    ''' <summary>
    ''' Set criteria for the Dept_ID column for a an exact query with an Decimal value.
    ''' </summary>
    ''' <param name="value">Select rows where the Dept_ID column is equal to this value.</param>
    ''' <remarks>Calling multiple methods will "and" the criteria.</remarks>
Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
        ' Nothing and whitespace-only input add no criterion, so an empty dashboard field
        ' leaves this column unfiltered.
        If (value IsNot Nothing) Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' IsNumeric is checked first so that CDec never sees text it cannot convert. A
                ' value that parses as zero, such as "0", "0.00" or "-0", adds nothing, so
                ' zero acts as "no filter" here. For example, "12.50" becomes 12.5D. Parsing
                ' follows the current culture's decimal separator.
                If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set criteria for the Dept_ID column where its value is greater than the StartValue parameter.
    ''' </summary>
    ''' <param name="value">Select rows where the Dept_ID column is greater than this value.</param>
    ''' <remarks>Calling multiple methods will "and" the criteria.</remarks>
Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' Unlike Equals, a value of zero passes this check, so "0" here selects
                ' Dept_ID > 0.
                If IsNumeric(value) Then
                    m_DataQuery.AddCriteria("Dept_ID", Value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set criteria for the Dept_ID column should be in the StaticInValues collection.
    ''' </summary>
    ''' <param name="values">Provides a list of valid values.</param>
    ''' <remarks>Calling multiple methods will "and" the criteria.</remarks>
    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String))
        ' The values list must not be Nothing, because Count is read before any other check.
        ' An empty list is skipped.
        If values.Count > 0 Then
            Dim Criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            Criteria.colname = "Dept_ID"
            Criteria.op = DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Set criteria for the Dept_ID column as null.
    ''' </summary>
    ''' <remarks>Calling multiple methods will "and" the criteria.</remarks>
Public Sub SetWhere_Dept_ID_IsNull()
        ' No input is taken. Since criteria are and-ed, combining this with IsNotNull on the
        ' same column can match no row.
        m_DataQuery.AddCriteria("Dept_ID", "", "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Set criteria for the Dept_ID column for IsNotNull.
    ''' </summary>
    ''' <remarks>Calling multiple methods will "and" the criteria.</remarks>
Public Sub SetWhere_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_ID", "", "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Generated Methods for Dept_Name_TX"

    ''' <summary>
    ''' Set criteria for the Dept_Name_TX column for a an exact query with an String value.
    ''' </summary>
    ''' <param name="value">Select rows where the Dept_Name_TX column is equal to this value.</param>
    ''' <remarks>Calling multiple methods will "and" the criteria.</remarks>
Public Sub SetWhere_Dept_Name_TX_Equals(ByVal value As String)
        If (value IsNot Nothing) Then
            ' Trim is used only for the emptiness test. The value is passed as given,
            ' including any leading or trailing spaces.
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' This call omits the trailing True flag, which keeps it apart from
                ' EqualsNoCase below.
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set criteria for the Dept_Name_TX column where its value contained within the Value parameter
    ''' </summary>
    ''' <param name="value">Select rows where the Dept_Name_TX column contains this value.</param>
    ''' <remarks>Calling multiple methods will "and" the criteria.</remarks>
Public Sub SetWhere_Dept_Name_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' The trailing True is the only difference between this call and the exact
                ' Equals form that uses the same column.
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set criteria for the Dept_Name_TX column where its value starts with the Value parameter.
    ''' </summary>
    ''' <param name="value">Select rows where the Dept_Name_TX column starts with this value.</param>
    ''' <remarks>Calling multiple methods will "and" the criteria.</remarks>
Public Sub SetWhere_Dept_Name_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set criteria for the Dept_Name_TX column where its value ends with the Value parameter.
    ''' </summary>
    ''' <param name="value">Select rows where the Dept_Name_TX column ends with this value.</param>
    ''' <remarks>Calling multiple methods will "and" the criteria.</remarks>
Public Sub SetWhere_Dept_Name_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set criteria for the Dept_Name_TX column for a an exact, ignore case query with a String value.
    ''' </summary>
    ''' <param name="value">Select rows where the Dept_Name_TX column is equal to this value ignoring the case.</param>
    ''' <remarks>Calling multiple methods will "and" the criteria.</remarks>
Public Sub SetWhere_Dept_Name_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' This uses the same operator as SetWhere_Dept_Name_TX_Equals; only the
                ' trailing True makes it the ignore-case form.
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set criteria for the Dept_Name_TX column where the matching option can be provided.
    ''' </summary>
    ''' <param name="value">Select rows where the Dept_Name_TX column is equal to this value ignoring the case.</param>
    ''' <param name="QueryOption">Can be "C" for Contains, "SW" for starts with, "EW" for Ends with, 
    ''' "ENC" for Equals and Not Case Sensitve, or "E" for Equals.</param>
    ''' <remarks>Calling multiple methods will "and" the criteria.</remarks>
    Public Sub SetWhere_Dept_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' The recognised codes are "C", "E" or empty, "SW", "EW" and "ENC". Any other
                ' code adds no criterion, with no error raised.
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set criteria for the Dept_Name_TX column should be in the StaticInValues collection.
    ''' </summary>
    ''' <param name="values">Provides a list of valid values.</param>
    ''' <remarks>Calling multiple methods will "and" the criteria.</remarks>
    Public Sub SetWhere_Dept_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            Criteria.colname = "Dept_Name_TX"
            Criteria.op = DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Set criteria for the Dept_Name_TX column as null.
    ''' </summary>
    ''' <remarks>Calling multiple methods will "and" the criteria.</remarks>
Public Sub SetWhere_Dept_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Dept_Name_TX", "", "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Set criteria for the Dept_Name_TX column for IsNotNull.
    ''' </summary>
    ''' <remarks>Calling multiple methods will "and" the criteria.</remarks>
Public Sub SetWhere_Dept_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Dept_Name_TX", "", "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Generated Methods for Dol_Sold_NR"
    ''' <summary>
    ''' Set criteria for the Dol_Sold_NR column for a an exact query with an Decimal value.
    ''' </summary>
    ''' <param name="value">Select rows where the Dol_Sold_NR column is equal to this value.</param>
    ''' <remarks>Calling multiple methods will "and" the criteria.</remarks>
Public Sub SetWhere_Dol_Sold_NR_Equals(ByVal value As String)
        If (value IsNot Nothing) Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' A zero amount cannot be filtered through Equals, because "0" and "0.00" both
                ' add nothing.
                If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("Dol_Sold_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set criteria for the Dol_Sold_NR column where its value is greater than the StartValue parameter.
    ''' </summary>
    ''' <param name="value">Select rows where the Dol_Sold_NR column is greater than this value.</param>
    ''' <remarks>Calling multiple methods will "and" the criteria.</remarks>
Public Sub SetWhere_Dol_Sold_NR_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' A zero amount is accepted here, so "0" keeps only rows sold above zero.
                If IsNumeric(value) Then
                    m_DataQuery.AddCriteria("Dol_Sold_NR", Value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set criteria for the Dol_Sold_NR column should be in the StaticInValues collection.
    ''' </summary>
    ''' <param name="values">Provides a list of valid values.</param>
    ''' <remarks>Calling multiple methods will "and" the criteria.</remarks>
    Public Sub SetWhere_Dol_Sold_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            Criteria.colname = "Dol_Sold_NR"
            Criteria.op = DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Set criteria for the Dol_Sold_NR column as null.
    ''' </summary>
    ''' <remarks>Calling multiple methods will "and" the criteria.</remarks>
Public Sub SetWhere_Dol_Sold_NR_IsNull()
        m_DataQuery.AddCriteria("Dol_Sold_NR", "", "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Set criteria for the Dol_Sold_NR column for IsNotNull.
    ''' </summary>
    ''' <remarks>Calling multiple methods will "and" the criteria.</remarks>
Public Sub SetWhere_Dol_Sold_NR_IsNotNull()
        m_DataQuery.AddCriteria("Dol_Sold_NR", "", "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Generated Methods for Sale_Dtl_DT"
    ''' <summary>
    ''' Set criteria for the Sale_Dtl_DT column for a an exact query with an DateTime value.
    ''' </summary>
    ''' <param name="value">Select rows where the Sale_Dtl_DT column is equal to this value.</param>
    ''' <remarks>Calling multiple methods will "and" the criteria.</remarks>
Public Sub SetWhere_Sale_Dtl_DT_Equals(ByVal value As String)
        If (value IsNot Nothing) Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' IsDate and CDate both follow the current culture, so the day and month order
                ' of text input depends on it.
                If IsDate(value) Then
                    m_DataQuery.AddCriteria("Sale_Dtl_DT", CDate(value), "DateTime", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set criteria for the Sale_Dtl_DT column where its value is greater than the StartValue parameter.
    ''' </summary>
    ''' <param name="StartValue">Select rows where the Sale_Dtl_DT column is greater than this value.</param>
    ''' <param name="EndValue">Select rows where the Sale_Dtl_DT column is less than this value.</param>
    ''' <remarks>Calling multiple methods will "and" the criteria.</remarks>
Public Sub SetWhere_Sale_Dtl_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' This overload always truncates, so only the date part of Sale_Dtl_DT is compared by
        ' default.
        SetWhere_Sale_Dtl_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Set criteria for the Sale_Dtl_DT column where its value is equal to a date
    ''' </summary>
    ''' <param name="StartValue">Select rows where the Sale_Dtl_DT column is equal to this value.</param>
    ''' <param name="EndValue">Select rows where the Sale_Dtl_DT column is less than this value.</param>
    ''' <param name="TruncDateField">True, the Date portion of Sale_Dtl_DT field will be used in where clause.</param>
    ''' <remarks>Calling multiple methods will "and" the criteria.</remarks>
Public Sub SetWhere_Sale_Dtl_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue is tested for Nothing. A Nothing EndValue is accepted, because
        ' IsDate(Nothing) returns False and control moves to the single-date branch.
        If (StartValue IsNot Nothing) Then
            If Not String.IsNullOrEmpty(StartValue.Trim()) Then
                ' Both ends must parse as dates for a range. The order is not checked or
                ' swapped, so the caller must pass the earlier date first.
                If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                    Dim RngCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                    RngCriteria.colname = "Sale_Dtl_DT"
                    RngCriteria.value = CDate(StartValue)
                    RngCriteria.Endvalue = CDate(EndValue)
                    ' Both ends are inclusive. With TruncDate set, the parameter note says
                    ' only the date part is used, so the whole end day counts.
                    RngCriteria.op = DataqueryOps.Between
                    RngCriteria.TruncDate = TruncDateField
                ElseIf IsDate(StartValue) Then
                    Dim RngCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                    RngCriteria.colname = "Sale_Dtl_DT"
                    RngCriteria.value = CDate(StartValue)
                    RngCriteria.op = DataqueryOps._Equals
                    RngCriteria.TruncDate = TruncDateField
                    ' When the end value is empty, this branch sets the same fields as
                    ' SetWhere_Sale_Dtl_DT_DateTrunc, with the caller's TruncDateField in
                    ' place of its fixed True.
                    RngCriteria.DataType = "DateTime"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set criteria for the Sale_Dtl_DT column where its value is equal to a date
    ''' </summary>
    ''' <param name="value">Select rows where the Sale_Dtl_DT column is equal to this value.</param>
    ''' <remarks>Calling multiple methods will "and" the criteria.</remarks>
Public Sub SetWhere_Sale_Dtl_DT_DateTrunc(ByVal value As String)
        ' With a usable date this behaves like SetWhere_Sale_Dtl_DT_Range(value, Nothing,
        ' True).
        If (value IsNot Nothing) Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsDate(value) Then
                    Dim RngCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                    RngCriteria.colname = "Sale_Dtl_DT"
                    RngCriteria.value = CDate(value)
                    RngCriteria.op = DataqueryOps._Equals
                    RngCriteria.TruncDate = True
                    RngCriteria.DataType = "DateTime"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set criteria for the Sale_Dtl_DT column where its value is greater than the StartValue parameter.
    ''' </summary>
    ''' <param name="value">Select rows where the Sale_Dtl_DT column is greater than this value.</param>
    ''' <remarks>Calling multiple methods will "and" the criteria.</remarks>
Public Sub SetWhere_Sale_Dtl_DT_GreaterThan(ByVal value As DateTime)
        ' The parameter is a DateTime, so no parsing or emptiness check applies. Passing
        ' Nothing in Visual Basic yields DateTime.MinValue, which still adds a criterion. No
        ' TruncDate is set here.
        m_DataQuery.AddCriteria("Sale_Dtl_DT", Value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Set criteria for the Sale_Dtl_DT column where its value is less than the EndValue parameter.
    ''' </summary>
    ''' <param name="value">Select rows where the Sale_Dtl_DT column is less than this value.</param>
    ''' <remarks>Calling multiple methods will "and" the criteria.</remarks>
Public Sub SetWhere_Sale_Dtl_DT_LessThan(ByVal value As DateTime)
        ' As with GreaterThan, Nothing arrives as DateTime.MinValue and a criterion is still
        ' added.
        m_DataQuery.AddCriteria("Sale_Dtl_DT", Value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Set criteria for the Sale_Dtl_DT column as null.
    ''' </summary>
    ''' <remarks>Calling multiple methods will "and" the criteria.</remarks>
Public Sub SetWhere_Sale_Dtl_DT_IsNull()
        m_DataQuery.AddCriteria("Sale_Dtl_DT", "", "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Set criteria for the Sale_Dtl_DT column for IsNotNull.
    ''' </summary>
    ''' <remarks>Calling multiple methods will "and" the criteria.</remarks>
Public Sub SetWhere_Sale_Dtl_DT_IsNotNull()
        m_DataQuery.AddCriteria("Sale_Dtl_DT", "", "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Generated Methods for Transaction_Count"
    ''' <summary>
    ''' Set criteria for the Transaction_Count column for a an exact query with an Decimal value.
    ''' </summary>
    ''' <param name="value">Select rows where the Transaction_Count column is equal to this value.</param>
    ''' <remarks>Calling multiple methods will "and" the criteria.</remarks>
Public Sub SetWhere_Transaction_Count_Equals(ByVal value As String)
        If (value IsNot Nothing) Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' A transaction count of exactly zero cannot be selected through Equals,
                ' because a zero value is read as no filter. IsNull or GreaterThan are the
                ' other routes.
                If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("Transaction_Count", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set criteria for the Transaction_Count column where its value is greater than the StartValue parameter.
    ''' </summary>
    ''' <param name="value">Select rows where the Transaction_Count column is greater than this value.</param>
    ''' <remarks>Calling multiple methods will "and" the criteria.</remarks>
Public Sub SetWhere_Transaction_Count_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' Zero passes here, so "0" selects rows with at least one transaction when
                ' counts are whole numbers.
                If IsNumeric(value) Then
                    m_DataQuery.AddCriteria("Transaction_Count", Value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set criteria for the Transaction_Count column should be in the StaticInValues collection.
    ''' </summary>
    ''' <param name="values">Provides a list of valid values.</param>
    ''' <remarks>Calling multiple methods will "and" the criteria.</remarks>
    Public Sub SetWhere_Transaction_Count_IN_List(ByVal values As List(Of String))
        ' The values list must not be Nothing. An empty list is skipped.
        If values.Count > 0 Then
            Dim Criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            Criteria.colname = "Transaction_Count"
            Criteria.op = DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Set criteria for the Transaction_Count column as null.
    ''' </summary>
    ''' <remarks>Calling multiple methods will "and" the criteria.</remarks>
Public Sub SetWhere_Transaction_Count_IsNull()
        ' This adds a criterion on every call, with no input to validate.
        m_DataQuery.AddCriteria("Transaction_Count", "", "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Set criteria for the Transaction_Count column for IsNotNull.
    ''' </summary>
    ''' <remarks>Calling multiple methods will "and" the criteria.</remarks>
Public Sub SetWhere_Transaction_Count_IsNotNull()
        m_DataQuery.AddCriteria("Transaction_Count", "", "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
End Class
