' Builds filter criteria on the numeric columns Cust_ID and Amnt_NR through the inherited
' m_DataQuery, with values typed "Decimal". Single-value setters check that the string is numeric
' before using it and return otherwise. The large-list setter renders the numeric entries into
' text placed on NamedSubQuery instead of StaticInValues.
#Region "Imports"
Imports System
Imports System.Xml.Serialization
Imports System.Collections.Generic
Imports GalriVik
Imports Newtonsoft.Json

#End Region

#Region "V_CustomerPymtBalanceLiteQueryHelper"
''' <summary>
'''  Search query helper for V_CustomerPymtBalanceLite entity.
''' </summary>
Public Class V_CustomerPymtBalanceLiteQueryHelper
    Inherits BaseQueryHelper

#Region "Setting Search Where conditions for Cust_ID"

    ''' <summary>
    ''' Joins the values into one comma-separated string, for example "12", "7", "30" gives "12,
    ''' 7, 30". Entries are not quoted; non-numeric ones are skipped, the rest are written in
    ''' invariant culture, and "NULL" stands in when none is left.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IN_LargeList(ByVal values As System.Collections.Generic.List(Of String))
        ' A Nothing list throws NullReferenceException at Count, and an empty list builds nothing.
        If (values.Count > 0) Then
            Dim dQC As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dQC.colname = "Cust_ID"
            dQC.op = DataqueryOps.InQuery
            Dim strValues As String = String.Empty
            For Each dValue As String In values
                ' IsNumeric and CDec read the text in the current culture, and the result is
                ' written in invariant culture. For example, "007" becomes "7".
                If Not IsNumeric(dValue) Then Continue For
                If strValues <> String.Empty Then
                    strValues = strValues + ", "
                End If
                strValues = strValues + CDec(dValue).ToString(Globalization.CultureInfo.InvariantCulture)
            Next
            If strValues = String.Empty Then strValues = "NULL"
            dQC.NamedSubQuery = strValues
        End If
    End Sub

    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
        ' The order of the checks matters: OrElse stops before Trim on Nothing and before the
        ' comparison with 0 on non-numeric text. Because that comparison is numeric, "0", "00" and
        ' "0.0" all return here, so this setter never adds Cust_ID = 0.
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) OrElse Not (IsNumeric(value)) OrElse value = 0 Then Return
        m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) OrElse Not (IsNumeric(value)) Then Return
        ' Unlike Equals, this passes the original string rather than CDec(value) and has no zero
        ' check, so "0" adds a GreaterThan criterion.
        m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Unlike the large-list form, entries go into StaticInValues unchecked, so non-numeric strings
    ''' are kept.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim dQC As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dQC.colname = "Cust_ID"
            dQC.op = DataqueryOps.InQuery
            dQC.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Cust_ID_IsNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Cust_ID_IsNotNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Setting Search Where conditions for Amnt_NR"
    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
        ' Same zero rule as Cust_ID: "0.00" is numeric and equals 0, so no criterion is added.
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) OrElse Not (IsNumeric(value)) OrElse value = 0 Then Return
        m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) OrElse Not (IsNumeric(value)) Then Return
        m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Amnt_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim dQC As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dQC.colname = "Amnt_NR"
            dQC.op = DataqueryOps.InQuery
            dQC.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region

End Class
#End Region
