' Adds filter conditions on the Ref_Sale_Dtl_CD, Amount, name_tx, Store_ID and Sale_DT columns to
' the query object inherited from BaseQueryHelper. Most methods validate a string argument and
' pass one criterion to m_DataQuery.addCriteria. The IN-list, date-range and date-truncation
' methods instead fill in a criterion from NewQueryCriteria property by property. Input that is
' blank, non-numeric, not a date or an empty list adds nothing and raises no error. The null and
' not-null checks take no argument and add their criterion on every call.
Imports System.Collections.Generic
Imports GalriVik
Public Class V_MfgDiscountQueryHelper
    Inherits BaseQueryHelper


#Region "Custom Where() Methods"

    Public Sub SetWhere_Ref_Sale_Dtl_CD_Equals(ByVal value As String)
        ' Whitespace-only codes add nothing. Equals passes no fifth argument to addCriteria, while
        ' Contains, StartsWith, EndsWith and EqualsNoCase all pass True.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.addCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Ref_Sale_Dtl_CD_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.addCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Sale_Dtl_CD_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.addCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Sale_Dtl_CD_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.addCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Sale_Dtl_CD_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Same operator as SetWhere_Ref_Sale_Dtl_CD_Equals; only the trailing True flag
            ' differs.
            m_DataQuery.addCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on QueryOption: "C", "E", "SW", "EW" and "ENC" add the same criterion as the
    ''' matching single-purpose method, and any other code adds nothing. Select Case takes the first
    ''' matching case, so an empty QueryOption is caught by the "E" line and behaves like Equals.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C" : m_DataQuery.addCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.Contains, True)
                Case "E", "" : m_DataQuery.addCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals)
                Case "SW" : m_DataQuery.addCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.StartsWith, True)
                Case "EW" : m_DataQuery.addCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", "" : m_DataQuery.addCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals, True)
                Case Else : 'do nothing
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Builds an IN criterion from the given list through NewQueryCriteria. An empty list adds
    ''' nothing, and the strings are passed as they are with no per-item check or trimming.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Ref_Sale_Dtl_CD"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_Ref_Sale_Dtl_CD_IsNull()
        ' String.Empty only fills the value slot; the IsNull operator needs no comparison value.
        m_DataQuery.addCriteria("Ref_Sale_Dtl_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Sale_Dtl_CD_IsNotNull()
        m_DataQuery.addCriteria("Ref_Sale_Dtl_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_Amount_Equals(ByVal value As String)
        ' Zero is treated like blank input: "0" adds no Amount filter, while "-3" passes IsNumeric
        ' and the zero check and is added as the Decimal -3.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.addCriteria("Amount", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Amount_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' No zero check and no conversion here, so "0" is accepted and the raw text is passed
            ' with "Decimal" as its declared type.
            m_DataQuery.addCriteria("Amount", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' As with the other IN-list methods, an empty list adds nothing and the items stay strings
    ''' rather than being converted to Decimal.
    ''' </summary>
    Public Sub SetWhere_Amount_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Amount"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_Amount_IsNull()
        m_DataQuery.addCriteria("Amount", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Amount_IsNotNull()
        m_DataQuery.addCriteria("Amount", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_name_tx_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.addCriteria("name_tx", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_name_tx_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.addCriteria("name_tx", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_name_tx_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.addCriteria("name_tx", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_name_tx_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.addCriteria("name_tx", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_name_tx_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.addCriteria("name_tx", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same option codes as SetWhere_Ref_Sale_Dtl_CD. For example ("Smi", "SW") adds a
    ''' StartsWith criterion on name_tx with the True flag, ("Smi", "") adds an Equals criterion,
    ''' and ("Smi", "X") adds nothing.
    ''' </summary>
    Public Sub SetWhere_name_tx(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C" : m_DataQuery.addCriteria("name_tx", value, "String", DataqueryOps.Contains, True)
                Case "E", "" : m_DataQuery.addCriteria("name_tx", value, "String", DataqueryOps._Equals)
                Case "SW" : m_DataQuery.addCriteria("name_tx", value, "String", DataqueryOps.StartsWith, True)
                Case "EW" : m_DataQuery.addCriteria("name_tx", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", "" : m_DataQuery.addCriteria("name_tx", value, "String", DataqueryOps._Equals, True)
                Case Else : 'do nothing
            End Select
        End If
    End Sub
    Public Sub SetWhere_name_tx_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "name_tx"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_name_tx_IsNull()
        m_DataQuery.addCriteria("name_tx", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_name_tx_IsNotNull()
        m_DataQuery.addCriteria("name_tx", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        ' A Store_ID of "0" is ignored like blank input, so this method cannot select store zero.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.addCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Zero is accepted here, so "0" restricts results to Store_ID values above zero, with
            ' the text passed unconverted.
            m_DataQuery.addCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Store_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.addCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.addCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_Sale_DT_Equals(ByVal value As String)
        ' Only strings that IsDate accepts are used. The converted DateTime is compared without
        ' truncation, unlike SetWhere_Sale_DT_DateTrunc, so any time part of the value takes part
        ' in the match.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.addCriteria("Sale_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Defaults TruncDateField to True.
        SetWhere_Sale_DT_Range(StartValue, EndValue, True)
    End Sub
    Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A usable StartValue is required; with only an EndValue, nothing is added.
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' When both ends are valid dates, a Between criterion from start to end is added. If
            ' the end is empty or not a date, the code falls back to an Equals match on the start
            ' date alone. For example, a valid start with a blank end yields the same criterion as
            ' SetWhere_Sale_DT_DateTrunc when TruncDateField is True.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Sale_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    ' Carries the caller's flag through to the criterion; the two-argument
                    ' overload always passes True.
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Sale_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    Public Sub SetWhere_Sale_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' Same criterion as the single-date branch of SetWhere_Sale_DT_Range with
            ' TruncDateField True.
            With m_DataQuery.NewQueryCriteria
                .colname = "Sale_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Takes a DateTime directly, so there is no validation step and the criterion is added on
    ''' every call; SetWhere_Sale_DT_LessThan works the same way.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.addCriteria("Sale_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Sale_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.addCriteria("Sale_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Sale_DT_IsNull()
        ' Null checks add their criterion unconditionally; String.Empty only fills the value slot.
        m_DataQuery.addCriteria("Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Sale_DT_IsNotNull()
        m_DataQuery.addCriteria("Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub


#End Region

End Class
