' Builds WHERE criteria for two query helpers: a customer view, filtered by customer group and
' license expiration date, and a monthly item-sales view, filtered by item, quantity, totals,
' month, year, store and sale date. Each SetWhere call adds to the DataQuery inherited from
' BaseQueryHelper in one of two ways: AddCriteria takes the column, value, type tag and operator,
' while NewQueryCriteria returns a criterion whose fields are then filled in place. String inputs
' are checked first, and a blank or unparseable one adds nothing, with no error. Calls accumulate,
' so a caller combines filters by calling several setters on the same helper.
Imports System.Data.SqlClient
Imports GalriVik

Partial Public Class V_CustomerQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' An empty list adds no criterion, so the column is left unfiltered rather than matching
    ''' nothing. A Nothing list throws on Count. The list object itself is stored in StaticInValues,
    ''' and no DataType is set.
    ''' </summary>
    Public Sub SetWhere_CustsGroup_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "CustsGroup"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' IsNull and IsNotNull pass String.Empty only as a placeholder value, because the operator
    ''' itself carries the test.
    ''' </summary>
    Public Sub SetWhere_CustsGroup_IsNull()
        m_DataQuery.AddCriteria("CustsGroup", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_CustsGroup_IsNotNull()
        m_DataQuery.AddCriteria("CustsGroup", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' A Nothing, blank or non-date string falls into the empty branch and silently adds nothing.
    ''' Otherwise CDate parses the text using the current culture's date rules.
    ''' </summary>
    Public Sub SetWhere_License_Expiration_DT_Equals(value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsDate(value) = False) Then
        Else
            m_DataQuery.AddCriteria("License_Expiration_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Defaults TruncDateField to True, so callers of this overload get date truncation.
    ''' </summary>
    Public Sub SetWhere_License_Expiration_DT_Range(StartValue As String, EndValue As String)
        SetWhere_License_Expiration_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' A blank start adds nothing, whatever the end is. If start and end both parse, a Between
    ''' criterion is built. If only the start parses, for example when the end is blank or Nothing
    ''' (IsDate gives False), the method falls back to Equals on the start alone. If the start does
    ''' not parse, nothing is added.
    ''' </summary>
    Public Sub SetWhere_License_Expiration_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If (StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim)) Then Return
        If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
            Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            dqc.colname = "License_Expiration_DT"
            dqc.value = CDate(StartValue)
            dqc.Endvalue = CDate(EndValue)
            dqc.op = DataqueryOps.Between
            dqc.TruncDate = TruncDateField
        ElseIf (IsDate(StartValue)) Then
            Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            dqc.colname = "License_Expiration_DT"
            dqc.value = CDate(StartValue)
            dqc.op = DataqueryOps._Equals
            dqc.TruncDate = TruncDateField
            dqc.DataType = "DateTime"
        End If
    End Sub


    ''' <summary>
    ''' Same as the Equals setter, except TruncDate is always True.
    ''' </summary>
    Public Sub SetWhere_License_Expiration_DT_DateTrunc(value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsDate(value) = False) Then
        Else
            Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            dqc.colname = "License_Expiration_DT"
            dqc.value = CDate(value)
            dqc.op = DataqueryOps._Equals
            dqc.TruncDate = True
            dqc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' No validation is done on the DateTime argument, and the comparison is strictly greater. A
    ''' default DateTime is sent as it is.
    ''' </summary>
    Public Sub SetWhere_License_Expiration_DT_GreaterThan(value As System.DateTime)
        m_DataQuery.AddCriteria("License_Expiration_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_License_Expiration_DT_LessThan(value As System.DateTime)
        m_DataQuery.AddCriteria("License_Expiration_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_License_Expiration_DT_IsNull()
        m_DataQuery.AddCriteria("License_Expiration_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_License_Expiration_DT_IsNotNull()
        m_DataQuery.AddCriteria("License_Expiration_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

End Class

''' <summary>
''' Query helper for monthly item-sales rows. Numeric setters tag values as "Decimal", and Sale_DT
''' setters tag them as "DateTime".
''' </summary>
Public Class V_ItemMonthSaleQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Empty constructor. Setup comes only from BaseQueryHelper.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Adds nothing when Year is Nothing or blank. Month is not validated. Year is stored as the
    ''' raw string with no DataType.
    ''' </summary>
    Public Sub SetWhere_MonthYears(Month As Integer, Year As String)
        If (Year Is Nothing OrElse String.IsNullOrEmpty(Year.Trim)) Then
        Else
            ' The constant criterion "1" = 1 always holds and opens the outer parenthesis, so the
            ' Or added below stays inside this group instead of loosening criteria added before or
            ' after.
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dqc.colname = "1"
            dqc.value = 1
            dqc.op = DataqueryOps._Equals
            dqc.StartParen = True
            dqc.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And

            ' This criterion opens the inner group, which the next criterion closes. Read with
            ' each condition joining to the next criterion, the result is (1 = 1 AND (Month >= m
            ' AND Year >= y) OR Year > y). With m = 3, this admits rows from month 3 onward in
            ' year y and every month of any later year.
            dqc = Me.DataQuery.NewQueryCriteria
            dqc.colname = "Month"
            dqc.value = Month
            dqc.op = DataqueryOps.GreaterThanOrEqualTo
            dqc.StartParen = True
            dqc.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And

            dqc = Me.DataQuery.NewQueryCriteria
            dqc.colname = "Year"
            dqc.value = Year
            dqc.op = DataqueryOps.GreaterThanOrEqualTo
            dqc.EndParen = True
            dqc.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or

            ' The strict Year comparison closes the outer group opened by the constant criterion.
            ' Its _And joins the whole group to whatever criterion follows.
            dqc = Me.DataQuery.NewQueryCriteria
            dqc.colname = "Year"
            dqc.value = Year
            dqc.op = DataqueryOps.GreaterThan
            dqc.EndParen = True
            dqc.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
        End If
    End Sub

    ''' <summary>
    ''' Groups Month &gt;= Month with Year &gt;= the current year in one parenthesis. Both bounds
    ''' must hold together, and neither value is validated.
    ''' </summary>
    Public Sub SetWhere_Month(Month As Integer)
        Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
        dqc.colname = "Month"
        dqc.value = Month
        dqc.op = DataqueryOps.GreaterThanOrEqualTo
        dqc.StartParen = True
        dqc.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And

        dqc = Me.DataQuery.NewQueryCriteria
        dqc.colname = "Year"
        ' The year comes from the local clock at the moment of the call, not from any argument.
        dqc.value = Now.Year
        dqc.op = DataqueryOps.GreaterThanOrEqualTo
        dqc.EndParen = True
        dqc.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
    End Sub


    ''' <summary>
    ''' Zero is treated like blank input and adds no criterion, so Item_ID cannot be filtered to
    ''' equal 0. A value such as "12.5" passes IsNumeric and CDec turns it into 12.5. Every _Equals
    ''' numeric setter below follows these same rules.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False OrElse CDbl(value) = 0) Then
        Else
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero is allowed here. The value is passed as the raw string with the "Decimal" tag and is
    ''' not converted with CDec, unlike the Equals setter. The other _GreaterThan numeric setters
    ''' behave the same way.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False) Then
        Else
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' String.Empty is only a placeholder, because IsNull needs no value.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Qty_Equals(value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False OrElse CDbl(value) = 0) Then
        Else
            m_DataQuery.AddCriteria("Qty", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Qty_GreaterThan(value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False) Then
        Else
            m_DataQuery.AddCriteria("Qty", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Qty_IsNull()
        m_DataQuery.AddCriteria("Qty", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_CostTotal_Equals(value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False OrElse CDbl(value) = 0) Then
        Else
            m_DataQuery.AddCriteria("CostTotal", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_CostTotal_GreaterThan(value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False) Then
        Else
            m_DataQuery.AddCriteria("CostTotal", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_CostTotal_IsNull()
        m_DataQuery.AddCriteria("CostTotal", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Total_Equals(value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False OrElse CDbl(value) = 0) Then
        Else
            m_DataQuery.AddCriteria("Total", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Total_GreaterThan(value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False) Then
        Else
            m_DataQuery.AddCriteria("Total", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Total_IsNull()
        m_DataQuery.AddCriteria("Total", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Because zero is skipped, "0" adds no Month filter. A value such as "13" still passes, since
    ''' only IsNumeric is checked and not a month range.
    ''' </summary>
    Public Sub SetWhere_Month_Equals(value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False OrElse CDbl(value) = 0) Then
        Else
            m_DataQuery.AddCriteria("Month", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Month_GreaterThan(value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False) Then
        Else
            m_DataQuery.AddCriteria("Month", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Month_IsNull()
        m_DataQuery.AddCriteria("Month", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' The year is converted with CDec, whereas SetWhere_MonthYears stores its year as a string.
    ''' </summary>
    Public Sub SetWhere_Year_Equals(value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False OrElse CDbl(value) = 0) Then
        Else
            m_DataQuery.AddCriteria("Year", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Year_GreaterThan(value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False) Then
        Else
            m_DataQuery.AddCriteria("Year", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Year_IsNull()
        m_DataQuery.AddCriteria("Year", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Store_ID_Equals(value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False OrElse CDbl(value) = 0) Then
        Else
            m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Store_ID_GreaterThan(value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False) Then
        Else
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' CDate parses with current-culture rules. A blank or non-date input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_Equals(value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsDate(value) = False) Then
        Else
            m_DataQuery.AddCriteria("Sale_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Defaults TruncDateField to True.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Sale_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Follows the same branches as the License_Expiration_DT range: both dates parse gives
    ''' Between, only the start parses gives Equals, and a blank or invalid start adds nothing.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If (StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim)) Then Return
        If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
            Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            dqc.colname = "Sale_DT"
            dqc.value = CDate(StartValue)
            dqc.Endvalue = CDate(EndValue)
            dqc.op = DataqueryOps.Between
            dqc.TruncDate = TruncDateField
        ElseIf (IsDate(StartValue)) Then
            Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            dqc.colname = "Sale_DT"
            dqc.value = CDate(StartValue)
            dqc.op = DataqueryOps._Equals
            dqc.TruncDate = TruncDateField
            dqc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Always truncates, so an input carrying a time of day is compared as a date only.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_DateTrunc(value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsDate(value) = False) Then
        Else
            Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            dqc.colname = "Sale_DT"
            dqc.value = CDate(value)
            dqc.op = DataqueryOps._Equals
            dqc.TruncDate = True
            dqc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Strictly greater than the given DateTime. No truncation flag is set.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_GreaterThan(value As System.DateTime)
        m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' The "DateTime" tag accompanies a String.Empty placeholder, because IsNull needs no value.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_IsNull()
        m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

End Class
