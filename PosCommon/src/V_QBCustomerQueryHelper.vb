Option Strict Off
Option Explicit On

Imports GalriVik

''' <summary>
''' Adds filter criteria on the customer view to the query inherited from BaseQueryHelper, with
''' one group of methods per field. Text fields get equality, contains, starts-with, ends-with,
''' option-code, list and null tests; numeric fields get equality, greater-than, list and null
''' tests; date fields get equality, range, single-day, greater-than, less-than and null tests.
''' Blank or unparsable single values add no criterion and raise no error.
''' </summary>
Public Class V_QBCustomerQueryHelper

	Inherits BaseQueryHelper

'===============================================================================
'   The following routines are used to support the specialized query
'	functionality when executing this data component from specialized
'	applications.
'===============================================================================

#Region " Query Builder - V_QBCustomer Table "

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
		' Zero in any form, such as "0" or "0.00", adds no criterion, so this filter cannot
		' select rows equal to zero. Blank or non-numeric text is ignored as well. A number
		' past Decimal's range, such as "1E+40", passes IsNumeric and CDbl but makes CDec
		' throw an OverflowException.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
		 IsNumeric(value) AndAlso CDbl(value) <> 0 Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [>]
	''' </summary>
	Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
		' Unlike the equality filter, zero is accepted here, and the text is handed to
		' AddCriteria as given rather than as a converted Decimal.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
		 IsNumeric(value) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' Routine to set the in list clause for running with operator IN
	''' </summary>
	Public Sub SetWhere_Cust_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' values must not be Nothing, or reading Count throws; an empty list adds nothing.
		' Entries are not checked as numbers here, only passed through as strings.
		If values.Count > 0 Then
			Dim b As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			b.colname = "Cust_ID"
			b.op = DataqueryOps.InQuery
			b.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_Cust_ID_IsNull()
		' Takes no input, so calling it always adds the null test.
		m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_Cust_ID_IsNotNull()
		m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_First_Name_TX_Equals(ByVal value As String)
		' Whitespace-only text adds nothing, but other text is passed untrimmed, so a value
		' such as " Smith " keeps its spaces in the match.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("First_Name_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [CONTAINS]
	''' </summary>
	Public Sub SetWhere_First_Name_TX_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("First_Name_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [STARTSWITH]
	''' </summary>
	Public Sub SetWhere_First_Name_TX_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("First_Name_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ENDSWITH]
	''' </summary>
	Public Sub SetWhere_First_Name_TX_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("First_Name_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [EqualsNoCase]
	''' </summary>
	Public Sub SetWhere_First_Name_TX_EqualsNoCase(ByVal value As String)
		' The same call as the plain equality filter plus the trailing True, which the
		' Contains, StartsWith and EndsWith filters also pass.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("First_Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with User Select Query Options
	''' </summary>
	Public Sub SetWhere_First_Name_TX(ByVal value As String, ByVal QueryOption As String)
		' QueryOption picks the test: "C", "E", "SW", "EW" or "ENC"; any other code adds no
		' criterion. An empty or Nothing code always stops at the "E" branch, because VB
		' string comparison treats Nothing as "".
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("First_Name_TX", value, "String", DataqueryOps.Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				' Also reached when QueryOption is empty or Nothing.
				m_DataQuery.AddCriteria("First_Name_TX", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("First_Name_TX", value, "String", DataqueryOps.StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("First_Name_TX", value, "String", DataqueryOps.EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' Only "ENC" reaches this branch; an empty code has already been taken by the
				' "E" branch. It differs from that branch only by the trailing True.
				m_DataQuery.AddCriteria("First_Name_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the in list clause for running with operator IN
	''' </summary>
	Public Sub SetWhere_First_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' values must not be Nothing, since Count is read first; an empty list adds no
		' criterion.
		If values.Count > 0 Then
			Dim b As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			b.colname = "First_Name_TX"
			b.op = DataqueryOps.InQuery
			b.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_First_Name_TX_IsNull()
		m_DataQuery.AddCriteria("First_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_First_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("First_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_MI_TX_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("MI_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [CONTAINS]
	''' </summary>
	Public Sub SetWhere_MI_TX_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("MI_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [STARTSWITH]
	''' </summary>
	Public Sub SetWhere_MI_TX_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("MI_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ENDSWITH]
	''' </summary>
	Public Sub SetWhere_MI_TX_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("MI_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [EqualsNoCase]
	''' </summary>
	Public Sub SetWhere_MI_TX_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("MI_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with User Select Query Options
	''' </summary>
	Public Sub SetWhere_MI_TX(ByVal value As String, ByVal QueryOption As String)
		' Same option codes as the other text fields; an unknown code adds nothing and an
		' empty one means plain equality.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("MI_TX", value, "String", DataqueryOps.Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("MI_TX", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("MI_TX", value, "String", DataqueryOps.StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("MI_TX", value, "String", DataqueryOps.EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' Reached only by "ENC"; the empty code stops at the "E" branch.
				m_DataQuery.AddCriteria("MI_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the in list clause for running with operator IN
	''' </summary>
	Public Sub SetWhere_MI_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' A Nothing list throws on Count; an empty list adds nothing.
		If values.Count > 0 Then
			Dim b As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			b.colname = "MI_TX"
			b.op = DataqueryOps.InQuery
			b.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_MI_TX_IsNull()
		m_DataQuery.AddCriteria("MI_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_MI_TX_IsNotNull()
		m_DataQuery.AddCriteria("MI_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_Last_Name_TX_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Last_Name_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [CONTAINS]
	''' </summary>
	Public Sub SetWhere_Last_Name_TX_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Last_Name_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [STARTSWITH]
	''' </summary>
	Public Sub SetWhere_Last_Name_TX_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Last_Name_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ENDSWITH]
	''' </summary>
	Public Sub SetWhere_Last_Name_TX_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Last_Name_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [EqualsNoCase]
	''' </summary>
	Public Sub SetWhere_Last_Name_TX_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Last_Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with User Select Query Options
	''' </summary>
	Public Sub SetWhere_Last_Name_TX(ByVal value As String, ByVal QueryOption As String)
		' Option codes "C", "E", "SW", "EW", "ENC"; anything else is ignored, and empty or
		' Nothing falls to "E".
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Last_Name_TX", value, "String", DataqueryOps.Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Last_Name_TX", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Last_Name_TX", value, "String", DataqueryOps.StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Last_Name_TX", value, "String", DataqueryOps.EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' Only "ENC" gets here; the trailing True is the sole difference from the "E"
				' branch.
				m_DataQuery.AddCriteria("Last_Name_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the in list clause for running with operator IN
	''' </summary>
	Public Sub SetWhere_Last_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' Requires a list object; an empty one adds no criterion.
		If values.Count > 0 Then
			Dim b As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			b.colname = "Last_Name_TX"
			b.op = DataqueryOps.InQuery
			b.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_Last_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Last_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_Last_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Last_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_Company_Name_TX_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Company_Name_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [CONTAINS]
	''' </summary>
	Public Sub SetWhere_Company_Name_TX_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Company_Name_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [STARTSWITH]
	''' </summary>
	Public Sub SetWhere_Company_Name_TX_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Company_Name_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ENDSWITH]
	''' </summary>
	Public Sub SetWhere_Company_Name_TX_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Company_Name_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [EqualsNoCase]
	''' </summary>
	Public Sub SetWhere_Company_Name_TX_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Company_Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with User Select Query Options
	''' </summary>
	Public Sub SetWhere_Company_Name_TX(ByVal value As String, ByVal QueryOption As String)
		' Unknown codes add nothing; an empty code is treated as "E".
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Company_Name_TX", value, "String", DataqueryOps.Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Company_Name_TX", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Company_Name_TX", value, "String", DataqueryOps.StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Company_Name_TX", value, "String", DataqueryOps.EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' Reached by "ENC" only.
				m_DataQuery.AddCriteria("Company_Name_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the in list clause for running with operator IN
	''' </summary>
	Public Sub SetWhere_Company_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' values must be non-Nothing; zero entries means no criterion.
		If values.Count > 0 Then
			Dim b As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			b.colname = "Company_Name_TX"
			b.op = DataqueryOps.InQuery
			b.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_Company_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Company_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_Company_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Company_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_SalesTax_FEIN_TX_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("SalesTax_FEIN_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [CONTAINS]
	''' </summary>
	Public Sub SetWhere_SalesTax_FEIN_TX_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("SalesTax_FEIN_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [STARTSWITH]
	''' </summary>
	Public Sub SetWhere_SalesTax_FEIN_TX_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("SalesTax_FEIN_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ENDSWITH]
	''' </summary>
	Public Sub SetWhere_SalesTax_FEIN_TX_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("SalesTax_FEIN_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [EqualsNoCase]
	''' </summary>
	Public Sub SetWhere_SalesTax_FEIN_TX_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("SalesTax_FEIN_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with User Select Query Options
	''' </summary>
	Public Sub SetWhere_SalesTax_FEIN_TX(ByVal value As String, ByVal QueryOption As String)
		' The code string selects the test; empty or Nothing means plain equality, anything
		' unlisted means no filter.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("SalesTax_FEIN_TX", value, "String", DataqueryOps.Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("SalesTax_FEIN_TX", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("SalesTax_FEIN_TX", value, "String", DataqueryOps.StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("SalesTax_FEIN_TX", value, "String", DataqueryOps.EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' Only "ENC" reaches this line.
				m_DataQuery.AddCriteria("SalesTax_FEIN_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the in list clause for running with operator IN
	''' </summary>
	Public Sub SetWhere_SalesTax_FEIN_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' Throws on a Nothing list; an empty list is skipped.
		If values.Count > 0 Then
			Dim b As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			b.colname = "SalesTax_FEIN_TX"
			b.op = DataqueryOps.InQuery
			b.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_SalesTax_FEIN_TX_IsNull()
		m_DataQuery.AddCriteria("SalesTax_FEIN_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_SalesTax_FEIN_TX_IsNotNull()
		m_DataQuery.AddCriteria("SalesTax_FEIN_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_DOB_DT_Equals(ByVal value As String)
		' IsDate and CDate read the text with the current culture, so whether day or month
		' comes first depends on the machine's settings.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
		 IsDate(value) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("DOB_DT", CDate(value), "DateTime", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with the BETWEEN clause
	''' </summary>
	Public Sub SetWhere_DOB_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		' The two-argument form always truncates the stored date before comparing.
		SetWhere_DOB_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with the BETWEEN clause
	''' </summary>
	Public Sub SetWhere_DOB_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		' Only StartValue decides whether anything is added; a blank start adds nothing even
		' when EndValue holds a valid date.
		If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
			' Both ends must parse as dates for BETWEEN. IsDate(Nothing) is False, so a
			' missing or unreadable end drops to the single-day test below rather than being
			' rejected.
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				With m_DataQuery.NewQueryCriteria()
					.colname = "DOB_DT"
					.value = CDate(StartValue)
					.Endvalue = CDate(EndValue)
					.op = DataqueryOps.BETWEEN
					.TruncDate = TruncDateField
				End With

			ElseIf IsDate(StartValue) Then
				' With a usable start but no usable end, the filter becomes an equality on the
				' start date alone, still honouring TruncDateField.
				With m_DataQuery.NewQueryCriteria()
					.colname = "DOB_DT"
					.value = CDate(StartValue)
					.op = DataqueryOps._Equals
					.TruncDate = TruncDateField
					.DataType = "DateTime"
				End With
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with a truncated date
	''' </summary>
	Public Sub SetWhere_DOB_DT_DateTrunc(ByVal value As String)

		' Same as the single-day fallback of the range filter, but truncation is always on;
		' unparsable text adds nothing.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsDate(value) Then
				With m_DataQuery.NewQueryCriteria()
					.colname = "DOB_DT"
					.value = CDate(value)
					.op = DataqueryOps._Equals
					.TruncDate = True
					.DataType = "DateTime"
				End With
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with GreaterThan (>) clause
	''' </summary>
	Public Sub SetWhere_DOB_DT_GreaterThan(ByVal value As Date)
		' No validation is possible or done: a Date always holds a value, and Nothing passed
		' in arrives as the default Date, which is still added.
		m_DataQuery.AddCriteria("DOB_DT", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with LessThan (&lt;) clause
	''' </summary>
	Public Sub SetWhere_DOB_DT_LessThan(ByVal value As Date)
		' As with GreaterThan, every call adds a criterion, even for the default Date.
		m_DataQuery.AddCriteria("DOB_DT", value, "DateTime", DataqueryOps.LessThan)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_DOB_DT_IsNull()
		m_DataQuery.AddCriteria("DOB_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_DOB_DT_IsNotNull()
		m_DataQuery.AddCriteria("DOB_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_DL_TX_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("DL_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [CONTAINS]
	''' </summary>
	Public Sub SetWhere_DL_TX_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("DL_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [STARTSWITH]
	''' </summary>
	Public Sub SetWhere_DL_TX_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("DL_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ENDSWITH]
	''' </summary>
	Public Sub SetWhere_DL_TX_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("DL_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [EqualsNoCase]
	''' </summary>
	Public Sub SetWhere_DL_TX_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("DL_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with User Select Query Options
	''' </summary>
	Public Sub SetWhere_DL_TX(ByVal value As String, ByVal QueryOption As String)
		' An unknown option code leaves the query unchanged; empty or Nothing selects plain
		' equality.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("DL_TX", value, "String", DataqueryOps.Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("DL_TX", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("DL_TX", value, "String", DataqueryOps.StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("DL_TX", value, "String", DataqueryOps.EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' Only "ENC" matches here.
				m_DataQuery.AddCriteria("DL_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the in list clause for running with operator IN
	''' </summary>
	Public Sub SetWhere_DL_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' A Nothing list throws on Count; an empty list adds nothing.
		If values.Count > 0 Then
			Dim b As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			b.colname = "DL_TX"
			b.op = DataqueryOps.InQuery
			b.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_DL_TX_IsNull()
		m_DataQuery.AddCriteria("DL_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_DL_TX_IsNotNull()
		m_DataQuery.AddCriteria("DL_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_Accept_Checks_YN_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Accept_Checks_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [CONTAINS]
	''' </summary>
	Public Sub SetWhere_Accept_Checks_YN_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Accept_Checks_YN", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [STARTSWITH]
	''' </summary>
	Public Sub SetWhere_Accept_Checks_YN_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Accept_Checks_YN", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ENDSWITH]
	''' </summary>
	Public Sub SetWhere_Accept_Checks_YN_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Accept_Checks_YN", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [EqualsNoCase]
	''' </summary>
	Public Sub SetWhere_Accept_Checks_YN_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Accept_Checks_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with User Select Query Options
	''' </summary>
	Public Sub SetWhere_Accept_Checks_YN(ByVal value As String, ByVal QueryOption As String)
		' Option codes as for the other text fields; the value is passed untrimmed.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Accept_Checks_YN", value, "String", DataqueryOps.Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Accept_Checks_YN", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Accept_Checks_YN", value, "String", DataqueryOps.StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Accept_Checks_YN", value, "String", DataqueryOps.EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' Reached only by "ENC".
				m_DataQuery.AddCriteria("Accept_Checks_YN", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the in list clause for running with operator IN
	''' </summary>
	Public Sub SetWhere_Accept_Checks_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' values must not be Nothing; an empty list adds no criterion.
		If values.Count > 0 Then
			Dim b As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			b.colname = "Accept_Checks_YN"
			b.op = DataqueryOps.InQuery
			b.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_Accept_Checks_YN_IsNull()
		m_DataQuery.AddCriteria("Accept_Checks_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_Accept_Checks_YN_IsNotNull()
		m_DataQuery.AddCriteria("Accept_Checks_YN", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_Notes_TX_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [CONTAINS]
	''' </summary>
	Public Sub SetWhere_Notes_TX_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [STARTSWITH]
	''' </summary>
	Public Sub SetWhere_Notes_TX_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ENDSWITH]
	''' </summary>
	Public Sub SetWhere_Notes_TX_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [EqualsNoCase]
	''' </summary>
	Public Sub SetWhere_Notes_TX_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with User Select Query Options
	''' </summary>
	Public Sub SetWhere_Notes_TX(ByVal value As String, ByVal QueryOption As String)
		' Unknown codes add nothing; empty or Nothing means "E".
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' Only "ENC" reaches this branch.
				m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the in list clause for running with operator IN
	''' </summary>
	Public Sub SetWhere_Notes_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' Requires a list object; zero entries adds nothing.
		If values.Count > 0 Then
			Dim b As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			b.colname = "Notes_TX"
			b.op = DataqueryOps.InQuery
			b.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_Notes_TX_IsNull()
		m_DataQuery.AddCriteria("Notes_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_Notes_TX_IsNotNull()
		m_DataQuery.AddCriteria("Notes_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_Last_Sale_DT_Equals(ByVal value As String)
		' Parsing follows the current culture, as with the other date filters.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
		 IsDate(value) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Last_Sale_DT", CDate(value), "DateTime", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with the BETWEEN clause
	''' </summary>
	Public Sub SetWhere_Last_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		' Always truncates; use the three-argument form to compare full date and time.
		SetWhere_Last_Sale_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with the BETWEEN clause
	''' </summary>
	Public Sub SetWhere_Last_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
			' Nothing is added unless StartValue is a non-blank date; BETWEEN also needs
			' EndValue to parse, and IsDate(Nothing) is False.
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				With m_DataQuery.NewQueryCriteria()
					.colname = "Last_Sale_DT"
					.value = CDate(StartValue)
					.Endvalue = CDate(EndValue)
					.op = DataqueryOps.BETWEEN
					.TruncDate = TruncDateField
				End With

			ElseIf IsDate(StartValue) Then
				' No usable end date turns the range into an equality on the start date.
				With m_DataQuery.NewQueryCriteria()
					.colname = "Last_Sale_DT"
					.value = CDate(StartValue)
					.op = DataqueryOps._Equals
					.TruncDate = TruncDateField
					.DataType = "DateTime"
				End With
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with a truncated date
	''' </summary>
	Public Sub SetWhere_Last_Sale_DT_DateTrunc(ByVal value As String)

		' Truncation is forced on here; invalid text adds no criterion.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsDate(value) Then
				With m_DataQuery.NewQueryCriteria()
					.colname = "Last_Sale_DT"
					.value = CDate(value)
					.op = DataqueryOps._Equals
					.TruncDate = True
					.DataType = "DateTime"
				End With
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with GreaterThan (>) clause
	''' </summary>
	Public Sub SetWhere_Last_Sale_DT_GreaterThan(ByVal value As Date)
		' Not validated; a default Date passed in is still added.
		m_DataQuery.AddCriteria("Last_Sale_DT", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with LessThan (&lt;) clause
	''' </summary>
	Public Sub SetWhere_Last_Sale_DT_LessThan(ByVal value As Date)
		' Every call adds a criterion, default Date included.
		m_DataQuery.AddCriteria("Last_Sale_DT", value, "DateTime", DataqueryOps.LessThan)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_Last_Sale_DT_IsNull()
		m_DataQuery.AddCriteria("Last_Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_Last_Sale_DT_IsNotNull()
		m_DataQuery.AddCriteria("Last_Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_Balance_NR_Equals(ByVal value As String)
		' Zero values such as "0" or "0.00" are skipped, so equality to zero cannot be
		' filtered; text beyond Decimal's range makes CDec throw OverflowException.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
		 IsNumeric(value) AndAlso CDbl(value) <> 0 Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Balance_NR", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [>]
	''' </summary>
	Public Sub SetWhere_Balance_NR_GreaterThan(ByVal value As String)
		' Zero is allowed here, and the raw text goes to AddCriteria without conversion.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
		 IsNumeric(value) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Balance_NR", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' Routine to set the in list clause for running with operator IN
	''' </summary>
	Public Sub SetWhere_Balance_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' A Nothing list throws on Count; entries are not checked as numbers.
		If values.Count > 0 Then
			Dim b As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			b.colname = "Balance_NR"
			b.op = DataqueryOps.InQuery
			b.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_Balance_NR_IsNull()
		m_DataQuery.AddCriteria("Balance_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_Balance_NR_IsNotNull()
		m_DataQuery.AddCriteria("Balance_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_Credit_Limit_NR_Equals(ByVal value As String)
		' A zero amount adds no criterion; values past Decimal's range throw OverflowException
		' in CDec.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
		 IsNumeric(value) AndAlso CDbl(value) <> 0 Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Credit_Limit_NR", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [>]
	''' </summary>
	Public Sub SetWhere_Credit_Limit_NR_GreaterThan(ByVal value As String)
		' Accepts zero and passes the text itself rather than a Decimal.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
		 IsNumeric(value) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Credit_Limit_NR", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' Routine to set the in list clause for running with operator IN
	''' </summary>
	Public Sub SetWhere_Credit_Limit_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' values must not be Nothing; an empty list adds nothing, and entries are not
		' validated.
		If values.Count > 0 Then
			Dim b As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			b.colname = "Credit_Limit_NR"
			b.op = DataqueryOps.InQuery
			b.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_Credit_Limit_NR_IsNull()
		m_DataQuery.AddCriteria("Credit_Limit_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_Credit_Limit_NR_IsNotNull()
		m_DataQuery.AddCriteria("Credit_Limit_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [CONTAINS]
	''' </summary>
	Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [STARTSWITH]
	''' </summary>
	Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ENDSWITH]
	''' </summary>
	Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [EqualsNoCase]
	''' </summary>
	Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with User Select Query Options
	''' </summary>
	Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
		' The code picks the test; unknown codes add nothing, empty or Nothing gives plain
		' equality.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' Reached only by "ENC".
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the in list clause for running with operator IN
	''' </summary>
	Public Sub SetWhere_Creat_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' A Nothing list throws; an empty one is skipped.
		If values.Count > 0 Then
			Dim b As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			b.colname = "Creat_BY"
			b.op = DataqueryOps.InQuery
			b.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_Creat_BY_IsNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_Creat_BY_IsNotNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
		' Day-month order of the text follows the current culture.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
		 IsDate(value) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with the BETWEEN clause
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		' The two-argument overload always truncates.
		SetWhere_Creat_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with the BETWEEN clause
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
			' StartValue must be a non-blank date for anything to be added; a missing end
			' leads to the single-day test instead of BETWEEN.
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				With m_DataQuery.NewQueryCriteria()
					.colname = "Creat_DT"
					.value = CDate(StartValue)
					.Endvalue = CDate(EndValue)
					.op = DataqueryOps.BETWEEN
					.TruncDate = TruncDateField
				End With

			ElseIf IsDate(StartValue) Then
				' Without a usable end date, only rows on the start date match.
				With m_DataQuery.NewQueryCriteria()
					.colname = "Creat_DT"
					.value = CDate(StartValue)
					.op = DataqueryOps._Equals
					.TruncDate = TruncDateField
					.DataType = "DateTime"
				End With
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with a truncated date
	''' </summary>
	Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)

		' Always truncates; text that is not a date adds nothing.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsDate(value) Then
				With m_DataQuery.NewQueryCriteria()
					.colname = "Creat_DT"
					.value = CDate(value)
					.op = DataqueryOps._Equals
					.TruncDate = True
					.DataType = "DateTime"
				End With
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with GreaterThan (>) clause
	''' </summary>
	Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
		' Any Date is added as given, including the default value.
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with LessThan (&lt;) clause
	''' </summary>
	Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
		' No check is made on the Date passed in.
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_Creat_DT_IsNull()
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_Creat_DT_IsNotNull()
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [CONTAINS]
	''' </summary>
	Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [STARTSWITH]
	''' </summary>
	Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ENDSWITH]
	''' </summary>
	Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [EqualsNoCase]
	''' </summary>
	Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with User Select Query Options
	''' </summary>
	Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
		' Unknown codes leave the query unchanged; empty or Nothing selects "E".
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' Only "ENC" reaches this branch.
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the in list clause for running with operator IN
	''' </summary>
	Public Sub SetWhere_Mod_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' values must be non-Nothing; an empty list adds no criterion.
		If values.Count > 0 Then
			Dim b As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			b.colname = "Mod_BY"
			b.op = DataqueryOps.InQuery
			b.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_Mod_BY_IsNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_Mod_BY_IsNotNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
		' Parsing follows the current culture settings.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
		 IsDate(value) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with the BETWEEN clause
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		' Truncation is always requested by this overload.
		SetWhere_Mod_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with the BETWEEN clause
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
			' BETWEEN needs both ends as dates; an unusable end falls back to the start date
			' alone, and a blank start adds nothing.
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				With m_DataQuery.NewQueryCriteria()
					.colname = "Mod_DT"
					.value = CDate(StartValue)
					.Endvalue = CDate(EndValue)
					.op = DataqueryOps.BETWEEN
					.TruncDate = TruncDateField
				End With

			ElseIf IsDate(StartValue) Then
				' A start-only range becomes an equality on that date.
				With m_DataQuery.NewQueryCriteria()
					.colname = "Mod_DT"
					.value = CDate(StartValue)
					.op = DataqueryOps._Equals
					.TruncDate = TruncDateField
					.DataType = "DateTime"
				End With
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with a truncated date
	''' </summary>
	Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)

		' Forces truncation; non-date text is ignored.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsDate(value) Then
				With m_DataQuery.NewQueryCriteria()
					.colname = "Mod_DT"
					.value = CDate(value)
					.op = DataqueryOps._Equals
					.TruncDate = True
					.DataType = "DateTime"
				End With
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with GreaterThan (>) clause
	''' </summary>
	Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
		' Adds a criterion on every call, even for the default Date.
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with LessThan (&lt;) clause
	''' </summary>
	Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
		' The Date is used as given, without any check.
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_Mod_DT_IsNull()
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_Mod_DT_IsNotNull()
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [CONTAINS]
	''' </summary>
	Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [STARTSWITH]
	''' </summary>
	Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ENDSWITH]
	''' </summary>
	Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [EqualsNoCase]
	''' </summary>
	Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with User Select Query Options
	''' </summary>
	Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
		' Option codes as for the other text fields; empty or Nothing means plain equality,
		' unknown codes add nothing.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' Reached by "ENC" only.
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the in list clause for running with operator IN
	''' </summary>
	Public Sub SetWhere_Activ_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' Throws on a Nothing list; skips an empty one.
		If values.Count > 0 Then
			Dim b As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			b.colname = "Activ_YN"
			b.op = DataqueryOps.InQuery
			b.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_Activ_YN_IsNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_Activ_YN_IsNotNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_Email_TX_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [CONTAINS]
	''' </summary>
	Public Sub SetWhere_Email_TX_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [STARTSWITH]
	''' </summary>
	Public Sub SetWhere_Email_TX_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ENDSWITH]
	''' </summary>
	Public Sub SetWhere_Email_TX_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [EqualsNoCase]
	''' </summary>
	Public Sub SetWhere_Email_TX_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with User Select Query Options
	''' </summary>
	Public Sub SetWhere_Email_TX(ByVal value As String, ByVal QueryOption As String)
		' An unknown code adds no filter; an empty code means "E".
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' Only "ENC" gets here.
				m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the in list clause for running with operator IN
	''' </summary>
	Public Sub SetWhere_Email_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' values must not be Nothing; zero entries adds nothing.
		If values.Count > 0 Then
			Dim b As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			b.colname = "Email_TX"
			b.op = DataqueryOps.InQuery
			b.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_Email_TX_IsNull()
		m_DataQuery.AddCriteria("Email_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_Email_TX_IsNotNull()
		m_DataQuery.AddCriteria("Email_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_Web_TX_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [CONTAINS]
	''' </summary>
	Public Sub SetWhere_Web_TX_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [STARTSWITH]
	''' </summary>
	Public Sub SetWhere_Web_TX_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ENDSWITH]
	''' </summary>
	Public Sub SetWhere_Web_TX_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [EqualsNoCase]
	''' </summary>
	Public Sub SetWhere_Web_TX_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with User Select Query Options
	''' </summary>
	Public Sub SetWhere_Web_TX(ByVal value As String, ByVal QueryOption As String)
		' Unknown codes add nothing; empty or Nothing selects plain equality.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' Only "ENC" reaches this line.
				m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the in list clause for running with operator IN
	''' </summary>
	Public Sub SetWhere_Web_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' A Nothing list throws on Count; an empty list is skipped.
		If values.Count > 0 Then
			Dim b As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			b.colname = "Web_TX"
			b.op = DataqueryOps.InQuery
			b.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_Web_TX_IsNull()
		m_DataQuery.AddCriteria("Web_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_Web_TX_IsNotNull()
		m_DataQuery.AddCriteria("Web_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_Address_TX_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [CONTAINS]
	''' </summary>
	Public Sub SetWhere_Address_TX_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [STARTSWITH]
	''' </summary>
	Public Sub SetWhere_Address_TX_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ENDSWITH]
	''' </summary>
	Public Sub SetWhere_Address_TX_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [EqualsNoCase]
	''' </summary>
	Public Sub SetWhere_Address_TX_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with User Select Query Options
	''' </summary>
	Public Sub SetWhere_Address_TX(ByVal value As String, ByVal QueryOption As String)
		' The code selects the test; the value is passed untrimmed.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' Reached only by "ENC".
				m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the in list clause for running with operator IN
	''' </summary>
	Public Sub SetWhere_Address_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' Requires a list object; zero entries adds nothing.
		If values.Count > 0 Then
			Dim b As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			b.colname = "Address_TX"
			b.op = DataqueryOps.InQuery
			b.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_Address_TX_IsNull()
		m_DataQuery.AddCriteria("Address_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_Address_TX_IsNotNull()
		m_DataQuery.AddCriteria("Address_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_City_TX_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [CONTAINS]
	''' </summary>
	Public Sub SetWhere_City_TX_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [STARTSWITH]
	''' </summary>
	Public Sub SetWhere_City_TX_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ENDSWITH]
	''' </summary>
	Public Sub SetWhere_City_TX_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [EqualsNoCase]
	''' </summary>
	Public Sub SetWhere_City_TX_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with User Select Query Options
	''' </summary>
	Public Sub SetWhere_City_TX(ByVal value As String, ByVal QueryOption As String)
		' Unknown codes add no criterion; empty or Nothing falls to "E".
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' Only "ENC" reaches this branch.
				m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the in list clause for running with operator IN
	''' </summary>
	Public Sub SetWhere_City_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' values must not be Nothing; an empty list adds nothing.
		If values.Count > 0 Then
			Dim b As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			b.colname = "City_TX"
			b.op = DataqueryOps.InQuery
			b.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_City_TX_IsNull()
		m_DataQuery.AddCriteria("City_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_City_TX_IsNotNull()
		m_DataQuery.AddCriteria("City_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_State_TX_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [CONTAINS]
	''' </summary>
	Public Sub SetWhere_State_TX_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [STARTSWITH]
	''' </summary>
	Public Sub SetWhere_State_TX_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ENDSWITH]
	''' </summary>
	Public Sub SetWhere_State_TX_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [EqualsNoCase]
	''' </summary>
	Public Sub SetWhere_State_TX_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with User Select Query Options
	''' </summary>
	Public Sub SetWhere_State_TX(ByVal value As String, ByVal QueryOption As String)
		' Option codes as above; an empty code means plain equality.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' Reached by "ENC" only.
				m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the in list clause for running with operator IN
	''' </summary>
	Public Sub SetWhere_State_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' A Nothing list throws; an empty list is skipped.
		If values.Count > 0 Then
			Dim b As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			b.colname = "State_TX"
			b.op = DataqueryOps.InQuery
			b.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_State_TX_IsNull()
		m_DataQuery.AddCriteria("State_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_State_TX_IsNotNull()
		m_DataQuery.AddCriteria("State_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_Zip_TX_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [CONTAINS]
	''' </summary>
	Public Sub SetWhere_Zip_TX_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [STARTSWITH]
	''' </summary>
	Public Sub SetWhere_Zip_TX_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ENDSWITH]
	''' </summary>
	Public Sub SetWhere_Zip_TX_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [EqualsNoCase]
	''' </summary>
	Public Sub SetWhere_Zip_TX_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with User Select Query Options
	''' </summary>
	Public Sub SetWhere_Zip_TX(ByVal value As String, ByVal QueryOption As String)
		' Unknown codes leave the query unchanged; empty or Nothing selects "E".
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' Only "ENC" gets here.
				m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the in list clause for running with operator IN
	''' </summary>
	Public Sub SetWhere_Zip_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' values must be non-Nothing; zero entries adds no criterion.
		If values.Count > 0 Then
			Dim b As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			b.colname = "Zip_TX"
			b.op = DataqueryOps.InQuery
			b.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_Zip_TX_IsNull()
		m_DataQuery.AddCriteria("Zip_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_Zip_TX_IsNotNull()
		m_DataQuery.AddCriteria("Zip_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_Country_TX_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [CONTAINS]
	''' </summary>
	Public Sub SetWhere_Country_TX_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [STARTSWITH]
	''' </summary>
	Public Sub SetWhere_Country_TX_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ENDSWITH]
	''' </summary>
	Public Sub SetWhere_Country_TX_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [EqualsNoCase]
	''' </summary>
	Public Sub SetWhere_Country_TX_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with User Select Query Options
	''' </summary>
	Public Sub SetWhere_Country_TX(ByVal value As String, ByVal QueryOption As String)
		' The code picks the test; unknown codes add nothing.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' Reached only by "ENC".
				m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the in list clause for running with operator IN
	''' </summary>
	Public Sub SetWhere_Country_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' Throws on a Nothing list; skips an empty one.
		If values.Count > 0 Then
			Dim b As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			b.colname = "Country_TX"
			b.op = DataqueryOps.InQuery
			b.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_Country_TX_IsNull()
		m_DataQuery.AddCriteria("Country_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_Country_TX_IsNotNull()
		m_DataQuery.AddCriteria("Country_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_Ref_Address_CD_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [CONTAINS]
	''' </summary>
	Public Sub SetWhere_Ref_Address_CD_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [STARTSWITH]
	''' </summary>
	Public Sub SetWhere_Ref_Address_CD_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ENDSWITH]
	''' </summary>
	Public Sub SetWhere_Ref_Address_CD_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [EqualsNoCase]
	''' </summary>
	Public Sub SetWhere_Ref_Address_CD_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with User Select Query Options
	''' </summary>
	Public Sub SetWhere_Ref_Address_CD(ByVal value As String, ByVal QueryOption As String)
		' Unknown codes add no filter; empty or Nothing means plain equality.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' Only "ENC" reaches this branch.
				m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the in list clause for running with operator IN
	''' </summary>
	Public Sub SetWhere_Ref_Address_CD_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' values must not be Nothing; an empty list adds nothing.
		If values.Count > 0 Then
			Dim b As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			b.colname = "Ref_Address_CD"
			b.op = DataqueryOps.InQuery
			b.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_Ref_Address_CD_IsNull()
		m_DataQuery.AddCriteria("Ref_Address_CD", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_Ref_Address_CD_IsNotNull()
		m_DataQuery.AddCriteria("Ref_Address_CD", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_Home_Phone_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [CONTAINS]
	''' </summary>
	Public Sub SetWhere_Home_Phone_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [STARTSWITH]
	''' </summary>
	Public Sub SetWhere_Home_Phone_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ENDSWITH]
	''' </summary>
	Public Sub SetWhere_Home_Phone_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [EqualsNoCase]
	''' </summary>
	Public Sub SetWhere_Home_Phone_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with User Select Query Options
	''' </summary>
	Public Sub SetWhere_Home_Phone(ByVal value As String, ByVal QueryOption As String)
		' Option codes as for the other text fields; the value is not trimmed.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' Reached by "ENC" only.
				m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the in list clause for running with operator IN
	''' </summary>
	Public Sub SetWhere_Home_Phone_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' A Nothing list throws on Count; an empty list is skipped.
		If values.Count > 0 Then
			Dim b As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			b.colname = "Home_Phone"
			b.op = DataqueryOps.InQuery
			b.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_Home_Phone_IsNull()
		m_DataQuery.AddCriteria("Home_Phone", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_Home_Phone_IsNotNull()
		m_DataQuery.AddCriteria("Home_Phone", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_Cell_Phone_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [CONTAINS]
	''' </summary>
	Public Sub SetWhere_Cell_Phone_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [STARTSWITH]
	''' </summary>
	Public Sub SetWhere_Cell_Phone_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ENDSWITH]
	''' </summary>
	Public Sub SetWhere_Cell_Phone_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [EqualsNoCase]
	''' </summary>
	Public Sub SetWhere_Cell_Phone_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with User Select Query Options
	''' </summary>
	Public Sub SetWhere_Cell_Phone(ByVal value As String, ByVal QueryOption As String)
		' Unknown codes add nothing; an empty code selects "E".
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' Only "ENC" gets here.
				m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the in list clause for running with operator IN
	''' </summary>
	Public Sub SetWhere_Cell_Phone_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' Requires a list object; zero entries adds no criterion.
		If values.Count > 0 Then
			Dim b As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			b.colname = "Cell_Phone"
			b.op = DataqueryOps.InQuery
			b.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_Cell_Phone_IsNull()
		m_DataQuery.AddCriteria("Cell_Phone", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_Cell_Phone_IsNotNull()
		m_DataQuery.AddCriteria("Cell_Phone", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_Fax_Phone_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [CONTAINS]
	''' </summary>
	Public Sub SetWhere_Fax_Phone_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [STARTSWITH]
	''' </summary>
	Public Sub SetWhere_Fax_Phone_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ENDSWITH]
	''' </summary>
	Public Sub SetWhere_Fax_Phone_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [EqualsNoCase]
	''' </summary>
	Public Sub SetWhere_Fax_Phone_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with User Select Query Options
	''' </summary>
	Public Sub SetWhere_Fax_Phone(ByVal value As String, ByVal QueryOption As String)
		' The code selects the test; empty or Nothing means plain equality.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' Reached only by "ENC".
				m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the in list clause for running with operator IN
	''' </summary>
	Public Sub SetWhere_Fax_Phone_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' values must not be Nothing; an empty list adds nothing.
		If values.Count > 0 Then
			Dim b As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			b.colname = "Fax_Phone"
			b.op = DataqueryOps.InQuery
			b.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_Fax_Phone_IsNull()
		m_DataQuery.AddCriteria("Fax_Phone", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_Fax_Phone_IsNotNull()
		m_DataQuery.AddCriteria("Fax_Phone", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_FullName_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [CONTAINS]
	''' </summary>
	Public Sub SetWhere_FullName_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [STARTSWITH]
	''' </summary>
	Public Sub SetWhere_FullName_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ENDSWITH]
	''' </summary>
	Public Sub SetWhere_FullName_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [EqualsNoCase]
	''' </summary>
	Public Sub SetWhere_FullName_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with User Select Query Options
	''' </summary>
	Public Sub SetWhere_FullName(ByVal value As String, ByVal QueryOption As String)
		' Unknown codes leave the query unchanged; empty or Nothing falls to "E".
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' Only "ENC" reaches this branch.
				m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the in list clause for running with operator IN
	''' </summary>
	Public Sub SetWhere_FullName_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' A Nothing list throws; an empty list is skipped.
		If values.Count > 0 Then
			Dim b As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			b.colname = "FullName"
			b.op = DataqueryOps.InQuery
			b.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_FullName_IsNull()
		m_DataQuery.AddCriteria("FullName", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_FullName_IsNotNull()
		m_DataQuery.AddCriteria("FullName", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_Address_ID_Equals(ByVal value As String)
		' Zero is skipped, so equality to zero cannot be filtered; values past Decimal's range
		' throw OverflowException in CDec.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
		 IsNumeric(value) AndAlso CDbl(value) <> 0 Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Address_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [>]
	''' </summary>
	Public Sub SetWhere_Address_ID_GreaterThan(ByVal value As String)
		' Zero is accepted here, and the text is passed without conversion.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
		 IsNumeric(value) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Address_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' Routine to set the in list clause for running with operator IN
	''' </summary>
	Public Sub SetWhere_Address_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' values must not be Nothing; entries are not checked as numbers.
		If values.Count > 0 Then
			Dim b As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			b.colname = "Address_ID"
			b.op = DataqueryOps.InQuery
			b.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_Address_ID_IsNull()
		m_DataQuery.AddCriteria("Address_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_Address_ID_IsNotNull()
		m_DataQuery.AddCriteria("Address_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_ShipAddress_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("ShipAddress", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [CONTAINS]
	''' </summary>
	Public Sub SetWhere_ShipAddress_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("ShipAddress", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [STARTSWITH]
	''' </summary>
	Public Sub SetWhere_ShipAddress_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("ShipAddress", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ENDSWITH]
	''' </summary>
	Public Sub SetWhere_ShipAddress_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("ShipAddress", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [EqualsNoCase]
	''' </summary>
	Public Sub SetWhere_ShipAddress_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("ShipAddress", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with User Select Query Options
	''' </summary>
	Public Sub SetWhere_ShipAddress(ByVal value As String, ByVal QueryOption As String)
		' Option codes as above; unknown codes add nothing.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("ShipAddress", value, "String", DataqueryOps.Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("ShipAddress", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("ShipAddress", value, "String", DataqueryOps.StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("ShipAddress", value, "String", DataqueryOps.EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' Reached by "ENC" only.
				m_DataQuery.AddCriteria("ShipAddress", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the in list clause for running with operator IN
	''' </summary>
	Public Sub SetWhere_ShipAddress_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' Throws on a Nothing list; skips an empty one.
		If values.Count > 0 Then
			Dim b As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			b.colname = "ShipAddress"
			b.op = DataqueryOps.InQuery
			b.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_ShipAddress_IsNull()
		m_DataQuery.AddCriteria("ShipAddress", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_ShipAddress_IsNotNull()
		m_DataQuery.AddCriteria("ShipAddress", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_ShipCity_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("ShipCity", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [CONTAINS]
	''' </summary>
	Public Sub SetWhere_ShipCity_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("ShipCity", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [STARTSWITH]
	''' </summary>
	Public Sub SetWhere_ShipCity_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("ShipCity", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ENDSWITH]
	''' </summary>
	Public Sub SetWhere_ShipCity_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("ShipCity", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [EqualsNoCase]
	''' </summary>
	Public Sub SetWhere_ShipCity_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("ShipCity", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with User Select Query Options
	''' </summary>
	Public Sub SetWhere_ShipCity(ByVal value As String, ByVal QueryOption As String)
		' Unknown codes add no filter; empty or Nothing means plain equality.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("ShipCity", value, "String", DataqueryOps.Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("ShipCity", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("ShipCity", value, "String", DataqueryOps.StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("ShipCity", value, "String", DataqueryOps.EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' Only "ENC" gets here.
				m_DataQuery.AddCriteria("ShipCity", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the in list clause for running with operator IN
	''' </summary>
	Public Sub SetWhere_ShipCity_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' values must be non-Nothing; zero entries adds nothing.
		If values.Count > 0 Then
			Dim b As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			b.colname = "ShipCity"
			b.op = DataqueryOps.InQuery
			b.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_ShipCity_IsNull()
		m_DataQuery.AddCriteria("ShipCity", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_ShipCity_IsNotNull()
		m_DataQuery.AddCriteria("ShipCity", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_ShipState_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("ShipState", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [CONTAINS]
	''' </summary>
	Public Sub SetWhere_ShipState_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("ShipState", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [STARTSWITH]
	''' </summary>
	Public Sub SetWhere_ShipState_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("ShipState", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ENDSWITH]
	''' </summary>
	Public Sub SetWhere_ShipState_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("ShipState", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [EqualsNoCase]
	''' </summary>
	Public Sub SetWhere_ShipState_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("ShipState", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with User Select Query Options
	''' </summary>
	Public Sub SetWhere_ShipState(ByVal value As String, ByVal QueryOption As String)
		' The code picks the test; an empty code selects "E".
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("ShipState", value, "String", DataqueryOps.Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("ShipState", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("ShipState", value, "String", DataqueryOps.StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("ShipState", value, "String", DataqueryOps.EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' Reached only by "ENC".
				m_DataQuery.AddCriteria("ShipState", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the in list clause for running with operator IN
	''' </summary>
	Public Sub SetWhere_ShipState_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' A Nothing list throws on Count; an empty list adds nothing.
		If values.Count > 0 Then
			Dim b As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			b.colname = "ShipState"
			b.op = DataqueryOps.InQuery
			b.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_ShipState_IsNull()
		m_DataQuery.AddCriteria("ShipState", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_ShipState_IsNotNull()
		m_DataQuery.AddCriteria("ShipState", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_ShipZip_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("ShipZip", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [CONTAINS]
	''' </summary>
	Public Sub SetWhere_ShipZip_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("ShipZip", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [STARTSWITH]
	''' </summary>
	Public Sub SetWhere_ShipZip_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("ShipZip", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ENDSWITH]
	''' </summary>
	Public Sub SetWhere_ShipZip_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("ShipZip", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [EqualsNoCase]
	''' </summary>
	Public Sub SetWhere_ShipZip_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("ShipZip", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with User Select Query Options
	''' </summary>
	Public Sub SetWhere_ShipZip(ByVal value As String, ByVal QueryOption As String)
		' Unknown codes leave the query unchanged; the value is passed untrimmed.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("ShipZip", value, "String", DataqueryOps.Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("ShipZip", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("ShipZip", value, "String", DataqueryOps.StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("ShipZip", value, "String", DataqueryOps.EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' Only "ENC" reaches this branch.
				m_DataQuery.AddCriteria("ShipZip", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the in list clause for running with operator IN
	''' </summary>
	Public Sub SetWhere_ShipZip_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' Requires a list object; an empty one is skipped.
		If values.Count > 0 Then
			Dim b As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			b.colname = "ShipZip"
			b.op = DataqueryOps.InQuery
			b.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_ShipZip_IsNull()
		m_DataQuery.AddCriteria("ShipZip", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_ShipZip_IsNotNull()
		m_DataQuery.AddCriteria("ShipZip", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_ShipCountry_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("ShipCountry", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [CONTAINS]
	''' </summary>
	Public Sub SetWhere_ShipCountry_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("ShipCountry", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [STARTSWITH]
	''' </summary>
	Public Sub SetWhere_ShipCountry_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("ShipCountry", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ENDSWITH]
	''' </summary>
	Public Sub SetWhere_ShipCountry_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("ShipCountry", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [EqualsNoCase]
	''' </summary>
	Public Sub SetWhere_ShipCountry_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("ShipCountry", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with User Select Query Options
	''' </summary>
	Public Sub SetWhere_ShipCountry(ByVal value As String, ByVal QueryOption As String)
		' Option codes as for the other text fields; empty or Nothing means "E".
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("ShipCountry", value, "String", DataqueryOps.Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("ShipCountry", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("ShipCountry", value, "String", DataqueryOps.StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("ShipCountry", value, "String", DataqueryOps.EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' Reached by "ENC" only.
				m_DataQuery.AddCriteria("ShipCountry", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the in list clause for running with operator IN
	''' </summary>
	Public Sub SetWhere_ShipCountry_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' values must not be Nothing; zero entries adds no criterion.
		If values.Count > 0 Then
			Dim b As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			b.colname = "ShipCountry"
			b.op = DataqueryOps.InQuery
			b.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_ShipCountry_IsNull()
		m_DataQuery.AddCriteria("ShipCountry", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_ShipCountry_IsNotNull()
		m_DataQuery.AddCriteria("ShipCountry", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_ShipAddress_ID_Equals(ByVal value As String)
		' A zero value adds no criterion; text beyond Decimal's range makes CDec throw
		' OverflowException.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
		 IsNumeric(value) AndAlso CDbl(value) <> 0 Then

			'Build the criteria object
			m_DataQuery.AddCriteria("ShipAddress_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [>]
	''' </summary>
	Public Sub SetWhere_ShipAddress_ID_GreaterThan(ByVal value As String)
		' Accepts zero and passes the raw text rather than a Decimal.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
		 IsNumeric(value) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("ShipAddress_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' Routine to set the in list clause for running with operator IN
	''' </summary>
	Public Sub SetWhere_ShipAddress_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' A Nothing list throws; entries are not validated as numbers.
		If values.Count > 0 Then
			Dim b As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			b.colname = "ShipAddress_ID"
			b.op = DataqueryOps.InQuery
			b.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_ShipAddress_ID_IsNull()
		m_DataQuery.AddCriteria("ShipAddress_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_ShipAddress_ID_IsNotNull()
		m_DataQuery.AddCriteria("ShipAddress_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_Accounting_Link_ID_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [CONTAINS]
	''' </summary>
	Public Sub SetWhere_Accounting_Link_ID_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [STARTSWITH]
	''' </summary>
	Public Sub SetWhere_Accounting_Link_ID_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ENDSWITH]
	''' </summary>
	Public Sub SetWhere_Accounting_Link_ID_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [EqualsNoCase]
	''' </summary>
	Public Sub SetWhere_Accounting_Link_ID_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with User Select Query Options
	''' </summary>
	Public Sub SetWhere_Accounting_Link_ID(ByVal value As String, ByVal QueryOption As String)
		' Unknown codes add nothing; empty or Nothing selects plain equality.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' Only "ENC" gets here.
				m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the in list clause for running with operator IN
	''' </summary>
	Public Sub SetWhere_Accounting_Link_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' values must not be Nothing; an empty list adds nothing.
		If values.Count > 0 Then
			Dim b As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			b.colname = "Accounting_Link_ID"
			b.op = DataqueryOps.InQuery
			b.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_Accounting_Link_ID_IsNull()
		m_DataQuery.AddCriteria("Accounting_Link_ID", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_Accounting_Link_ID_IsNotNull()
		m_DataQuery.AddCriteria("Accounting_Link_ID", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_Last_Sync_DT_Equals(ByVal value As String)
		' The text is read with the current culture's date order.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
		 IsDate(value) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Last_Sync_DT", CDate(value), "DateTime", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with the BETWEEN clause
	''' </summary>
	Public Sub SetWhere_Last_Sync_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		' Always truncates; the three-argument form allows a full date-and-time comparison.
		SetWhere_Last_Sync_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with the BETWEEN clause
	''' </summary>
	Public Sub SetWhere_Last_Sync_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
			' A blank or non-date start adds nothing; BETWEEN also needs a parsable end,
			' otherwise the start date alone is used.
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				With m_DataQuery.NewQueryCriteria()
					.colname = "Last_Sync_DT"
					.value = CDate(StartValue)
					.Endvalue = CDate(EndValue)
					.op = DataqueryOps.BETWEEN
					.TruncDate = TruncDateField
				End With

			ElseIf IsDate(StartValue) Then
				' With no usable end date, this becomes an equality on the start date.
				With m_DataQuery.NewQueryCriteria()
					.colname = "Last_Sync_DT"
					.value = CDate(StartValue)
					.op = DataqueryOps._Equals
					.TruncDate = TruncDateField
					.DataType = "DateTime"
				End With
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with a truncated date
	''' </summary>
	Public Sub SetWhere_Last_Sync_DT_DateTrunc(ByVal value As String)

		' Truncation is always on; non-date text adds no criterion.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsDate(value) Then
				With m_DataQuery.NewQueryCriteria()
					.colname = "Last_Sync_DT"
					.value = CDate(value)
					.op = DataqueryOps._Equals
					.TruncDate = True
					.DataType = "DateTime"
				End With
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with GreaterThan (>) clause
	''' </summary>
	Public Sub SetWhere_Last_Sync_DT_GreaterThan(ByVal value As Date)
		' The Date is added unchecked, including the default value.
		m_DataQuery.AddCriteria("Last_Sync_DT", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with LessThan (&lt;) clause
	''' </summary>
	Public Sub SetWhere_Last_Sync_DT_LessThan(ByVal value As Date)
		' Every call adds a criterion.
		m_DataQuery.AddCriteria("Last_Sync_DT", value, "DateTime", DataqueryOps.LessThan)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_Last_Sync_DT_IsNull()
		m_DataQuery.AddCriteria("Last_Sync_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_Last_Sync_DT_IsNotNull()
		m_DataQuery.AddCriteria("Last_Sync_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_Default_Terms_ID_Equals(ByVal value As String)
		' Zero is skipped, so this cannot filter for a zero value; out-of-range numbers throw
		' OverflowException in CDec.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
		 IsNumeric(value) AndAlso CDbl(value) <> 0 Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Default_Terms_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [>]
	''' </summary>
	Public Sub SetWhere_Default_Terms_ID_GreaterThan(ByVal value As String)
		' Zero passes the check here, and the text goes to AddCriteria unconverted.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
		 IsNumeric(value) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Default_Terms_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' Routine to set the in list clause for running with operator IN
	''' </summary>
	Public Sub SetWhere_Default_Terms_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' values must be non-Nothing; entries are not checked as numbers.
		If values.Count > 0 Then
			Dim b As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			b.colname = "Default_Terms_ID"
			b.op = DataqueryOps.InQuery
			b.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_Default_Terms_ID_IsNull()
		m_DataQuery.AddCriteria("Default_Terms_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_Default_Terms_ID_IsNotNull()
		m_DataQuery.AddCriteria("Default_Terms_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_Web_Link_ID_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [CONTAINS]
	''' </summary>
	Public Sub SetWhere_Web_Link_ID_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [STARTSWITH]
	''' </summary>
	Public Sub SetWhere_Web_Link_ID_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ENDSWITH]
	''' </summary>
	Public Sub SetWhere_Web_Link_ID_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [EqualsNoCase]
	''' </summary>
	Public Sub SetWhere_Web_Link_ID_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with User Select Query Options
	''' </summary>
	Public Sub SetWhere_Web_Link_ID(ByVal value As String, ByVal QueryOption As String)
		' The code selects the test; unknown codes add nothing, empty or Nothing means "E".
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps.Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps.StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps.EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' Reached only by "ENC".
				m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the in list clause for running with operator IN
	''' </summary>
	Public Sub SetWhere_Web_Link_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' A Nothing list throws on Count; an empty list is skipped.
		If values.Count > 0 Then
			Dim b As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			b.colname = "Web_Link_ID"
			b.op = DataqueryOps.InQuery
			b.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_Web_Link_ID_IsNull()
		m_DataQuery.AddCriteria("Web_Link_ID", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_Web_Link_ID_IsNotNull()
		m_DataQuery.AddCriteria("Web_Link_ID", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [=]
	''' </summary>
	Public Sub SetWhere_Terms_Accounting_Link_ID_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [CONTAINS]
	''' </summary>
	Public Sub SetWhere_Terms_Accounting_Link_ID_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [STARTSWITH]
	''' </summary>
	Public Sub SetWhere_Terms_Accounting_Link_ID_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ENDSWITH]
	''' </summary>
	Public Sub SetWhere_Terms_Accounting_Link_ID_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [EqualsNoCase]
	''' </summary>
	Public Sub SetWhere_Terms_Accounting_Link_ID_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with User Select Query Options
	''' </summary>
	Public Sub SetWhere_Terms_Accounting_Link_ID(ByVal value As String, ByVal QueryOption As String)
		' Unknown codes leave the query unchanged; an empty code gives plain equality.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

			'Build the criteria object
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", DataqueryOps.Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", DataqueryOps.StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", DataqueryOps.EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' Only "ENC" reaches this branch.
				m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Routine to set the in list clause for running with operator IN
	''' </summary>
	Public Sub SetWhere_Terms_Accounting_Link_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' values must not be Nothing; zero entries adds no criterion.
		If values.Count > 0 Then
			Dim b As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			b.colname = "Terms_Accounting_Link_ID"
			b.op = DataqueryOps.InQuery
			b.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [ISNULL]
	''' </summary>
	Public Sub SetWhere_Terms_Accounting_Link_ID_IsNull()
		m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Routine to set the where clause for running with Template Query Options [IS NOT NULL]
	''' </summary>
	Public Sub SetWhere_Terms_Accounting_Link_ID_IsNotNull()
		m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

#End Region


End Class
