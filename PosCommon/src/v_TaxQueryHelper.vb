' Turns raw string inputs into filter criteria on the inherited m_DataQuery for the decimal
' columns Sale_ID and TaxTotal. Each column gets Equals, GreaterThan and IsNull methods. Blank or
' non-numeric input adds nothing.
Imports GalriVik
Public Class V_TaxQueryHelper
    Inherits BaseQueryHelper


#Region "Sale_ID (decimal)"

    ''' <summary>Equals===
    ''' </summary>
    Public Sub SetWhere_Sale_ID_Equals(ByVal value As String)
        ' "0" passes IsNumeric but fails the CDbl test, so a zero Sale_ID adds no criterion; "42"
        ' adds Sale_ID = 42 as a Decimal.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Sale_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>GreaterThan >
    ''' </summary>
    Public Sub SetWhere_Sale_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Zero is accepted here, and the original string is passed without conversion.
            Me.m_DataQuery.AddCriteria("Sale_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>IsNull is NULL Or Empty string ""
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


#End Region


#Region "TaxTotal (decimal)"

    ''' <summary>Equals===
    ''' </summary>
    Public Sub SetWhere_TaxTotal_Equals(ByVal value As String)
        ' A TaxTotal of zero cannot be searched through this method, because "0" adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("TaxTotal", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>GreaterThan >
    ''' </summary>
    Public Sub SetWhere_TaxTotal_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("TaxTotal", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>IsNull is NULL Or Empty string ""
    ''' </summary>
    Public Sub SetWhere_TaxTotal_IsNull()
        ' Every call adds this criterion, with no input check.
        Me.m_DataQuery.AddCriteria("TaxTotal", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


#End Region


End Class
