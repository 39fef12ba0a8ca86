' Adds filter conditions on the Lot_ID and LotTotal columns to the m_DataQuery inherited from
' BaseQueryHelper. Each method checks its string argument and, only when it passes, hands one
' criterion to addCriteria, so several calls build up conditions on the same query object.
Imports GalriVik
Public Class V_LotTotalsQueryHelper
    Inherits BaseQueryHelper

#Region "Custom Where() Methods"

    Public Sub SetWhere_Lot_ID_Equals(ByVal value As String)
        ' Blank, non-numeric or zero input adds nothing, so "0" cannot select Lot_ID zero; "12.5"
        ' is converted and added as the Decimal 12.5.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.addCriteria("Lot_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Lot_ID_GreaterThan(ByVal value As String)
        ' Unlike the Equals form, zero is accepted here and the text is passed unconverted, with
        ' "Decimal" as the declared type.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.addCriteria("Lot_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Lot_ID_IsNull()
        ' Takes no value and adds its criterion on every call; String.Empty only fills the value
        ' slot.
        m_DataQuery.addCriteria("Lot_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_LotTotal_Equals(ByVal value As String)
        ' Same rule as the Lot_ID form: "0" or blank adds no LotTotal filter.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.addCriteria("LotTotal", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_LotTotal_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.addCriteria("LotTotal", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_LotTotal_IsNull()
        m_DataQuery.addCriteria("LotTotal", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


#End Region

End Class
