''' <summary>
''' Adds filter criteria to the query object inherited as DataQuery, for a view of warehouses,
''' items, stock and order quantities, ship dates and expiry dates. Each public method adds at most
''' one criterion for one column and returns nothing, so a caller builds a filter by calling several
''' methods on the same instance before the query runs. Most methods take raw strings and add
''' nothing when the input is blank or can't be parsed, so unfilled search fields can be passed
''' straight in. Criteria are added in one of two ways: AddCriteria with a column, a value, a type
''' tag and an operator, or NewQueryCriteria, whose returned object is then filled field by field
''' for IN lists, date ranges and truncated dates.
''' </summary>
Public Class V_InventoryLocatorWarehouseQueryHelper
	Inherits GalriVik.BaseQueryHelper

	''' <summary>
	''' Same body as SetWhere_Item_ID_IN_List. An empty list adds no criterion, and the list must
	''' not be Nothing because Count is read without a check.
	''' </summary>
	Public Sub SetWhere_Item_ID_IN_List2(ByVal values As List(Of String))
		If (values.Count > 0) Then
			' The criterion returned by NewQueryCriteria is filled in place and nothing else in
			' this method attaches it to the query, so any registration is done by
			' NewQueryCriteria itself.
			Dim crit1 As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			crit1.colname = "Item_ID"
			crit1.op = GalriVik.DataqueryOps.InQuery
			' The list is not checked for numeric entries and no DataType is set, unlike the
			' Decimal tag that the AddCriteria calls pass.
			crit1.StaticInValues = values
		End If
	End Sub

	'BEGIN GENERATED CODE
	'MySupportClasses\GoodsDataObjects\QueryHelpers\Admin\V_InventoryLocatorWarehouseQueryHelper.vb
	'V_InventoryLocatorWarehouse Query Helper
	'Query Helper generated: 4/19/2021 9:06:02 PM

	Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)
		'Warehouse_ID Warehouse_ID Primary Key
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			' A zero value adds no criterion, so "0" and "0.00" both leave the query unfiltered on
			' this column; "12" passes the check.
			If CDbl(value) <> 0 Then
				' CDec turns the text into a Decimal before it is stored, so "12.50" becomes 12.5
				' with the "Decimal" tag.
				Me.DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Unlike the Equals variant there is no zero check here, so "0" adds Warehouse_ID greater than
	''' 0.
	''' </summary>
	Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)
		'Warehouse_ID Warehouse_ID Primary Key
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			' The text goes in unconverted, so " 7" is stored as typed and only the "Decimal" tag
			' marks it as a number.
			Me.DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' An empty list adds nothing. A list given here is not tied to any single-value criterion on
	''' the same column, and both can be added.
	''' </summary>
	Public Sub SetWhere_Warehouse_ID_IN_List(ByVal values As List(Of String))
		'Warehouse_ID Warehouse_ID Primary Key
		If (values.Count > 0) Then
			Dim crit1 As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			crit1.colname = "Warehouse_ID"
			crit1.op = GalriVik.DataqueryOps.InQuery
			crit1.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' No input is taken, so each call adds a criterion. The empty value only fills the parameter,
	''' because only the column and the operator matter for IsNull.
	''' </summary>
	Public Sub SetWhere_Warehouse_ID_IsNull()
		'Warehouse_ID Warehouse_ID Primary Key
		Me.DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' The method doesn't look for an existing criterion on the column, so calling it after
	''' SetWhere_Warehouse_ID_IsNull adds a second criterion.
	''' </summary>
	Public Sub SetWhere_Warehouse_ID_IsNotNull()
		'Warehouse_ID Warehouse_ID Primary Key
		Me.DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Only the trimmed copy is tested for blankness and the untrimmed value is stored, so "   "
	''' adds nothing while " Main " is compared with its spaces. No trailing True is passed, unlike
	''' the EqualsNoCase variant.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_Equals(ByVal value As String)
		'Warehouse_Name_TX Warehouse Name
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			Me.DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Contains passes a trailing True, as StartsWith, EndsWith and EqualsNoCase do; plain Equals
	''' is the only string operator here without it.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_Contains(ByVal value As String)
		'Warehouse_Name_TX Warehouse Name
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			Me.DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Same blank check as Contains; the value is stored untrimmed with the Startswith operator and
	''' the trailing True.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_StartsWith(ByVal value As String)
		'Warehouse_Name_TX Warehouse Name
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			Me.DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
		End If
	End Sub

	''' <summary>
	''' Same as StartsWith except for the EndsWith operator.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_EndsWith(ByVal value As String)
		'Warehouse_Name_TX Warehouse Name
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			Me.DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Identical to SetWhere_Warehouse_Name_TX_Equals except for the trailing True argument.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(ByVal value As String)
		'Warehouse_Name_TX Warehouse Name
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			Me.DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Picks one operator from a short code so a single search field plus an option list can drive
	''' every string match. A blank value adds nothing whatever the code.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX(ByVal value As String, ByVal QueryOption As String)
		'Warehouse_Name_TX Warehouse Name
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			' "C" gives Contains, "E" or an empty code gives plain Equals, "SW" StartsWith, "EW"
			' EndsWith and "ENC" EqualsNoCase. The empty code is caught by the "E" branch first,
			' Nothing compares equal to "" in Visual Basic string comparison, and any other code,
			' such as "X", adds no criterion.
			If QueryOption = "C" Then
				'Contains
				Me.DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = "" Then
				'Equals
				Me.DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				'Starts With
				Me.DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
			ElseIf QueryOption = "EW" Then
				'Ends With
				Me.DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = "" Then
				'EqualsNoCase
				Me.DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Names in the list are stored as given, without the trim check the single-value methods
	''' apply, so a blank entry stays in the list.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_IN_List(ByVal values As List(Of String))
		'Warehouse_Name_TX Warehouse Name
		If (values.Count > 0) Then
			Dim crit1 As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			crit1.colname = "Warehouse_Name_TX"
			crit1.op = GalriVik.DataqueryOps.InQuery
			crit1.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Adds a criterion on every call; the empty value only fills the parameter.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_IsNull()
		'Warehouse_Name_TX Warehouse Name
		Me.DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Unconditional, like IsNull; the "String" tag matches the text column rather than the
	''' "Decimal" tag used for the ID columns.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_IsNotNull()
		'Warehouse_Name_TX Warehouse Name
		Me.DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Same rules as the Warehouse_ID Equals: non-numeric or blank text adds nothing, and "0.0"
	''' adds nothing because CDbl gives 0.
	''' </summary>
	Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
		'Item_ID Product_ID
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				Me.DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' No zero check, so "0" adds Item_ID greater than 0, and the text is stored unconverted.
	''' </summary>
	Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
		'Item_ID Product_ID
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			Me.DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' Entries are not checked as numbers, so a non-numeric entry reaches the criterion unchanged.
	''' </summary>
	Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
		'Item_ID Product_ID
		If (values.Count > 0) Then
			Dim crit1 As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			crit1.colname = "Item_ID"
			crit1.op = GalriVik.DataqueryOps.InQuery
			crit1.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Adds a criterion every time it is called, with no input check.
	''' </summary>
	Public Sub SetWhere_Item_ID_IsNull()
		'Item_ID Product_ID
		Me.DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds a criterion every time it is called; nothing here removes an earlier IsNull on Item_ID.
	''' </summary>
	Public Sub SetWhere_Item_ID_IsNotNull()
		'Item_ID Product_ID
		Me.DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Because zero is skipped, "0" cannot match empty stock through this method;
	''' SetWhere_Inventory_IN_List with a list holding "0" does add a criterion for that value.
	''' </summary>
	Public Sub SetWhere_Inventory_Equals(ByVal value As String)
		'Inventory Inventory
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				Me.DataQuery.AddCriteria("Inventory", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' "0" is accepted here and adds Inventory greater than 0; negative text such as "-1" is
	''' accepted too.
	''' </summary>
	Public Sub SetWhere_Inventory_GreaterThan(ByVal value As String)
		'Inventory Inventory
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			Me.DataQuery.AddCriteria("Inventory", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' An empty list adds nothing; a Nothing list fails at Count.
	''' </summary>
	Public Sub SetWhere_Inventory_IN_List(ByVal values As List(Of String))
		'Inventory Inventory
		If (values.Count > 0) Then
			Dim crit1 As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			crit1.colname = "Inventory"
			crit1.op = GalriVik.DataqueryOps.InQuery
			crit1.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Adds a criterion unconditionally.
	''' </summary>
	Public Sub SetWhere_Inventory_IsNull()
		'Inventory Inventory
		Me.DataQuery.AddCriteria("Inventory", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds a criterion unconditionally.
	''' </summary>
	Public Sub SetWhere_Inventory_IsNotNull()
		'Inventory Inventory
		Me.DataQuery.AddCriteria("Inventory", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' IsNumeric also accepts exponent text, so "1e3" passes and CDec stores 1000; only a value
	''' that converts to zero is dropped.
	''' </summary>
	Public Sub SetWhere_Invoice_Qty_Equals(ByVal value As String)
		'Invoice_Qty Invoice_Qty
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				Me.DataQuery.AddCriteria("Invoice_Qty", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' The original text, for example "1e3", is stored rather than its converted value.
	''' </summary>
	Public Sub SetWhere_Invoice_Qty_GreaterThan(ByVal value As String)
		'Invoice_Qty Invoice_Qty
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			Me.DataQuery.AddCriteria("Invoice_Qty", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' Entries go in as strings with no numeric check.
	''' </summary>
	Public Sub SetWhere_Invoice_Qty_IN_List(ByVal values As List(Of String))
		'Invoice_Qty Invoice_Qty
		If (values.Count > 0) Then
			Dim crit1 As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			crit1.colname = "Invoice_Qty"
			crit1.op = GalriVik.DataqueryOps.InQuery
			crit1.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Invoice_Qty_IsNull()
		'Invoice_Qty Invoice_Qty
		Me.DataQuery.AddCriteria("Invoice_Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Invoice_Qty_IsNotNull()
		'Invoice_Qty Invoice_Qty
		Me.DataQuery.AddCriteria("Invoice_Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Only zero is excluded, so "-3" passes and adds Order_Qty equal to -3.
	''' </summary>
	Public Sub SetWhere_Order_Qty_Equals(ByVal value As String)
		'Order_Qty Order_Qty
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				Me.DataQuery.AddCriteria("Order_Qty", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' No zero check and no conversion; the text is stored as typed.
	''' </summary>
	Public Sub SetWhere_Order_Qty_GreaterThan(ByVal value As String)
		'Order_Qty Order_Qty
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			Me.DataQuery.AddCriteria("Order_Qty", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' An empty list adds nothing.
	''' </summary>
	Public Sub SetWhere_Order_Qty_IN_List(ByVal values As List(Of String))
		'Order_Qty Order_Qty
		If (values.Count > 0) Then
			Dim crit1 As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			crit1.colname = "Order_Qty"
			crit1.op = GalriVik.DataqueryOps.InQuery
			crit1.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Order_Qty_IsNull()
		'Order_Qty Order_Qty
		Me.DataQuery.AddCriteria("Order_Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Order_Qty_IsNotNull()
		'Order_Qty Order_Qty
		Me.DataQuery.AddCriteria("Order_Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' CDate parses with the current culture, so the same text can give different dates on machines
	''' with different settings. TruncDate is not set, so the time part of the column takes part in
	''' the comparison, unlike SetWhere_Ship_DT_DateTrunc.
	''' </summary>
	Public Sub SetWhere_Ship_DT_Equals(ByVal value As String)
		'Ship_DT Ship Date
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
			Me.DataQuery.AddCriteria("Ship_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Forwards with TruncDateField set to True, so this overload always asks for truncated dates.
	''' </summary>
	Public Sub SetWhere_Ship_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		Me.SetWhere_Ship_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' StartValue must be non-blank, or nothing is added even when EndValue is a valid date.
	''' </summary>
	Public Sub SetWhere_Ship_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		'Ship_DT Ship Date
		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
			' Only when both texts parse as dates is a single Between criterion built with the
			' start in value and the end in Endvalue.
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				With Me.DataQuery.NewQueryCriteria
					.colname = "Ship_DT"
					.value = CDate(StartValue)
					' The end is stored as given; nothing checks that it falls after the start.
					.Endvalue = CDate(EndValue)
					.op = GalriVik.DataqueryOps.Between
					' This branch leaves DataType unset, while the single-date branch below sets
					' it to "DateTime".
					.TruncDate = TruncDateField
				End With
			Else
				' Reached when EndValue is blank, Nothing or not a date (IsDate returns False for
				' each), so a valid start with a blank end filters on that one date by Equals.
				If IsDate(StartValue) Then
					With Me.DataQuery.NewQueryCriteria
						.colname = "Ship_DT"
						.value = CDate(StartValue)
						.op = GalriVik.DataqueryOps._Equals
						.TruncDate = TruncDateField
						' With TruncDateField True this branch builds the same fields as
						' SetWhere_Ship_DT_DateTrunc: column, value, _Equals, TruncDate True and
						' "DateTime".
						.DataType = "DateTime"
					End With
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' The same as calling SetWhere_Ship_DT_Range with a blank end date and TruncDate True, but
	''' invalid or blank text adds nothing.
	''' </summary>
	Public Sub SetWhere_Ship_DT_DateTrunc(ByVal value As String)
		'Ship_DT	Ship Date
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
			'Single Date to be TRUNC (not include time) match ihe inline function call TRUNC(column_name) ge CDate(value) and TRUNC(column_name) le CDate(value)
			With Me.DataQuery.NewQueryCriteria
				.colname = "Ship_DT"
				.value = CDate(value)
				.op = GalriVik.DataqueryOps._Equals
				.TruncDate = True
				.DataType = "DateTime"
			End With
		End If
	End Sub

	''' <summary>
	''' Takes a Date, so nothing is parsed or checked; an uninitialised Date argument is passed
	''' through as its default value.
	''' </summary>
	Public Sub SetWhere_Ship_DT_GreaterThan(ByVal value As Date)
		'Ship_DT	Ship Date
		Me.DataQuery.AddCriteria("Ship_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' Like GreaterThan, no check; TruncDate is not set, so the time part takes part in the
	''' comparison.
	''' </summary>
	Public Sub SetWhere_Ship_DT_LessThan(ByVal value As Date)
		'Ship_DT	Ship Date
		Me.DataQuery.AddCriteria("Ship_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
	End Sub

	''' <summary>
	''' Adds a criterion unconditionally.
	''' </summary>
	Public Sub SetWhere_Ship_DT_IsNull()
		'Ship_DT	Ship Date
		Me.DataQuery.AddCriteria("Ship_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds a criterion unconditionally.
	''' </summary>
	Public Sub SetWhere_Ship_DT_IsNotNull()
		'Ship_DT	Ship Date
		Me.DataQuery.AddCriteria("Ship_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Same rules as the Ship_DT Equals: culture-dependent CDate parsing and no TruncDate, so the
	''' time part counts.
	''' </summary>
	Public Sub SetWhere_Product_Exp_DT_Equals(ByVal value As String)
		'Product_Exp_DT Expiry Date
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
			Me.DataQuery.AddCriteria("Product_Exp_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Defaults TruncDate to True, as the Ship_DT two-argument overload does.
	''' </summary>
	Public Sub SetWhere_Product_Exp_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		Me.SetWhere_Product_Exp_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' A blank StartValue adds nothing, even if EndValue is a valid date.
	''' </summary>
	Public Sub SetWhere_Product_Exp_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		'Product_Exp_DT Expiry Date
		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
			' Both texts must parse as dates to get Between; their order is not checked.
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				With Me.DataQuery.NewQueryCriteria
					.colname = "Product_Exp_DT"
					.value = CDate(StartValue)
					.Endvalue = CDate(EndValue)
					.op = GalriVik.DataqueryOps.Between
					.TruncDate = TruncDateField
				End With
			Else
				' A valid start with an unparseable end falls back to Equals on the start alone.
				If IsDate(StartValue) Then
					With Me.DataQuery.NewQueryCriteria
						.colname = "Product_Exp_DT"
						.value = CDate(StartValue)
						.op = GalriVik.DataqueryOps._Equals
						.TruncDate = TruncDateField
						.DataType = "DateTime"
					End With
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Gives the same criterion as SetWhere_Product_Exp_DT_Range with a blank end and TruncDate
	''' True.
	''' </summary>
	Public Sub SetWhere_Product_Exp_DT_DateTrunc(ByVal value As String)
		'Product_Exp_DT	Expiry Date
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
			'Single Date to be TRUNC (not include time) match ihe inline function call TRUNC(column_name) ge CDate(value) and TRUNC(column_name) le CDate(value)
			With Me.DataQuery.NewQueryCriteria
				.colname = "Product_Exp_DT"
				.value = CDate(value)
				.op = GalriVik.DataqueryOps._Equals
				.TruncDate = True
				.DataType = "DateTime"
			End With
		End If
	End Sub

	''' <summary>
	''' Takes a Date, so nothing is parsed or checked.
	''' </summary>
	Public Sub SetWhere_Product_Exp_DT_GreaterThan(ByVal value As Date)
		'Product_Exp_DT	Expiry Date
		Me.DataQuery.AddCriteria("Product_Exp_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' No check on the Date argument; the criterion is added on every call.
	''' </summary>
	Public Sub SetWhere_Product_Exp_DT_LessThan(ByVal value As Date)
		'Product_Exp_DT	Expiry Date
		Me.DataQuery.AddCriteria("Product_Exp_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
	End Sub

	Public Sub SetWhere_Product_Exp_DT_IsNull()
		'Product_Exp_DT	Expiry Date
		Me.DataQuery.AddCriteria("Product_Exp_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Product_Exp_DT_IsNotNull()
		'Product_Exp_DT	Expiry Date
		Me.DataQuery.AddCriteria("Product_Exp_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Zero is skipped as for the other numeric Equals methods; "5" becomes 5 via CDec.
	''' </summary>
	Public Sub SetWhere_Current_Min_Qty_Equals(ByVal value As String)
		'Current_Min_Qty Current_Min_Qty
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				Me.DataQuery.AddCriteria("Current_Min_Qty", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' "0" is accepted here, unlike in the Equals variant.
	''' </summary>
	Public Sub SetWhere_Current_Min_Qty_GreaterThan(ByVal value As String)
		'Current_Min_Qty Current_Min_Qty
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			Me.DataQuery.AddCriteria("Current_Min_Qty", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' An empty list adds nothing.
	''' </summary>
	Public Sub SetWhere_Current_Min_Qty_IN_List(ByVal values As List(Of String))
		'Current_Min_Qty Current_Min_Qty
		If (values.Count > 0) Then
			Dim crit1 As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			crit1.colname = "Current_Min_Qty"
			crit1.op = GalriVik.DataqueryOps.InQuery
			crit1.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Current_Min_Qty_IsNull()
		'Current_Min_Qty Current_Min_Qty
		Me.DataQuery.AddCriteria("Current_Min_Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Current_Min_Qty_IsNotNull()
		'Current_Min_Qty Current_Min_Qty
		Me.DataQuery.AddCriteria("Current_Min_Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' A value that converts to zero adds nothing; negative values pass.
	''' </summary>
	Public Sub SetWhere_Current_Max_Qty_Equals(ByVal value As String)
		'Current_Max_Qty Current_Max_Qty
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				Me.DataQuery.AddCriteria("Current_Max_Qty", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' The text is stored unconverted with the "Decimal" tag.
	''' </summary>
	Public Sub SetWhere_Current_Max_Qty_GreaterThan(ByVal value As String)
		'Current_Max_Qty Current_Max_Qty
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			Me.DataQuery.AddCriteria("Current_Max_Qty", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' Entries are not checked as numbers.
	''' </summary>
	Public Sub SetWhere_Current_Max_Qty_IN_List(ByVal values As List(Of String))
		'Current_Max_Qty Current_Max_Qty
		If (values.Count > 0) Then
			Dim crit1 As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			crit1.colname = "Current_Max_Qty"
			crit1.op = GalriVik.DataqueryOps.InQuery
			crit1.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Current_Max_Qty_IsNull()
		'Current_Max_Qty Current_Max_Qty
		Me.DataQuery.AddCriteria("Current_Max_Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Current_Max_Qty_IsNotNull()
		'Current_Max_Qty Current_Max_Qty
		Me.DataQuery.AddCriteria("Current_Max_Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' "0" adds nothing, so the Equals variant can't select rows where this quantity is zero.
	''' </summary>
	Public Sub SetWhere_PO_BackOrdered_NR_Equals(ByVal value As String)
		'PO_BackOrdered_NR Purchase Order Backordered Quantity
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				Me.DataQuery.AddCriteria("PO_BackOrdered_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' "0" adds PO_BackOrdered_NR greater than 0, which the Equals variant cannot express.
	''' </summary>
	Public Sub SetWhere_PO_BackOrdered_NR_GreaterThan(ByVal value As String)
		'PO_BackOrdered_NR Purchase Order Backordered Quantity
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			Me.DataQuery.AddCriteria("PO_BackOrdered_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' An empty list adds nothing; a Nothing list fails at Count.
	''' </summary>
	Public Sub SetWhere_PO_BackOrdered_NR_IN_List(ByVal values As List(Of String))
		'PO_BackOrdered_NR Purchase Order Backordered Quantity
		If (values.Count > 0) Then
			Dim crit1 As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			crit1.colname = "PO_BackOrdered_NR"
			crit1.op = GalriVik.DataqueryOps.InQuery
			crit1.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_PO_BackOrdered_NR_IsNull()
		'PO_BackOrdered_NR Purchase Order Backordered Quantity
		Me.DataQuery.AddCriteria("PO_BackOrdered_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_PO_BackOrdered_NR_IsNotNull()
		'PO_BackOrdered_NR Purchase Order Backordered Quantity
		Me.DataQuery.AddCriteria("PO_BackOrdered_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Same numeric Equals rules: blank, non-numeric or zero input adds nothing.
	''' </summary>
	Public Sub SetWhere_Current_Min_Order_Qty_NR_Equals(ByVal value As String)
		'Current_Min_Order_Qty_NR Current Min Order Qty
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				Me.DataQuery.AddCriteria("Current_Min_Order_Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' No zero check; the text goes in unconverted.
	''' </summary>
	Public Sub SetWhere_Current_Min_Order_Qty_NR_GreaterThan(ByVal value As String)
		'Current_Min_Order_Qty_NR Current Min Order Qty
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			Me.DataQuery.AddCriteria("Current_Min_Order_Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

	Public Sub SetWhere_Current_Min_Order_Qty_NR_IN_List(ByVal values As List(Of String))
		'Current_Min_Order_Qty_NR Current Min Order Qty
		If (values.Count > 0) Then
			Dim crit1 As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			crit1.colname = "Current_Min_Order_Qty_NR"
			crit1.op = GalriVik.DataqueryOps.InQuery
			crit1.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Current_Min_Order_Qty_NR_IsNull()
		'Current_Min_Order_Qty_NR Current Min Order Qty
		Me.DataQuery.AddCriteria("Current_Min_Order_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Current_Min_Order_Qty_NR_IsNotNull()
		'Current_Min_Order_Qty_NR Current Min Order Qty
		Me.DataQuery.AddCriteria("Current_Min_Order_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' "2" becomes 2 via CDec; "0" adds no criterion.
	''' </summary>
	Public Sub SetWhere_Current_Order_Multiplier_NR_Equals(ByVal value As String)
		'Current_Order_Multiplier_NR Current Order Multiplier
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				Me.DataQuery.AddCriteria("Current_Order_Multiplier_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' The text is stored as typed, so "2.0" is kept as that string.
	''' </summary>
	Public Sub SetWhere_Current_Order_Multiplier_NR_GreaterThan(ByVal value As String)
		'Current_Order_Multiplier_NR Current Order Multiplier
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			Me.DataQuery.AddCriteria("Current_Order_Multiplier_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

	Public Sub SetWhere_Current_Order_Multiplier_NR_IN_List(ByVal values As List(Of String))
		'Current_Order_Multiplier_NR Current Order Multiplier
		If (values.Count > 0) Then
			Dim crit1 As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			crit1.colname = "Current_Order_Multiplier_NR"
			crit1.op = GalriVik.DataqueryOps.InQuery
			crit1.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Current_Order_Multiplier_NR_IsNull()
		'Current_Order_Multiplier_NR Current Order Multiplier
		Me.DataQuery.AddCriteria("Current_Order_Multiplier_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Current_Order_Multiplier_NR_IsNotNull()
		'Current_Order_Multiplier_NR Current Order Multiplier
		Me.DataQuery.AddCriteria("Current_Order_Multiplier_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Zero is dropped by the CDbl check; "1e2" passes IsNumeric and is stored as 100.
	''' </summary>
	Public Sub SetWhere_Skid_NR_Equals(ByVal value As String)
		'Skid_NR Product Skid Qty
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				Me.DataQuery.AddCriteria("Skid_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' No zero check and no conversion.
	''' </summary>
	Public Sub SetWhere_Skid_NR_GreaterThan(ByVal value As String)
		'Skid_NR Product Skid Qty
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			Me.DataQuery.AddCriteria("Skid_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' An empty list adds nothing.
	''' </summary>
	Public Sub SetWhere_Skid_NR_IN_List(ByVal values As List(Of String))
		'Skid_NR Product Skid Qty
		If (values.Count > 0) Then
			Dim crit1 As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			crit1.colname = "Skid_NR"
			crit1.op = GalriVik.DataqueryOps.InQuery
			crit1.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Skid_NR_IsNull()
		'Skid_NR Product Skid Qty
		Me.DataQuery.AddCriteria("Skid_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Skid_NR_IsNotNull()
		'Skid_NR Product Skid Qty
		Me.DataQuery.AddCriteria("Skid_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Case-sensitive variant without the trailing True; the stored value keeps any surrounding
	''' spaces.
	''' </summary>
	Public Sub SetWhere_Primary_Warehouse_YN_Equals(ByVal value As String)
		'Primary_Warehouse_YN Primary Warehouse ?
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			Me.DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Trailing True as for the other non-Equals string operators.
	''' </summary>
	Public Sub SetWhere_Primary_Warehouse_YN_Contains(ByVal value As String)
		'Primary_Warehouse_YN Primary Warehouse ?
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			Me.DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Primary_Warehouse_YN_StartsWith(ByVal value As String)
		'Primary_Warehouse_YN Primary Warehouse ?
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			Me.DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
		End If
	End Sub

	Public Sub SetWhere_Primary_Warehouse_YN_EndsWith(ByVal value As String)
		'Primary_Warehouse_YN Primary Warehouse ?
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			Me.DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Differs from SetWhere_Primary_Warehouse_YN_Equals only by the trailing True.
	''' </summary>
	Public Sub SetWhere_Primary_Warehouse_YN_EqualsNoCase(ByVal value As String)
		'Primary_Warehouse_YN Primary Warehouse ?
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			Me.DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Same codes as SetWhere_Warehouse_Name_TX: "C", "E" or empty, "SW", "EW" and "ENC"; any other
	''' code, or a blank value, adds nothing.
	''' </summary>
	Public Sub SetWhere_Primary_Warehouse_YN(ByVal value As String, ByVal QueryOption As String)
		'Primary_Warehouse_YN Primary Warehouse ?
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				'Contains
				Me.DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = "" Then
				'Equals
				Me.DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				'Starts With
				Me.DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
			ElseIf QueryOption = "EW" Then
				'Ends With
				Me.DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = "" Then
				'EqualsNoCase
				Me.DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Entries are stored untrimmed and unchecked.
	''' </summary>
	Public Sub SetWhere_Primary_Warehouse_YN_IN_List(ByVal values As List(Of String))
		'Primary_Warehouse_YN Primary Warehouse ?
		If (values.Count > 0) Then
			Dim crit1 As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			crit1.colname = "Primary_Warehouse_YN"
			crit1.op = GalriVik.DataqueryOps.InQuery
			crit1.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Adds a criterion unconditionally, with the "String" tag.
	''' </summary>
	Public Sub SetWhere_Primary_Warehouse_YN_IsNull()
		'Primary_Warehouse_YN Primary Warehouse ?
		Me.DataQuery.AddCriteria("Primary_Warehouse_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Primary_Warehouse_YN_IsNotNull()
		'Primary_Warehouse_YN Primary Warehouse ?
		Me.DataQuery.AddCriteria("Primary_Warehouse_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Blank, non-numeric or zero text adds nothing; "24" is stored as 24.
	''' </summary>
	Public Sub SetWhere_Case_Qty_NR_Equals(ByVal value As String)
		'Case_Qty_NR Product Case Qty
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				Me.DataQuery.AddCriteria("Case_Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' "0" is accepted and stored as the text "0".
	''' </summary>
	Public Sub SetWhere_Case_Qty_NR_GreaterThan(ByVal value As String)
		'Case_Qty_NR Product Case Qty
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			Me.DataQuery.AddCriteria("Case_Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' An empty list adds nothing; a Nothing list fails at Count.
	''' </summary>
	Public Sub SetWhere_Case_Qty_NR_IN_List(ByVal values As List(Of String))
		'Case_Qty_NR Product Case Qty
		If (values.Count > 0) Then
			Dim crit1 As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			crit1.colname = "Case_Qty_NR"
			crit1.op = GalriVik.DataqueryOps.InQuery
			crit1.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Adds a criterion unconditionally.
	''' </summary>
	Public Sub SetWhere_Case_Qty_NR_IsNull()
		'Case_Qty_NR Product Case Qty
		Me.DataQuery.AddCriteria("Case_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds a criterion on every call; nothing here removes an earlier IsNull on Case_Qty_NR.
	''' </summary>
	Public Sub SetWhere_Case_Qty_NR_IsNotNull()
		'Case_Qty_NR Product Case Qty
		Me.DataQuery.AddCriteria("Case_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	'END GENERATED CODE


End Class
