' Translates caller-supplied filter values into criteria on the inherited data query for three
' columns: SyncTable_TX, LastUpdate_DT and Last_Request_ID. Each SetWhere method either calls
' AddCriteria on m_DataQuery or takes a new criteria object from NewQueryCriteria and sets its
' column, operator and values in place. Calls are independent and can be combined, since each one
' adds its own criterion to the same shared query. String inputs are checked first, so blank,
' non-date or non-numeric values add no criterion rather than raising an error.
Imports GalriVik
Public Class syncQueryHelper
  Inherits BaseQueryHelper

  Public Sub SetWhere_SyncTable_TX_IN(syncTypes As List(Of String))
    Dim qc As DataQueryCriteria
    qc = Me.DataQuery.NewQueryCriteria
    ' ISNULL turns a null column into an empty string, so an empty string in syncTypes also
    ' matches rows whose SyncTable_TX is null.
    qc.colname = "isnull(SyncTable_TX, '')"
    qc.op = DataqueryOps.InQuery
    qc.StaticInValues = syncTypes
  End Sub
  Public Sub SetWhere_SyncTable_TX_Equals(value As String)
    ' Whitespace-only input counts as blank and adds nothing, but a non-blank value is passed on
    ' untrimmed.
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
    Me.m_DataQuery.AddCriteria("SyncTable_TX", value, "String", DataqueryOps._Equals)
  End Sub
  Public Sub SetWhere_SyncTable_TX_Contains(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
    Me.m_DataQuery.AddCriteria("SyncTable_TX", value, "String", DataqueryOps.Contains, True)
  End Sub
  Public Sub SetWhere_SyncTable_TX_StartsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
    Me.m_DataQuery.AddCriteria("SyncTable_TX", value, "String", DataqueryOps.StartsWith, True)
  End Sub
  Public Sub SetWhere_SyncTable_TX_EndsWith(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
    Me.m_DataQuery.AddCriteria("SyncTable_TX", value, "String", DataqueryOps.EndsWith, True)
  End Sub
  Public Sub SetWhere_SyncTable_TX_EqualsNoCase(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
    ' Differs from SetWhere_SyncTable_TX_Equals only by the trailing True argument.
    Me.m_DataQuery.AddCriteria("SyncTable_TX", value, "String", DataqueryOps._Equals, True)
  End Sub
  Public Sub SetWhere_SyncTable_TX(value As String, QueryOption As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
    ' Maps "C" to Contains, "E" or empty to a plain equals, and "SW", "EW" and "ENC" to their
    ' flagged operators. Any other code adds no criterion. Because VB's = treats Nothing as equal
    ' to an empty string, a Nothing QueryOption takes the "E" branch.
    If QueryOption = "C" Then
      Me.m_DataQuery.AddCriteria("SyncTable_TX", value, "String", DataqueryOps.Contains, True)
    ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
      Me.m_DataQuery.AddCriteria("SyncTable_TX", value, "String", DataqueryOps._Equals)
    ElseIf QueryOption = "SW" Then
      Me.m_DataQuery.AddCriteria("SyncTable_TX", value, "String", DataqueryOps.StartsWith, True)
    ElseIf QueryOption = "EW" Then
      Me.m_DataQuery.AddCriteria("SyncTable_TX", value, "String", DataqueryOps.EndsWith, True)
    ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
      Me.m_DataQuery.AddCriteria("SyncTable_TX", value, "String", DataqueryOps._Equals, True)
    End If
  End Sub
  Public Sub SetWhere_SyncTable_TX_IN_List(values As List(Of String))
    ' An empty list adds no IN criterion, so it does not filter out every row.
    If values.Count > 0 Then
      Dim qc As DataQueryCriteria
      qc = Me.DataQuery.NewQueryCriteria
      qc.colname = "SyncTable_TX"
      qc.op = DataqueryOps.InQuery
      qc.StaticInValues = values
    End If
  End Sub
  Public Sub SetWhere_SyncTable_TX_IsNull()
    Me.m_DataQuery.AddCriteria("SyncTable_TX", String.Empty, "String", DataqueryOps.IsNull)
  End Sub
  Public Sub SetWhere_SyncTable_TX_IsNotNull()
    Me.m_DataQuery.AddCriteria("SyncTable_TX", String.Empty, "String", DataqueryOps.IsNotNull)
  End Sub
  Public Sub SetWhere_LastUpdate_DT_Equals(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
    ' IsDate guards CDate, so an unparseable string is ignored instead of throwing. Parsing
    ' follows the current culture.
    If IsDate(value) Then
      Me.m_DataQuery.AddCriteria("LastUpdate_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End If
  End Sub
  Public Sub SetWhere_LastUpdate_DT_Range(StartValue As String, EndValue As String)
    ' This overload always asks for date truncation.
    SetWhere_LastUpdate_DT_Range(StartValue, EndValue, True)
  End Sub
  Public Sub SetWhere_LastUpdate_DT_Range(StartValue As String, EndValue As String,
        TruncDateField As Boolean)
    ' Only StartValue decides whether anything is added. With two valid dates the criterion is a
    ' Between. If only the start parses, for example when EndValue is "x", it becomes an equals on
    ' the start. If only the end parses, nothing is added.
    If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Return
    If IsDate(StartValue) AndAlso IsDate(EndValue) Then
      Dim qc As DataQueryCriteria
      qc = Me.m_DataQuery.NewQueryCriteria
      qc.colname = "LastUpdate_DT"
      qc.value = CDate(StartValue)
      qc.Endvalue = CDate(EndValue)
      qc.op = DataqueryOps.Between
      qc.TruncDate = TruncDateField
    ElseIf IsDate(StartValue) Then
      Dim qc As DataQueryCriteria
      qc = Me.m_DataQuery.NewQueryCriteria
      qc.colname = "LastUpdate_DT"
      qc.value = CDate(StartValue)
      qc.op = DataqueryOps._Equals
      qc.TruncDate = TruncDateField
      qc.DataType = "DateTime"
    End If
  End Sub
  Public Sub SetWhere_LastUpdate_DT_DateTrunc(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
    If IsDate(value) Then
      Dim qc As DataQueryCriteria
      qc = Me.m_DataQuery.NewQueryCriteria
      qc.colname = "LastUpdate_DT"
      qc.value = CDate(value)
      qc.op = DataqueryOps._Equals
      ' Gives the same result as the single-date branch of SetWhere_LastUpdate_DT_Range, with
      ' truncation fixed on.
      qc.TruncDate = True
      qc.DataType = "DateTime"
    End If
  End Sub
  Public Sub SetWhere_LastUpdate_DT_GreaterThan(value As DateTime)
    Me.m_DataQuery.AddCriteria("LastUpdate_DT", value, "DateTime", DataqueryOps.GreaterThan)
  End Sub
  Public Sub SetWhere_LastUpdate_DT_LessThan(value As DateTime)
    Me.m_DataQuery.AddCriteria("LastUpdate_DT", value, "DateTime", DataqueryOps.LessThan)
  End Sub
  Public Sub SetWhere_LastUpdate_DT_IsNull()
    Me.m_DataQuery.AddCriteria("LastUpdate_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
  End Sub
  Public Sub SetWhere_LastUpdate_DT_IsNotNull()
    Me.m_DataQuery.AddCriteria("LastUpdate_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
  End Sub
  Public Sub SetWhere_Last_Request_ID_Equals(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
    If IsNumeric(value) Then
      ' A numeric zero such as "0" or "0.00" is treated as no ID and adds no criterion.
      If CDbl(value) <> 0 Then
        Me.m_DataQuery.AddCriteria("Last_Request_ID", CDec(value), "Decimal", DataqueryOps._Equals)
      End If
    End If
  End Sub
  Public Sub SetWhere_Last_Request_ID_GreaterThan(value As String)
    If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
    If IsNumeric(value) Then
      ' Unlike the equals filter, zero is accepted here, and the original string is passed rather
      ' than a converted decimal.
      Me.m_DataQuery.AddCriteria("Last_Request_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End If
  End Sub
  Public Sub SetWhere_Last_Request_ID_IN_List(values As List(Of String))
    ' As with the SyncTable_TX list filter, an empty list adds nothing.
    If values.Count > 0 Then
      Dim qc As DataQueryCriteria
      qc = Me.DataQuery.NewQueryCriteria
      qc.colname = "Last_Request_ID"
      qc.op = DataqueryOps.InQuery
      qc.StaticInValues = values
    End If
  End Sub
  Public Sub SetWhere_Last_Request_ID_IsNull()
    Me.m_DataQuery.AddCriteria("Last_Request_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
  End Sub
  Public Sub SetWhere_Last_Request_ID_IsNotNull()
    Me.m_DataQuery.AddCriteria("Last_Request_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
  End Sub

End Class
