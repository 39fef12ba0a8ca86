' Builds filter criteria for queries over REG_NO_NR, STORE_ID, IP_TX and CHANGE_DT through the
' inherited m_DataQuery of GalriVik.BaseQueryHelper. Each SetWhere method screens its input and
' adds one criterion only if the input passes, so blank, non-numeric or unparsable values silently
' leave the query unchanged. Criteria are added with the AddCriteria form that takes no data type
' name, and the date criteria built through NewQueryCriteria do not set DataType.
Option Explicit On
Option Infer On
Option Strict On

Imports System
Imports System.Data.SqlClient
Imports System.Data


Public Class PosRegQueryHelper
	Inherits GalriVik.BaseQueryHelper
	Sub New()
		' Default sort is the register number; the inherited OrderBy can be reassigned after
		' construction.
		Me.OrderBy = "REG_NO_NR"
	End Sub

	
	Public Sub SetWhere_REG_NO_NR_Equals(ByVal value As String)
		'Validate Data...
		If IsNothing(value) Then Exit Sub
		If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		If Not IsNumeric(value) Then Exit Sub
		' A register number that converts to 0, such as "0" or "0.0", adds no filter, so this
		' method cannot select register 0.
		If CDbl(value) = 0 Then Exit Sub
		
		'Add Criteria to Data Query
		m_DataQuery.AddCriteria("REG_NO_NR", CDec(value), GalriVik.DataqueryOps._Equals)
	End Sub
	
	Public Sub SetWhere_REG_NO_NR_GreaterThan(ByVal value As String)
		'Validate Key...
		If IsNothing(value) Then Exit Sub
		If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		' No zero check here, so "0" adds a greater-than-0 criterion, and the value is passed as
		' the original string instead of a Decimal.
		If Not IsNumeric(value) Then Exit Sub

		'Add Criteria to Data Query
		m_DataQuery.AddCriteria("REG_NO_NR", value, GalriVik.DataqueryOps.GreaterThan)
	End Sub
	
	Public Sub SetWhere_REG_NO_NR_IsNull()
		m_DataQuery.AddCriteria("REG_NO_NR", String.Empty, GalriVik.DataqueryOps.IsNull)
	End Sub
	
	Public Sub SetWhere_STORE_ID_Equals(ByVal value As String)
		'Validate Data...
		If IsNothing(value) Then Exit Sub
		If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		If Not IsNumeric(value) Then Exit Sub
		' Same zero rule as the register number: "0" for STORE_ID adds nothing.
		If CDbl(value) = 0 Then Exit Sub
		
		'Add Criteria to Data Query
		m_DataQuery.AddCriteria("STORE_ID", CDec(value), GalriVik.DataqueryOps._Equals)
	End Sub
	
	Public Sub SetWhere_STORE_ID_GreaterThan(ByVal value As String)
		'Validate Key...
		If IsNothing(value) Then Exit Sub
		If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		If Not IsNumeric(value) Then Exit Sub

		'Add Criteria to Data Query
		m_DataQuery.AddCriteria("STORE_ID", value, GalriVik.DataqueryOps.GreaterThan)
	End Sub
	
	Public Sub SetWhere_STORE_ID_IsNull()
		m_DataQuery.AddCriteria("STORE_ID", String.Empty, GalriVik.DataqueryOps.IsNull)
	End Sub
	
	Public Sub SetWhere_IP_TX_Equals(ByVal value As String)
		'Validate Data...
		If IsNothing(value) Then Exit Sub
		If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		
		'Add Criteria to Data Query
		m_DataQuery.AddCriteria("IP_TX", value, GalriVik.DataqueryOps._Equals)
	End Sub
	
	Public Sub SetWhere_IP_TX_Contains(ByVal value As String)
		'Validate Data...
		If IsNothing(value) Then Exit Sub
		If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		
		'Add Criteria to Data Query
		m_DataQuery.AddCriteria("IP_TX", value, GalriVik.DataqueryOps.Contains, True)
	End Sub
	
	Public Sub SetWhere_IP_TX_StartsWith(ByVal value As String)
		'Validate Data...
		If IsNothing(value) Then Exit Sub
		If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		
		'Add Criteria to Data Query
		m_DataQuery.AddCriteria("IP_TX", value, GalriVik.DataqueryOps.StartsWith, True)
	End Sub
		
	Public Sub SetWhere_IP_TX_EndsWith(ByVal value As String)
		'Validate Data...
		If IsNothing(value) Then Exit Sub
		If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		
		'Add Criteria to Data Query
		m_DataQuery.AddCriteria("IP_TX", value, GalriVik.DataqueryOps.EndsWith, True)
	End Sub
	
	Public Sub SetWhere_IP_TX_EqualsNoCase(ByVal value As String)
		'Validate Data...
		If IsNothing(value) Then Exit Sub
		If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		
		'Add Criteria to Data Query
		m_DataQuery.AddCriteria("IP_TX", value, GalriVik.DataqueryOps._Equals, True)
	End Sub
	
	''' <summary>
	''' Option codes: "C" Contains, "E" or empty Equals, "SW" StartsWith, "EW" EndsWith, "ENC" the
	''' flagged Equals; the comparison is case-sensitive and any other code adds no criterion.
	''' </summary>
	Public Sub SetWhere_IP_TX(ByVal value As String, ByVal QueryOption As String)
		'Validate Data...
		If IsNothing(value) Then Exit Sub
		If String.IsNullOrEmpty(value.Trim()) Then Exit Sub

		'Add Criteria to Data Query
		If QueryOption = "C" Then
			m_DataQuery.AddCriteria("IP_TX", value, GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 
			m_DataQuery.AddCriteria("IP_TX", value, GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then 
			m_DataQuery.AddCriteria("IP_TX", value, GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("IP_TX", value, GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 
			' Empty options are caught by the "E" branch first, so only "ENC" reaches here.
			m_DataQuery.AddCriteria("IP_TX", value, GalriVik.DataqueryOps._Equals, True)
		End If

	End Sub
	
	Public Sub SetWhere_IP_TX_IsNull()
		m_DataQuery.AddCriteria("IP_TX", String.Empty, GalriVik.DataqueryOps.IsNull)
	End Sub
	
	Public Sub SetWhere_CHANGE_DT_Equals(ByVal value As String)
		'Validate Data...
		If IsNothing(value) Then Exit Sub
		If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		' Unparsable dates are dropped before CDate, so no criterion is added and nothing is
		' raised.
		If Not IsDate(value) Then Exit Sub
		
		'Add Criteria to Data Query
		m_DataQuery.AddCriteria("CHANGE_DT", CDate(value), GalriVik.DataqueryOps._Equals)
	End Sub
	
	Public Sub SetWhere_CHANGE_DT_Range(StartValue As String, EndValue As String)
		' The short form always truncates by passing True.
		SetWhere_CHANGE_DT_Range(StartValue, EndValue, True)
	End Sub

	Public Sub SetWhere_CHANGE_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
		If IsNothing(StartValue) Then Exit Sub

		' Without a start date nothing is added, whatever EndValue holds.
		If String.IsNullOrEmpty(StartValue.Trim()) Then Exit Sub

		' Both ends must parse for Between; a missing or unparsable EndValue makes this fall back
		' to an Equals criterion on the start date alone.
		If IsDate(StartValue) AndAlso IsDate(EndValue) Then
			With m_DataQuery.NewQueryCriteria()
				.colname = "CHANGE_DT"
				.value = CDate(StartValue)
				.Endvalue = CDate(EndValue)
				.op = GalriVik.DataqueryOps.Between
				.TruncDate = TruncDateField
			End With
		Else
			If IsDate(StartValue) Then
				With m_DataQuery.NewQueryCriteria()
					.colname = "CHANGE_DT"
					.value = CDate(StartValue)
					.op = GalriVik.DataqueryOps._Equals
					.TruncDate = TruncDateField
				End With
			End If
		End If
	End Sub
	
	Public Sub SetWhere_CHANGE_DT_DateTrunc(ByVal value As String)
		'Validate Data...
		If IsNothing(value) Then Exit Sub
		If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		If Not IsDate(value) Then Exit Sub
		
		'Add Criteria to Data Query
		With m_DataQuery.NewQueryCriteria()
			' Truncation is forced on here, unlike the range method, where the caller chooses it.
			.colname = "CHANGE_DT"
			.value = CDate(value)
			.op = GalriVik.DataqueryOps._Equals
			.TruncDate = True
		End With
	End Sub
		
	''' <summary>
	''' Takes a DateTime directly, so every call adds a criterion with no validation.
	''' </summary>
	Public Sub SetWhere_CHANGE_DT_GreaterThan(ByVal value As DateTime)
		'Add Criteria to Data Query
		m_DataQuery.AddCriteria("CHANGE_DT", value, GalriVik.DataqueryOps.GreaterThan)
	End Sub
	
	Public Sub SetWhere_CHANGE_DT_IsNull()
		m_DataQuery.AddCriteria("CHANGE_DT", String.Empty, GalriVik.DataqueryOps.IsNull)
	End Sub
	
End Class
