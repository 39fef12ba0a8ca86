' Builds the row filter for an inventory-valuation-by-item query. Each public method turns one
' caller-supplied value into a criterion on a single column of the query object held by the base
' class, so a caller makes one call per filter it wants. Numeric, text and date columns each
' follow one pattern. Input is first checked for Nothing, blank or unparsable text, and bad input
' is silently skipped rather than rejected. Valid input then goes to AddCriteria with a column
' name, a data-type label and an operator. IN-list and date helpers instead take a criterion
' object from NewQueryCriteria and set its fields one by one; nothing here removes a criterion
' once it is added.
Imports GalriVik
''' <summary>
''' Depends on the base class for both m_DataQuery and the DataQuery property: the IN-list helpers
''' go through DataQuery, and every other helper goes through the field.
''' </summary>
Public Class V_InventoryValuationByItemReportQueryHelper
	Inherits GalriVik.BaseQueryHelper


#Region "Where Criteria"

#Region "  Value : Decimal WHERE Clause Helpers"

	''' <summary>
	''' Adds an exact-match decimal criterion on Value only after three gates: non-blank, IsNumeric,
	''' and non-zero. So "0" or "0.00" adds nothing and cannot be used to match a zero Value.
	''' Example: "12.5" passes Trim and IsNumeric, CDbl gives 12.5, and a Decimal 12.5 criterion is
	''' added.
	''' </summary>
	Public Sub SetWhere_Value_Equals(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			' IsNumeric guards the CDbl and CType conversions below, which would throw on text
			' such as "abc". Both conversions read the string using the current culture's number
			' format.
			If (IsNumeric(value)) Then
				If (CDbl(value) <> 0) Then m_DataQuery.AddCriteria("Value", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Unlike the Equals helper, zero is accepted here, so "0" yields Value greater than 0. The
	''' original string, not a converted Decimal, is passed as the criterion value under the
	''' "Decimal" type label.
	''' </summary>
	Public Sub SetWhere_Value_GreaterThan(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsNumeric(value)) Then
				m_DataQuery.AddCriteria("Value", value, "Decimal", DataqueryOps.GreaterThan)
			End If
		End If
	End Sub

	''' <summary>
	''' An empty list adds nothing. A Nothing list is not checked and throws at values.Count.
	''' Entries are not validated as numbers, even though the column is numeric.
	''' </summary>
	Public Sub SetWhere_Value_IN_List(ByVal values As List(Of String))
		If (values.Count > 0) Then
			Dim dcr As GalriVik.DataQueryCriteria
			' The criterion comes from NewQueryCriteria, and its column, operator and static value
			' list are then set on that object field by field; no DataType label is set on it.
			dcr = Me.DataQuery.NewQueryCriteria()
			dcr.colname = "Value"
			dcr.op = GalriVik.DataqueryOps.InQuery
			dcr.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Takes no input: String.Empty only fills the value slot AddCriteria requires, and the column,
	''' type label and IsNull operator carry the meaning.
	''' </summary>
	Public Sub SetWhere_Value_IsNull()
		m_DataQuery.AddCriteria("Value", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Value_IsNotNull()
		m_DataQuery.AddCriteria("Value", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "  Qty : Decimal WHERE Clause Helpers"

	''' <summary>
	''' Same gates as the Value helper: a Qty filter of "0" is dropped. "-3" passes because CDbl
	''' gives -3, which is non-zero, so negative quantities can be matched exactly.
	''' </summary>
	Public Sub SetWhere_Qty_Equals(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsNumeric(value)) Then
				If (CDbl(value) <> 0) Then m_DataQuery.AddCriteria("Qty", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Negative input is accepted, so "-1" selects every Qty above -1, zero quantities included.
	''' </summary>
	Public Sub SetWhere_Qty_GreaterThan(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsNumeric(value)) Then
				m_DataQuery.AddCriteria("Qty", value, "Decimal", DataqueryOps.GreaterThan)
			End If
		End If
	End Sub

	''' <summary>
	''' Same list handling as the Value IN helper: an empty list means no filter, and a Nothing list
	''' fails.
	''' </summary>
	Public Sub SetWhere_Qty_IN_List(ByVal values As List(Of String))
		If (values.Count > 0) Then
			Dim dcr As GalriVik.DataQueryCriteria
			dcr = Me.DataQuery.NewQueryCriteria()
			dcr.colname = "Qty"
			dcr.op = GalriVik.DataqueryOps.InQuery
			dcr.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Qty_IsNull()
		m_DataQuery.AddCriteria("Qty", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Qty_IsNotNull()
		m_DataQuery.AddCriteria("Qty", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "  Warehouse_ID : Decimal WHERE Clause Helpers"

	''' <summary>
	''' Zero is read as no filter, so passing "0" leaves the warehouse column unfiltered and rows
	''' from every warehouse stay in the result.
	''' </summary>
	Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsNumeric(value)) Then
				If (CDbl(value) <> 0) Then m_DataQuery.AddCriteria("Warehouse_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' The string goes through unconverted, as in the other GreaterThan helpers; "0" here keeps
	''' every positive warehouse id.
	''' </summary>
	Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsNumeric(value)) Then
				m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", DataqueryOps.GreaterThan)
			End If
		End If
	End Sub

	''' <summary>
	''' Entries reach the criterion as strings, although the single-value helpers in this region
	''' label the column Decimal.
	''' </summary>
	Public Sub SetWhere_Warehouse_ID_IN_List(ByVal values As List(Of String))
		If (values.Count > 0) Then
			Dim dcr As GalriVik.DataQueryCriteria
			dcr = Me.DataQuery.NewQueryCriteria()
			dcr.colname = "Warehouse_ID"
			dcr.op = GalriVik.DataqueryOps.InQuery
			dcr.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Warehouse_ID_IsNull()
		m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Warehouse_ID_IsNotNull()
		m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "  Warehouse_Name_TX : String WHERE Clause Helpers"

	''' <summary>
	''' Plain equality, called without the trailing True argument that the other matching helpers
	''' pass. Whitespace-only input is skipped, but non-blank input is passed untrimmed, so " abc"
	''' keeps its leading space in the criterion.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_Equals(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as a fifth AddCriteria
	''' argument. What that flag does is decided inside the query object, not here.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_Contains(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Warehouse_Name_TX_StartsWith(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Warehouse_Name_TX_EndsWith(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Uses the same operator as the plain Equals helper; the added True argument is the only
	''' difference.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub


	''' <summary>
	''' Maps a short option code to one of the matching modes above: "C" for Contains, "E" or empty
	''' for plain Equals, "SW" for StartsWith, "EW" for EndsWith, and "ENC" for equality with the
	''' True flag. Any other code adds no criterion.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX(ByVal value As String, ByVal QueryOption As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			If (QueryOption = "C") Then
				m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)
			ElseIf (QueryOption = "SW") Then
				m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.StartsWith, True)
			ElseIf (QueryOption = "EW") Then
				m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' The list goes in unchanged, blank entries included. Each entry is taken as a whole string,
	''' with no Contains-style matching.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_IN_List(ByVal values As List(Of String))
		If (values.Count > 0) Then
			Dim dcr As GalriVik.DataQueryCriteria
			dcr = Me.DataQuery.NewQueryCriteria()
			dcr.colname = "Warehouse_Name_TX"
			dcr.op = GalriVik.DataqueryOps.InQuery
			dcr.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Useful for rows with no warehouse name, which none of the value-based helpers can select
	''' because they skip blank input.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Warehouse_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "  item_id : Decimal WHERE Clause Helpers"

	''' <summary>
	''' Follows the numeric pattern: an id of "0" means no filter rather than a match on id zero.
	''' Example: "007" is numeric, CDbl gives 7, and the criterion becomes item_id = 7.
	''' </summary>
	Public Sub SetWhere_item_id_Equals(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsNumeric(value)) Then
				If (CDbl(value) <> 0) Then m_DataQuery.AddCriteria("item_id", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Passing "0" here selects every row with a positive item id, a filter the Equals helper would
	''' have dropped.
	''' </summary>
	Public Sub SetWhere_item_id_GreaterThan(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsNumeric(value)) Then
				m_DataQuery.AddCriteria("item_id", value, "Decimal", DataqueryOps.GreaterThan)
			End If
		End If
	End Sub

	''' <summary>
	''' Lets a caller select several items in one criterion instead of several Equals calls.
	''' </summary>
	Public Sub SetWhere_item_id_IN_List(ByVal values As List(Of String))
		If (values.Count > 0) Then
			Dim dcr As GalriVik.DataQueryCriteria
			dcr = Me.DataQuery.NewQueryCriteria()
			dcr.colname = "item_id"
			dcr.op = GalriVik.DataqueryOps.InQuery
			dcr.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_item_id_IsNull()
		m_DataQuery.AddCriteria("item_id", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_item_id_IsNotNull()
		m_DataQuery.AddCriteria("item_id", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "  name_tx : String WHERE Clause Helpers"

	''' <summary>
	''' The name_tx text helpers mirror the Warehouse_Name_TX ones; only the column name differs.
	''' </summary>
	Public Sub SetWhere_name_tx_Equals(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Input made only of spaces fails the Trim test and is skipped, so Contains cannot be used to
	''' search for blanks.
	''' </summary>
	Public Sub SetWhere_name_tx_Contains(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_name_tx_StartsWith(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_name_tx_EndsWith(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_name_tx_EqualsNoCase(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub


	''' <summary>
	''' Example: ("widget", "SW") adds a StartsWith criterion with the True flag. ("widget", "X")
	''' matches no branch and adds nothing, and the call gives no sign that it did so.
	''' </summary>
	Public Sub SetWhere_name_tx(ByVal value As String, ByVal QueryOption As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			If (QueryOption = "C") Then
				m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps.Contains, True)
			ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps._Equals)
			ElseIf (QueryOption = "SW") Then
				m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps.StartsWith, True)
			ElseIf (QueryOption = "EW") Then
				m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps.EndsWith, True)
			ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Builds an IN criterion from exact item names; duplicates in the list are passed along as
	''' given.
	''' </summary>
	Public Sub SetWhere_name_tx_IN_List(ByVal values As List(Of String))
		If (values.Count > 0) Then
			Dim dcr As GalriVik.DataQueryCriteria
			dcr = Me.DataQuery.NewQueryCriteria()
			dcr.colname = "name_tx"
			dcr.op = GalriVik.DataqueryOps.InQuery
			dcr.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_name_tx_IsNull()
		m_DataQuery.AddCriteria("name_tx", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_name_tx_IsNotNull()
		m_DataQuery.AddCriteria("name_tx", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "  dept_name_tx : String WHERE Clause Helpers"

	''' <summary>
	''' Department-name filters use the same text gates: Nothing or whitespace-only input adds
	''' nothing.
	''' </summary>
	Public Sub SetWhere_dept_name_tx_Equals(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("dept_name_tx", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_dept_name_tx_Contains(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("dept_name_tx", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_dept_name_tx_StartsWith(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("dept_name_tx", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_dept_name_tx_EndsWith(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("dept_name_tx", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_dept_name_tx_EqualsNoCase(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("dept_name_tx", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub


	''' <summary>
	''' When the value is Nothing or blank, the option code is never examined and no criterion is
	''' added, whatever code was passed.
	''' </summary>
	Public Sub SetWhere_dept_name_tx(ByVal value As String, ByVal QueryOption As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			If (QueryOption = "C") Then
				m_DataQuery.AddCriteria("dept_name_tx", value, "String", DataqueryOps.Contains, True)
			ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("dept_name_tx", value, "String", DataqueryOps._Equals)
			ElseIf (QueryOption = "SW") Then
				m_DataQuery.AddCriteria("dept_name_tx", value, "String", DataqueryOps.StartsWith, True)
			ElseIf (QueryOption = "EW") Then
				m_DataQuery.AddCriteria("dept_name_tx", value, "String", DataqueryOps.EndsWith, True)
			ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("dept_name_tx", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' A Nothing list is not guarded and fails at values.Count, so an empty list is the way to ask
	''' for no filter.
	''' </summary>
	Public Sub SetWhere_dept_name_tx_IN_List(ByVal values As List(Of String))
		If (values.Count > 0) Then
			Dim dcr As GalriVik.DataQueryCriteria
			dcr = Me.DataQuery.NewQueryCriteria()
			dcr.colname = "dept_name_tx"
			dcr.op = GalriVik.DataqueryOps.InQuery
			dcr.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_dept_name_tx_IsNull()
		m_DataQuery.AddCriteria("dept_name_tx", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_dept_name_tx_IsNotNull()
		m_DataQuery.AddCriteria("dept_name_tx", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "  category_name_tx : String WHERE Clause Helpers"

	''' <summary>
	''' Category-name equality; the value is compared as passed, without trimming.
	''' </summary>
	Public Sub SetWhere_category_name_tx_Equals(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("category_name_tx", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_category_name_tx_Contains(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("category_name_tx", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_category_name_tx_StartsWith(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("category_name_tx", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_category_name_tx_EndsWith(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("category_name_tx", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_category_name_tx_EqualsNoCase(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("category_name_tx", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub


	''' <summary>
	''' Same option codes as the other text dispatchers, so the same UI choice can drive any of the
	''' name columns.
	''' </summary>
	Public Sub SetWhere_category_name_tx(ByVal value As String, ByVal QueryOption As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			If (QueryOption = "C") Then
				m_DataQuery.AddCriteria("category_name_tx", value, "String", DataqueryOps.Contains, True)
			ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("category_name_tx", value, "String", DataqueryOps._Equals)
			ElseIf (QueryOption = "SW") Then
				m_DataQuery.AddCriteria("category_name_tx", value, "String", DataqueryOps.StartsWith, True)
			ElseIf (QueryOption = "EW") Then
				m_DataQuery.AddCriteria("category_name_tx", value, "String", DataqueryOps.EndsWith, True)
			ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("category_name_tx", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Category names are matched as whole strings from the list.
	''' </summary>
	Public Sub SetWhere_category_name_tx_IN_List(ByVal values As List(Of String))
		If (values.Count > 0) Then
			Dim dcr As GalriVik.DataQueryCriteria
			dcr = Me.DataQuery.NewQueryCriteria()
			dcr.colname = "category_name_tx"
			dcr.op = GalriVik.DataqueryOps.InQuery
			dcr.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_category_name_tx_IsNull()
		m_DataQuery.AddCriteria("category_name_tx", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_category_name_tx_IsNotNull()
		m_DataQuery.AddCriteria("category_name_tx", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "  dept_id : Decimal WHERE Clause Helpers"

	''' <summary>
	''' The CDbl test comes before the Decimal conversion, so a tiny value such as "0.0001" counts
	''' as non-zero and is kept. Only values that are exactly zero are dropped.
	''' </summary>
	Public Sub SetWhere_dept_id_Equals(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsNumeric(value)) Then
				If (CDbl(value) <> 0) Then m_DataQuery.AddCriteria("dept_id", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' A department filter of "0" here keeps every row whose dept_id is above zero.
	''' </summary>
	Public Sub SetWhere_dept_id_GreaterThan(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsNumeric(value)) Then
				m_DataQuery.AddCriteria("dept_id", value, "Decimal", DataqueryOps.GreaterThan)
			End If
		End If
	End Sub

	Public Sub SetWhere_dept_id_IN_List(ByVal values As List(Of String))
		If (values.Count > 0) Then
			Dim dcr As GalriVik.DataQueryCriteria
			dcr = Me.DataQuery.NewQueryCriteria()
			dcr.colname = "dept_id"
			dcr.op = GalriVik.DataqueryOps.InQuery
			dcr.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_dept_id_IsNull()
		m_DataQuery.AddCriteria("dept_id", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_dept_id_IsNotNull()
		m_DataQuery.AddCriteria("dept_id", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "  category_id : Decimal WHERE Clause Helpers"

	''' <summary>
	''' As with the other id columns, "0" disables the filter instead of matching category zero.
	''' </summary>
	Public Sub SetWhere_category_id_Equals(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsNumeric(value)) Then
				If (CDbl(value) <> 0) Then m_DataQuery.AddCriteria("category_id", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' The raw string is forwarded, so "5.0" and "5" reach the query object as different strings.
	''' </summary>
	Public Sub SetWhere_category_id_GreaterThan(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsNumeric(value)) Then
				m_DataQuery.AddCriteria("category_id", value, "Decimal", DataqueryOps.GreaterThan)
			End If
		End If
	End Sub

	''' <summary>
	''' Category ids in the list stay as strings and are not checked for being numeric.
	''' </summary>
	Public Sub SetWhere_category_id_IN_List(ByVal values As List(Of String))
		If (values.Count > 0) Then
			Dim dcr As GalriVik.DataQueryCriteria
			dcr = Me.DataQuery.NewQueryCriteria()
			dcr.colname = "category_id"
			dcr.op = GalriVik.DataqueryOps.InQuery
			dcr.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_category_id_IsNull()
		m_DataQuery.AddCriteria("category_id", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_category_id_IsNotNull()
		m_DataQuery.AddCriteria("category_id", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "  upc : String WHERE Clause Helpers"

	''' <summary>
	''' UPC is filtered as text, so leading zeros are kept: "0123" matches only that exact string.
	''' The numeric helpers, by contrast, would reduce it to 123.
	''' </summary>
	Public Sub SetWhere_upc_Equals(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("upc", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Partial UPC searches go through here or through the "C" option of SetWhere_upc.
	''' </summary>
	Public Sub SetWhere_upc_Contains(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("upc", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_upc_StartsWith(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("upc", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_upc_EndsWith(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("upc", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_upc_EqualsNoCase(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("upc", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub


	''' <summary>
	''' Shares the option codes of the other text dispatchers; "EW" is the mode for matching a UPC
	''' by its trailing digits.
	''' </summary>
	Public Sub SetWhere_upc(ByVal value As String, ByVal QueryOption As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			If (QueryOption = "C") Then
				m_DataQuery.AddCriteria("upc", value, "String", DataqueryOps.Contains, True)
			ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("upc", value, "String", DataqueryOps._Equals)
			ElseIf (QueryOption = "SW") Then
				m_DataQuery.AddCriteria("upc", value, "String", DataqueryOps.StartsWith, True)
			ElseIf (QueryOption = "EW") Then
				m_DataQuery.AddCriteria("upc", value, "String", DataqueryOps.EndsWith, True)
			ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("upc", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Lets a caller filter on a batch of scanned codes in one criterion.
	''' </summary>
	Public Sub SetWhere_upc_IN_List(ByVal values As List(Of String))
		If (values.Count > 0) Then
			Dim dcr As GalriVik.DataQueryCriteria
			dcr = Me.DataQuery.NewQueryCriteria()
			dcr.colname = "upc"
			dcr.op = GalriVik.DataqueryOps.InQuery
			dcr.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_upc_IsNull()
		m_DataQuery.AddCriteria("upc", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_upc_IsNotNull()
		m_DataQuery.AddCriteria("upc", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

#End Region

#Region "  Inventory_In_DT : DateTime WHERE Clause Helpers"

	''' <summary>
	''' Parsed with IsDate and converted with CType to Date under the current culture. Unlike
	''' SetWhere_Inventory_In_DT_DateTrunc, this path sets no TruncDate.
	''' </summary>
	Public Sub SetWhere_Inventory_In_DT_Equals(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsDate(value)) Then
				m_DataQuery.AddCriteria("Inventory_In_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' The two-argument form delegates with TruncDateField set to True.
	''' </summary>
	Public Sub SetWhere_Inventory_In_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		SetWhere_Inventory_In_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' Only StartValue is required. If both values parse as dates, a Between criterion spans them.
	''' If EndValue is Nothing, blank or unparsable, the call falls back to an equality test on the
	''' start date alone. If StartValue does not parse, nothing is added, even when EndValue is
	''' valid.
	''' </summary>
	Public Sub SetWhere_Inventory_In_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		If (StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim())) Then
			' IsDate(Nothing) is False, so a missing EndValue drops through to the single-date
			' branch instead of throwing.
			If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
				Dim qcr As GalriVik.DataQueryCriteria
				qcr = m_DataQuery.NewQueryCriteria()
				qcr.colname = "Inventory_In_DT"
				' Start and end are stored in the order given; nothing swaps them when the end
				' precedes the start.
				qcr.value = CType(StartValue, Date)
				qcr.Endvalue = CType(EndValue, Date)
				qcr.op = DataqueryOps.Between
				qcr.TruncDate = TruncDateField
			ElseIf (IsDate(StartValue)) Then
				Dim qcr As GalriVik.DataQueryCriteria
				qcr = m_DataQuery.NewQueryCriteria()
				qcr.colname = "Inventory_In_DT"
				qcr.value = CType(StartValue, Date)
				qcr.op = DataqueryOps._Equals
				' TruncDate is passed through in both branches, so the two-argument overload
				' always requests it.
				qcr.TruncDate = TruncDateField
				qcr.DataType = "DateTime"
			End If
		End If
	End Sub

	''' <summary>
	''' Builds the same criterion as the single-date fallback of the range helper, but with
	''' TruncDate forced to True regardless of caller.
	''' </summary>
	Public Sub SetWhere_Inventory_In_DT_DateTrunc(ByVal value As String)
		If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsDate(value)) Then
				Dim qcr As GalriVik.DataQueryCriteria
				qcr = m_DataQuery.NewQueryCriteria()
				qcr.colname = "Inventory_In_DT"
				qcr.value = CType(value, Date)
				qcr.op = DataqueryOps._Equals
				qcr.TruncDate = True
				qcr.DataType = "DateTime"
			End If
		End If
	End Sub

	''' <summary>
	''' Takes a Date rather than a String, so there is no parsing or blank check and a criterion is
	''' always added. A Nothing argument arrives as Date.MinValue.
	''' </summary>
	Public Sub SetWhere_Inventory_In_DT_GreaterThan(ByVal value As Date)
		m_DataQuery.AddCriteria("Inventory_In_DT", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' Calling this together with the GreaterThan helper bounds the column with two separate
	''' criteria, an alternative to the single Between criterion of the range helper.
	''' </summary>
	Public Sub SetWhere_Inventory_In_DT_LessThan(ByVal value As Date)
		m_DataQuery.AddCriteria("Inventory_In_DT", value, "DateTime", DataqueryOps.LessThan)
	End Sub

	''' <summary>
	''' Selects rows with no inventory-in date, which the parsing helpers cannot request because
	''' they skip blank input.
	''' </summary>
	Public Sub SetWhere_Inventory_In_DT_IsNull()
		m_DataQuery.AddCriteria("Inventory_In_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Inventory_In_DT_IsNotNull()
		m_DataQuery.AddCriteria("Inventory_In_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
	End Sub

#End Region

#End Region

End Class
