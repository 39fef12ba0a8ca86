' Builds the filter for a report query by adding criteria to the inherited m_DataQuery, one
' SetWhere method per column and comparison, over the columns Value, Account_Set_ID, Name_TX,
' Warehouse_ID, Warehouse_Name_TX and Inventory_In_DT. Most methods take raw text, as from a
' search form, and check it first: blank text, text that fails IsNumeric or IsDate, or a numeric
' zero for an equality match adds no criterion. Calls build on the same m_DataQuery, so a caller
' sets every filter it needs before the query runs.
Imports GalriVik

Public Class V_InventoryValuationByAccountReportQueryHelper
	Inherits BaseQueryHelper

#Region "Where Clause generating methods , row fillters"

	''' <summary>
	''' Zero counts as "no filter": "0" or "0.00" parses to a Double of 0 and returns early, while
	''' "12.5" becomes a Decimal 12.5 equality criterion. The Double is used only for the zero test,
	''' and the Decimal from CDec is what gets stored.
	''' </summary>
	Public Sub SetWhere_Value_Equals(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		If IsNumeric(value) Then
			Dim dvalue As Double = CDbl(value)
			If dvalue = 0 Then Exit Sub
			m_DataQuery.AddCriteria("Value", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Unlike the Equals form there is no zero check, so "0" still adds Value &gt; 0. The text goes
	''' through as given, with the "Decimal" type tag.
	''' </summary>
	Public Sub SetWhere_Value_GreaterThan(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		If IsNumeric(value) Then
			m_DataQuery.AddCriteria("Value", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' Fills a criterion from DataQuery.NewQueryCriteria with the column, the InQuery operator and
	''' the caller's list as its static values. An empty list adds nothing, and the list must not be
	''' Nothing, because Count is read before any check.
	''' </summary>
	Public Sub SetWhere_Value_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
			crit.colname = "Value"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' The null tests take no input and pass an empty string as the value, since only the operator
	''' matters.
	''' </summary>
	Public Sub SetWhere_Value_IsNull()
		m_DataQuery.AddCriteria("Value", "", "Decimal", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Value_IsNotNull()
		m_DataQuery.AddCriteria("Value", "", "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Follows the same rules as the Value filters: blank, non-numeric or zero input adds nothing,
	''' and otherwise a Decimal is stored.
	''' </summary>
	Public Sub SetWhere_Account_Set_ID_Equals(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		If IsNumeric(value) Then
			Dim dvalue As Double = CDbl(value)
			If dvalue = 0 Then Exit Sub
			m_DataQuery.AddCriteria("Account_Set_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Account_Set_ID_GreaterThan(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		If IsNumeric(value) Then
			m_DataQuery.AddCriteria("Account_Set_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	Public Sub SetWhere_Account_Set_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
			crit.colname = "Account_Set_ID"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Account_Set_ID_IsNull()
		m_DataQuery.AddCriteria("Account_Set_ID", "", "Decimal", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Account_Set_ID_IsNotNull()
		m_DataQuery.AddCriteria("Account_Set_ID", "", "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Whitespace-only text is skipped, but the untrimmed value is stored, so leading or trailing
	''' spaces remain part of the match. No fifth argument is passed here, unlike EqualsNoCase,
	''' which passes True.
	''' </summary>
	Public Sub SetWhere_Name_TX_Equals(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Contains, StartsWith and EndsWith all pass True as the fifth argument, the same flag
	''' EqualsNoCase uses.
	''' </summary>
	Public Sub SetWhere_Name_TX_Contains(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.contains, True)
	End Sub

	Public Sub SetWhere_Name_TX_StartsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
	End Sub

	Public Sub SetWhere_Name_TX_EndsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
	End Sub

	Public Sub SetWhere_Name_TX_EqualsNoCase(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Maps a short code to a comparison: "C" contains, "E" or empty plain equals, "SW" starts
	''' with, "EW" ends with, "ENC" equals with the True flag. Any other code adds no criterion. A
	''' Nothing code compares equal to String.Empty in VB, so it also takes the "E" branch.
	''' </summary>
	Public Sub SetWhere_Name_TX(value As String, QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		If QueryOption = "C" Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	Public Sub SetWhere_Name_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
			crit.colname = "Name_TX"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Name_TX", "", "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Name_TX", "", "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Same rules as the other numeric Equals filters: zero or non-numeric text is ignored, and the
	''' value is stored as a Decimal.
	''' </summary>
	Public Sub SetWhere_Warehouse_ID_Equals(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		If IsNumeric(value) Then
			Dim dvalue As Double = CDbl(value)
			If dvalue = 0 Then Exit Sub
			m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Warehouse_ID_GreaterThan(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		If IsNumeric(value) Then
			m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	Public Sub SetWhere_Warehouse_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
			crit.colname = "Warehouse_ID"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Warehouse_ID_IsNull()
		m_DataQuery.AddCriteria("Warehouse_ID", "", "Decimal", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Warehouse_ID_IsNotNull()
		m_DataQuery.AddCriteria("Warehouse_ID", "", "Decimal", DataqueryOps.IsNotNull)
	End Sub

	Public Sub SetWhere_Warehouse_Name_TX_Equals(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)
	End Sub

	Public Sub SetWhere_Warehouse_Name_TX_Contains(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.contains, True)
	End Sub

	Public Sub SetWhere_Warehouse_Name_TX_StartsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.StartsWith, True)
	End Sub

	Public Sub SetWhere_Warehouse_Name_TX_EndsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)
	End Sub

	Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Uses the same code table as SetWhere_Name_TX, applied to the warehouse name column.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX(value As String, QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		If QueryOption = "C" Then
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	Public Sub SetWhere_Warehouse_Name_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
			crit.colname = "Warehouse_Name_TX"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Warehouse_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Warehouse_Name_TX", "", "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Warehouse_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Warehouse_Name_TX", "", "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Text that IsDate rejects adds nothing. Accepted text is converted with CDate and stored as a
	''' DateTime with no truncation setting.
	''' </summary>
	Public Sub SetWhere_Inventory_In_DT_Equals(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		If IsDate(value) Then
			m_DataQuery.AddCriteria("Inventory_In_DT", CDate(value), "DateTime", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' The two-argument form always asks for date truncation.
	''' </summary>
	Public Sub SetWhere_Inventory_In_DT_Range(StartValue As String, EndValue As String)
		SetWhere_Inventory_In_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' Only the start is required. If both ends parse, a Between criterion is built over start and
	''' end. If only the start parses, because the end is blank, Nothing or unreadable, this becomes
	''' an equality match on the start date. If the start does not parse, nothing is added, even
	''' when the end is a valid date.
	''' </summary>
	Public Sub SetWhere_Inventory_In_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
		If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub
		If IsDate(StartValue) AndAlso IsDate(EndValue) Then
			' Here the criterion comes from m_DataQuery.NewQueryCriteria and is filled in field by
			' field, not passed through AddCriteria.
			Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
			crit.colname = "Inventory_In_DT"
			crit.value = CDate(StartValue)
			crit.Endvalue = CDate(EndValue)
			crit.op = DataqueryOps.Between
			' This Between branch sets no DataType, while the single-date branch below sets
			' "DateTime".
			crit.TruncDate = TruncDateField
		ElseIf IsDate(StartValue) Then
			Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
			crit.colname = "Inventory_In_DT"
			crit.value = CDate(StartValue)
			crit.op = DataqueryOps._Equals
			crit.TruncDate = TruncDateField
			crit.DataType = "DateTime"
		End If
	End Sub

	''' <summary>
	''' Always matches on the truncated date, with the same parse rules as
	''' SetWhere_Inventory_In_DT_Equals.
	''' </summary>
	Public Sub SetWhere_Inventory_In_DT_DateTrunc(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		If IsDate(value) Then
			Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
			crit.colname = "Inventory_In_DT"
			crit.value = CDate(value)
			crit.op = DataqueryOps._Equals
			crit.TruncDate = True
			crit.DataType = "DateTime"
		End If
	End Sub

	''' <summary>
	''' Takes a DateTime directly, so there is no text to check and no truncation flag is set. The
	''' comparison is strict and excludes the boundary value.
	''' </summary>
	Public Sub SetWhere_Inventory_In_DT_GreaterThan(value As DateTime)
		m_DataQuery.AddCriteria("Inventory_In_DT", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' Like GreaterThan, this is a strict comparison that excludes the given value itself.
	''' </summary>
	Public Sub SetWhere_Inventory_In_DT_LessThan(value As DateTime)
		m_DataQuery.AddCriteria("Inventory_In_DT", value, "DateTime", DataqueryOps.LessThan)
	End Sub

	''' <summary>
	''' Matches rows where Inventory_In_DT has no value, tagged as DateTime with an empty
	''' placeholder.
	''' </summary>
	Public Sub SetWhere_Inventory_In_DT_IsNull()
		m_DataQuery.AddCriteria("Inventory_In_DT", "", "DateTime", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Inventory_In_DT_IsNotNull()
		m_DataQuery.AddCriteria("Inventory_In_DT", "", "DateTime", DataqueryOps.IsNotNull)
	End Sub

#End Region


End Class
