' Builds filter criteria for queries over the Ref_Discount_Level columns on top of
' GalriVik.BaseQueryHelper. Each SetWhere method checks its text input and, if the input passes,
' adds one criterion to the inherited m_DataQuery, so criteria from repeated calls pile up on the
' same query object. Input that fails a check is dropped without raising, and the caller gets no
' sign that no criterion was added. The constructor only sets the default sort column, and the
' SetWhere methods may be called in any order.
Option Explicit On
Option Infer On
Option Strict On

Imports System
Imports System.Data.SqlClient
Imports System.Data


Public Class PosRefDiscountLevelQueryHelper
	Inherits GalriVik.BaseQueryHelper
	Sub New()
		' Sets the default sort to the key column through the inherited OrderBy property, which a
		' caller can assign again after construction.
		Me.OrderBy = "Ref_Discount_Level_ID"
	End Sub

	
	Public Sub SetWhere_Ref_Discount_Level_ID_Equals(ByVal value As String)
		'Validate Data...
		If IsNothing(value) Then Exit Sub
		' Trim is only used to test for blank input; the string passed on below is the original,
		' untrimmed value.
		If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		If Not IsNumeric(value) Then Exit Sub
		' A key of zero counts as no filter: "0" or "0.00" gives CDbl 0 and returns before any
		' criterion is added, so this method cannot select a key of 0.
		If CDbl(value) = 0 Then Exit Sub
		
		'Add Criteria to Data Query
		m_DataQuery.AddCriteria("Ref_Discount_Level_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub
	
	''' <summary>
	''' Unlike the Equals form there is no zero check, so "0" adds a greater-than-0 criterion, and
	''' the value goes on as the original string instead of being converted with CDec.
	''' </summary>
	Public Sub SetWhere_Ref_Discount_Level_ID_GreaterThan(ByVal value As String)
		'Validate Key...
		If IsNothing(value) Then Exit Sub
		If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		If Not IsNumeric(value) Then Exit Sub

		'Add Criteria to Data Query
		m_DataQuery.AddCriteria("Ref_Discount_Level_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub
	
	Public Sub SetWhere_Ref_Discount_Level_ID_IsNull()
		' Takes no input and always adds a criterion, passing an empty string in the value slot
		' alongside the IsNull operator.
		m_DataQuery.AddCriteria("Ref_Discount_Level_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	
	Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
		'Validate Data...
		If IsNothing(value) Then Exit Sub
		' Blank or whitespace-only text adds no criterion, so an empty name cannot be matched this
		' way; the IsNull method covers missing names.
		If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		
		'Add Criteria to Data Query
		m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub
	
	''' <summary>
	''' Contains, StartsWith and EndsWith all pass the trailing True argument, the same flag that
	''' separates EqualsNoCase from Equals.
	''' </summary>
	Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
		'Validate Data...
		If IsNothing(value) Then Exit Sub
		If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		
		'Add Criteria to Data Query
		m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub
	
	Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
		'Validate Data...
		If IsNothing(value) Then Exit Sub
		If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		
		'Add Criteria to Data Query
		m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub
		
	Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
		'Validate Data...
		If IsNothing(value) Then Exit Sub
		If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		
		'Add Criteria to Data Query
		m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub
	
	''' <summary>
	''' Differs from SetWhere_Name_TX_Equals only in the trailing True argument passed to
	''' AddCriteria.
	''' </summary>
	Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
		'Validate Data...
		If IsNothing(value) Then Exit Sub
		If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		
		'Add Criteria to Data Query
		m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub
	
	''' <summary>
	''' Picks the operator from a short code: "C" Contains, "E" or empty Equals, "SW" StartsWith,
	''' "EW" EndsWith, "ENC" the flagged Equals. The string comparison is case-sensitive, so "c" or
	''' any other unlisted code adds no criterion.
	''' </summary>
	Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
		'Validate Data...
		If IsNothing(value) Then Exit Sub
		If String.IsNullOrEmpty(value.Trim()) Then Exit Sub

		'Add Criteria to Data Query
		If QueryOption = "C" Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 
			m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then 
			m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 
			m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If

	End Sub
	
	Public Sub SetWhere_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	
	Public Sub SetWhere_Discount_Amnt_NR_Equals(ByVal value As String)
		'Validate Data...
		If IsNothing(value) Then Exit Sub
		If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		If Not IsNumeric(value) Then Exit Sub
		' As with the key, an amount that converts to 0 adds no filter, so "0" cannot be used to
		' find zero discounts through this method.
		If CDbl(value) = 0 Then Exit Sub
		
		'Add Criteria to Data Query
		m_DataQuery.AddCriteria("Discount_Amnt_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub
	
	Public Sub SetWhere_Discount_Amnt_NR_GreaterThan(ByVal value As String)
		'Validate Key...
		If IsNothing(value) Then Exit Sub
		If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		' No zero check here, and the raw string is passed rather than a Decimal, mirroring the
		' key's GreaterThan method.
		If Not IsNumeric(value) Then Exit Sub

		'Add Criteria to Data Query
		m_DataQuery.AddCriteria("Discount_Amnt_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub
	
	Public Sub SetWhere_Discount_Amnt_NR_IsNull()
		m_DataQuery.AddCriteria("Discount_Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	
	Public Sub SetWhere_Ref_Discount_Type_CD_Equals(ByVal value As String)
		'Validate Data...
		If IsNothing(value) Then Exit Sub
		If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		
		'Add Criteria to Data Query
		m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub
	
	Public Sub SetWhere_Ref_Discount_Type_CD_Contains(ByVal value As String)
		'Validate Data...
		If IsNothing(value) Then Exit Sub
		If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		
		'Add Criteria to Data Query
		m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub
	
	Public Sub SetWhere_Ref_Discount_Type_CD_StartsWith(ByVal value As String)
		'Validate Data...
		If IsNothing(value) Then Exit Sub
		If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		
		'Add Criteria to Data Query
		m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub
		
	Public Sub SetWhere_Ref_Discount_Type_CD_EndsWith(ByVal value As String)
		'Validate Data...
		If IsNothing(value) Then Exit Sub
		If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		
		'Add Criteria to Data Query
		m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub
	
	Public Sub SetWhere_Ref_Discount_Type_CD_EqualsNoCase(ByVal value As String)
		'Validate Data...
		If IsNothing(value) Then Exit Sub
		If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		
		'Add Criteria to Data Query
		m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub
	
	''' <summary>
	''' Uses the same option codes, precedence and silent fallthrough as SetWhere_Name_TX, only
	''' against Ref_Discount_Type_CD.
	''' </summary>
	Public Sub SetWhere_Ref_Discount_Type_CD(ByVal value As String, ByVal QueryOption As String)
		'Validate Data...
		If IsNothing(value) Then Exit Sub
		If String.IsNullOrEmpty(value.Trim()) Then Exit Sub

		'Add Criteria to Data Query
		If QueryOption = "C" Then
			m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 
			m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then 
			m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 
			m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If

	End Sub
	
	Public Sub SetWhere_Ref_Discount_Type_CD_IsNull()
		m_DataQuery.AddCriteria("Ref_Discount_Type_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	
	Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
		'Validate Data...
		If IsNothing(value) Then Exit Sub
		If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		
		'Add Criteria to Data Query
		m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub
	
	Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
		'Validate Data...
		If IsNothing(value) Then Exit Sub
		If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		
		'Add Criteria to Data Query
		m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub
	
	Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
		'Validate Data...
		If IsNothing(value) Then Exit Sub
		If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		
		'Add Criteria to Data Query
		m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub
		
	Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
		'Validate Data...
		If IsNothing(value) Then Exit Sub
		If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		
		'Add Criteria to Data Query
		m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub
	
	Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
		'Validate Data...
		If IsNothing(value) Then Exit Sub
		If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		
		'Add Criteria to Data Query
		m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub
	
	''' <summary>
	''' Same code table as SetWhere_Name_TX; an unlisted or lowercase option leaves the query
	''' unchanged.
	''' </summary>
	Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
		'Validate Data...
		If IsNothing(value) Then Exit Sub
		If String.IsNullOrEmpty(value.Trim()) Then Exit Sub

		'Add Criteria to Data Query
		If QueryOption = "C" Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then 
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If

	End Sub
	
	Public Sub SetWhere_Activ_YN_IsNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	
	Public Sub SetWhere_change_dt_Equals(ByVal value As String)
		'Validate Data...
		If IsNothing(value) Then Exit Sub
		If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		' IsDate screens the text so CDate below only sees text it can parse; unparsable text is
		' dropped with no criterion.
		If Not IsDate(value) Then Exit Sub
		
		'Add Criteria to Data Query
		m_DataQuery.AddCriteria("change_dt", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
	End Sub
	
	Public Sub SetWhere_change_dt_Range(StartValue As String, EndValue As String)
		' The two-argument form always asks for truncation by passing True for TruncDateField.
		SetWhere_change_dt_Range(StartValue, EndValue, True)
	End Sub

	Public Sub SetWhere_change_dt_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
		' A missing or blank start cancels the whole range even when EndValue is a valid date.
		If IsNothing(StartValue) Then Exit Sub

		If String.IsNullOrEmpty(StartValue.Trim()) Then Exit Sub

		' Between is used only when both ends parse; IsDate returns False for Nothing, so a
		' missing or unparsable EndValue falls through to the single-date branch below.
		If IsDate(StartValue) AndAlso IsDate(EndValue) Then
			' Built through NewQueryCriteria rather than AddCriteria so that Endvalue and
			' TruncDate can be set on the criterion.
			With m_DataQuery.NewQueryCriteria()
				.colname = "change_dt"
				.value = CDate(StartValue)
				.Endvalue = CDate(EndValue)
				.op = GalriVik.DataqueryOps.Between
				.TruncDate = TruncDateField
			End With
		Else
			' With StartValue valid and EndValue such as "abc", the start alone becomes an Equals
			' criterion that keeps the caller's truncation choice; if neither parses, nothing is
			' added.
			If IsDate(StartValue) Then
				With m_DataQuery.NewQueryCriteria()
					.colname = "change_dt"
					.value = CDate(StartValue)
					.op = GalriVik.DataqueryOps._Equals
					.TruncDate = TruncDateField
					.DataType = "DateTime"
				End With
			End If
		End If
	End Sub
	
	Public Sub SetWhere_change_dt_DateTrunc(ByVal value As String)
		'Validate Data...
		If IsNothing(value) Then Exit Sub
		If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		If Not IsDate(value) Then Exit Sub
		
		'Add Criteria to Data Query
		With m_DataQuery.NewQueryCriteria()
			' Same as the single-date branch of the range method, but TruncDate is always True
			' here instead of coming from the caller.
			.colname = "change_dt"
			.value = CDate(value)
			.op = GalriVik.DataqueryOps._Equals
			.TruncDate = True
			.DataType = "DateTime"
		End With
	End Sub
		
	''' <summary>
	''' Takes a DateTime rather than text, so there is no parsing or validation step and every call
	''' adds a criterion.
	''' </summary>
	Public Sub SetWhere_change_dt_GreaterThan(ByVal value As DateTime)
		'Add Criteria to Data Query
		m_DataQuery.AddCriteria("change_dt", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub
	
	Public Sub SetWhere_change_dt_IsNull()
		m_DataQuery.AddCriteria("change_dt", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub
	
End Class
