' Builds filter criteria for tax records by turning loosely typed input into entries on the
' inherited m_DataQuery, with a default sort set in the constructor. Each column gets a small
' family of SetWhere methods. Numeric columns validate and convert text. Text columns choose a
' match operator. The change_dt column builds date criteria either through AddCriteria or by
' filling the object returned from NewQueryCriteria. Methods that get blank or unusable input
' return without adding anything, so a caller can pass every search field straight through and
' only the filled ones take effect; each call adds at most one criterion and nothing here removes
' one.
Imports GalriVik

Public Class PosTaxQueryHelper
    Inherits BaseQueryHelper
    Public Sub New()
        ' Queries built by this helper sort by the tax id column unless OrderBy is changed later.
        OrderBy = "Tax_ID"
    End Sub

#Region "Columns"

#Region "TAX_ID Column"

    ''' <summary>
    ''' Adds an exact match on TAX_ID only for a numeric, nonzero value. The OrElse chain runs left
    ''' to right, so Trim never sees Nothing and CDbl never sees text that IsNumeric rejected. A
    ''' value such as "0" or "0.00" gives CDbl 0 and is dropped, so this method cannot filter on
    ''' zero, while "12" is converted with CDec and added as the Decimal 12.
    ''' </summary>
    Public Sub SetWhere_TAX_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("TAX_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Unlike the Equals method, zero is allowed here and the text goes to AddCriteria unconverted,
    ''' with "Decimal" as the type name; "0" therefore still adds a criterion.
    ''' </summary>
    Public Sub SetWhere_TAX_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("TAX_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Takes no input, so it always adds a criterion; String.Empty only fills the value argument.
    ''' </summary>
    Public Sub SetWhere_TAX_ID_IsNull()
        m_DataQuery.AddCriteria("TAX_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

#End Region
#Region "TAX_CODE Column"

    ''' <summary>
    ''' Only the blank check trims, so the value is passed as typed: " A1 " keeps its spaces, while
    ''' "   " adds nothing. Unlike the Contains, StartsWith, EndsWith and EqualsNoCase calls, no
    ''' trailing True argument is passed.
    ''' </summary>
    Public Sub SetWhere_TAX_CODE_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("TAX_CODE", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_TAX_CODE_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("TAX_CODE", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_TAX_CODE_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("TAX_CODE", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_TAX_CODE_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("TAX_CODE", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Identical to SetWhere_TAX_CODE_Equals except for the trailing True argument to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_TAX_CODE_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("TAX_CODE", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatches on a short option code: "C" for contains, "E" or empty for plain equals, "SW" for
    ''' starts with, "EW" for ends with, and "ENC" for equals with the trailing True. The tests run
    ''' in order, so an empty option takes the "E" branch, and because VB string = treats Nothing as
    ''' an empty string, a Nothing option does too. Any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_TAX_CODE(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("TAX_CODE", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("TAX_CODE", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("TAX_CODE", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("TAX_CODE", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("TAX_CODE", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    Public Sub SetWhere_TAX_CODE_IsNull()
        m_DataQuery.AddCriteria("TAX_CODE", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

#End Region
#Region "DESCRIPTION Column"

    ''' <summary>
    ''' DESCRIPTION uses the same guards and operator choices as TAX_CODE; only the column name
    ''' differs.
    ''' </summary>
    Public Sub SetWhere_DESCRIPTION_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("DESCRIPTION", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_DESCRIPTION_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("DESCRIPTION", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_DESCRIPTION_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("DESCRIPTION", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_DESCRIPTION_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("DESCRIPTION", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_DESCRIPTION_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("DESCRIPTION", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option codes work as in SetWhere_TAX_CODE: ("Gen", "SW") adds a StartsWith criterion with
    ''' True, while ("Gen", "X") matches no branch and adds nothing.
    ''' </summary>
    Public Sub SetWhere_DESCRIPTION(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("DESCRIPTION", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("DESCRIPTION", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("DESCRIPTION", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("DESCRIPTION", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("DESCRIPTION", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    Public Sub SetWhere_DESCRIPTION_IsNull()
        m_DataQuery.AddCriteria("DESCRIPTION", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

#End Region
#Region "TAX_RATE Column"

    ''' <summary>
    ''' Same rules as the TAX_ID equality filter: "0" is skipped, and "7.25" becomes the Decimal
    ''' 7.25.
    ''' </summary>
    Public Sub SetWhere_TAX_RATE_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("TAX_RATE", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' There is no zero check, so "0" still adds a criterion, and the text itself rather than a
    ''' Decimal is handed over.
    ''' </summary>
    Public Sub SetWhere_TAX_RATE_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("TAX_RATE", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_TAX_RATE_IsNull()
        m_DataQuery.AddCriteria("TAX_RATE", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

#End Region
#Region "Min_Taxable_NR Column"

    ''' <summary>
    ''' Numeric filters for Min_Taxable_NR follow the TAX_ID pattern, including dropping a zero
    ''' equality value.
    ''' </summary>
    Public Sub SetWhere_Min_Taxable_NR_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Min_Taxable_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Min_Taxable_NR_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Min_Taxable_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Min_Taxable_NR_IsNull()
        m_DataQuery.AddCriteria("Min_Taxable_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

#End Region
#Region "Store_ID Column"

    ''' <summary>
    ''' A store id of 0 cannot be matched through this method, because the nonzero check returns
    ''' before AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

#End Region
#Region "change_dt Column"

    ''' <summary>
    ''' IsDate guards CDate, so text that is not a date is dropped instead of throwing. The match is
    ''' added through AddCriteria and passes no truncation flag, unlike
    ''' SetWhere_change_dt_DateTrunc, which sets TruncDate.
    ''' </summary>
    Public Sub SetWhere_change_dt_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("change_dt", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Shorthand that passes True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_change_dt_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_change_dt_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' A Nothing or blank StartValue adds nothing. With both values dates, a Between criterion gets
    ''' both ends. If only StartValue is a date, it falls back to an equality on the start; that
    ''' covers an EndValue that is blank, Nothing or unparseable, since IsDate returns False for
    ''' each. A StartValue that is not a date adds nothing even when EndValue is valid.
    ''' </summary>
    Public Sub SetWhere_change_dt_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
            Exit Sub
        End If
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            ' Fields are filled one by one on the object NewQueryCriteria returns; this branch
            ' sets no DataType, unlike the equality branch below.
            With m_DataQuery.NewQueryCriteria
                .colname = "change_dt"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataqueryOps.Between
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "change_dt"
                .value = CDate(StartValue)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Gives the same criterion as the range method called with only a start date and
    ''' TruncDateField True: an equality on change_dt with TruncDate set and DataType "DateTime".
    ''' </summary>
    Public Sub SetWhere_change_dt_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then
            Exit Sub
        End If
        With m_DataQuery.NewQueryCriteria
            .colname = "change_dt"
            .value = CDate(value)
            .op = DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With
    End Sub
    ''' <summary>
    ''' Takes a Date rather than text, so there is no parsing or blank check and a criterion is
    ''' always added, even for the default Date value.
    ''' </summary>
    Public Sub SetWhere_change_dt_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("change_dt", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_change_dt_IsNull()
        m_DataQuery.AddCriteria("change_dt", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

#End Region

#End Region

End Class
