''' <summary>
''' Each SetWhere method adds at most one criterion on one column of the view. Input that fails its
''' check is skipped silently rather than raising an error.
''' </summary>
Public Class V_InvoiceLocBalanceQueryHelper
  Inherits GalriVik.BaseQueryHelper
#Region "specific column query methods"
  ''' <summary>
  ''' Set Where query Invoice_ID Equals to a specific decimal value
  ''' </summary>
  ''' <remarks>Generate by SQLSDac</remarks>
  Public Sub SetWhere_Invoice_ID_Equals(ByVal value As String)
    ' Blank, whitespace-only, non-numeric and zero input all leave the query unchanged. Because
    ' "0" and "0.00" both give CDbl = 0, this method can never match an Invoice_ID of zero.
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then
      Exit Sub
    End If
    ' The value is converted to Decimal here, while the greater-than filter passes the string
    ' through as given.
    m_DataQuery.AddCriteria("Invoice_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
  End Sub
  ''' <summary>
  ''' Set Where query Invoice_ID Greater Than specific decimal value
  ''' </summary>
  ''' <remarks>Generate by SQLSDac</remarks>
  Public Sub SetWhere_Invoice_ID_GreaterThan(ByVal value As String)
    ' Unlike the equals filter, zero is accepted here, so "0" yields Invoice_ID > 0.
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then
      Exit Sub
    End If
    ' The string goes in with only the "Decimal" type name, so any conversion happens inside the
    ' query object.
    m_DataQuery.AddCriteria("Invoice_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
  End Sub
  ''' <summary>
  ''' Set Where QueryCriteria Invoice_ID IN (value1, value2, ... ) with QueryCriteria list
  ''' </summary>
  ''' <remarks>Generate by SQLSDac</remarks>
  Public Sub SetWhere_Invoice_ID_IN_List(values As List(Of String))
    ' An empty list adds no criterion at all. The entries are not checked for being numeric,
    ' unlike the single-value filters.
    If values.Count > 0 Then
      With MyBase.DataQuery.NewQueryCriteria
        .colname = "Invoice_ID"
        .op = GalriVik.DataqueryOps.InQuery
        .StaticInValues = values
      End With
    End If
  End Sub
  ''' <summary>
  ''' Set Where Query Invoice_ID IsNull
  ''' </summary>
  ''' <remarks>Generate by SQLSDac</remarks>
  Public Sub SetWhere_Invoice_ID_IsNull()
    ' This takes no input, so each call adds the criterion unconditionally.
    m_DataQuery.AddCriteria("Invoice_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
  End Sub
  ''' <summary>
  ''' Set Where Query Invoice_ID IsNotNull
  ''' </summary>
  ''' <remarks>Generate by SQLSDac</remarks>
  Public Sub SetWhere_Invoice_ID_IsNotNull()
    m_DataQuery.AddCriteria("Invoice_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
  End Sub
  ''' <summary>
  ''' Set Where query Pymt_Amnt_NR Equals to a specific decimal value
  ''' </summary>
  ''' <remarks>Generate by SQLSDac</remarks>
  Public Sub SetWhere_Pymt_Amnt_NR_Equals(ByVal value As String)
    ' Same rule as for Invoice_ID: a zero payment amount cannot be matched by this method.
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then
      Exit Sub
    End If
    m_DataQuery.AddCriteria("Pymt_Amnt_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
  End Sub
  ''' <summary>
  ''' Set Where query Pymt_Amnt_NR Greater Than specific decimal value
  ''' </summary>
  ''' <remarks>Generate by SQLSDac</remarks>
  Public Sub SetWhere_Pymt_Amnt_NR_GreaterThan(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then
      Exit Sub
    End If
    m_DataQuery.AddCriteria("Pymt_Amnt_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
  End Sub
  ''' <summary>
  ''' Set Where QueryCriteria Pymt_Amnt_NR IN (value1, value2, ... ) with QueryCriteria list
  ''' </summary>
  ''' <remarks>Generate by SQLSDac</remarks>
  Public Sub SetWhere_Pymt_Amnt_NR_IN_List(values As List(Of String))
    If values.Count > 0 Then
      With MyBase.DataQuery.NewQueryCriteria
        .colname = "Pymt_Amnt_NR"
        .op = GalriVik.DataqueryOps.InQuery
        .StaticInValues = values
      End With
    End If
  End Sub
  ''' <summary>
  ''' Set Where Query Pymt_Amnt_NR IsNull
  ''' </summary>
  ''' <remarks>Generate by SQLSDac</remarks>
  Public Sub SetWhere_Pymt_Amnt_NR_IsNull()
    m_DataQuery.AddCriteria("Pymt_Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
  End Sub
  ''' <summary>
  ''' Set Where Query Pymt_Amnt_NR IsNotNull
  ''' </summary>
  ''' <remarks>Generate by SQLSDac</remarks>
  Public Sub SetWhere_Pymt_Amnt_NR_IsNotNull()
    m_DataQuery.AddCriteria("Pymt_Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
  End Sub
  ''' <summary>
  ''' Set Where query Grand_Total_NR Equals to a specific decimal value
  ''' </summary>
  ''' <remarks>Generate by SQLSDac</remarks>
  Public Sub SetWhere_Grand_Total_NR_Equals(ByVal value As String)
    ' Same rule again: a zero grand total is treated as no filter.
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then
      Exit Sub
    End If
    m_DataQuery.AddCriteria("Grand_Total_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
  End Sub
  ''' <summary>
  ''' Set Where query Grand_Total_NR Greater Than specific decimal value
  ''' </summary>
  ''' <remarks>Generate by SQLSDac</remarks>
  Public Sub SetWhere_Grand_Total_NR_GreaterThan(ByVal value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then
      Exit Sub
    End If
    m_DataQuery.AddCriteria("Grand_Total_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
  End Sub
  ''' <summary>
  ''' Set Where QueryCriteria Grand_Total_NR IN (value1, value2, ... ) with QueryCriteria list
  ''' </summary>
  ''' <remarks>Generate by SQLSDac</remarks>
  Public Sub SetWhere_Grand_Total_NR_IN_List(values As List(Of String))
    If values.Count > 0 Then
      With MyBase.DataQuery.NewQueryCriteria
        .colname = "Grand_Total_NR"
        .op = GalriVik.DataqueryOps.InQuery
        .StaticInValues = values
      End With
    End If
  End Sub
  ''' <summary>
  ''' Set Where Query Grand_Total_NR IsNull
  ''' </summary>
  ''' <remarks>Generate by SQLSDac</remarks>
  Public Sub SetWhere_Grand_Total_NR_IsNull()
    m_DataQuery.AddCriteria("Grand_Total_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
  End Sub
  ''' <summary>
  ''' Set Where Query Grand_Total_NR IsNotNull
  ''' </summary>
  ''' <remarks>Generate by SQLSDac</remarks>
  Public Sub SetWhere_Grand_Total_NR_IsNotNull()
    m_DataQuery.AddCriteria("Grand_Total_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
  End Sub
#End Region
End Class
