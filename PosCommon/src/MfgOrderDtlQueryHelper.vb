' Turns loosely typed filter input, mostly strings, into criteria on the m_DataQuery object
' inherited from BaseQueryHelper. There is one public setter per column and comparison. Numeric
' columns are tagged "Decimal", date columns "DateTime" and text columns "String" when handed to
' AddCriteria. Blank or unparseable input is skipped silently rather than raising, so a caller can
' pass every field whether it was filled or not. The range, date-truncation and IN-list setters
' instead take a criteria object from NewQueryCriteria and set its fields one by one.
Imports GalriVik

''' <summary>
''' Holds no state of its own: every setter writes into the inherited m_DataQuery, so criteria
''' accumulate across calls on one instance, and calling the same setter twice calls AddCriteria
''' twice.
''' </summary>
Public Class MfgOrderDtlQueryHelper
	Inherits BaseQueryHelper

#Region "Where Function CodeGen"
	''' <summary>
	''' Adds a criterion only when the input is non-null, not blank after Trim, passes IsNumeric and
	''' is non-zero. Zero means no filter, so "0" or "0.0" adds nothing, while "42" adds
	''' Mfg_Order_Dtl_ID = 42 as a Decimal. Trim is used only for the blank test; the untrimmed
	''' string goes to IsNumeric and the conversions.
	''' </summary>
	Public Sub SetWhere_Mfg_Order_Dtl_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				' CDbl serves only the zero test and CDec produces the stored value. A numeric
				' string beyond the Decimal range, such as "1E30", passes the zero test and then
				' makes CDec throw an OverflowException.
				If CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Mfg_Order_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Unlike Equals, there is no zero test and no conversion: the raw string is passed with the
	''' "Decimal" tag, so "0" adds a greater-than criterion on the text "0".
	''' </summary>
	Public Sub SetWhere_Mfg_Order_Dtl_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then m_DataQuery.AddCriteria("Mfg_Order_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' An empty list adds nothing, and a Nothing list throws NullReferenceException at values.Count
	''' because there is no null check. The criteria object comes from DataQuery.NewQueryCriteria
	''' and is configured in place, with no AddCriteria call.
	''' </summary>
	Public Sub SetWhere_Mfg_Order_Dtl_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim MyCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			MyCriteria.colname = "Mfg_Order_Dtl_ID"
			MyCriteria.op = DataqueryOps.InQuery
			' The strings are handed over without the IsNumeric check the scalar setters apply, so
			' a list holding "7" and "abc" is passed in as given.
			MyCriteria.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' String.Empty only fills AddCriteria's value parameter; no input is read, so every call adds
	''' the condition.
	''' </summary>
	Public Sub SetWhere_Mfg_Order_Dtl_ID_IsNull()
		m_DataQuery.AddCriteria("Mfg_Order_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Same placeholder value and "Decimal" tag as IsNull, with the opposite operator.
	''' </summary>
	Public Sub SetWhere_Mfg_Order_Dtl_ID_IsNotNull()
		m_DataQuery.AddCriteria("Mfg_Order_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Same guard chain as the other numeric Equals setters: Nothing, "" and "   " stop at the
	''' first If, "abc" stops at IsNumeric and "0" stops at the zero test, while "1005" adds
	''' Mfg_Order_ID = 1005 as a Decimal.
	''' </summary>
	Public Sub SetWhere_Mfg_Order_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				If CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Mfg_Order_ID", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' No zero test here, so GreaterThan("0") still adds a criterion, and AddCriteria receives the
	''' unconverted string.
	''' </summary>
	Public Sub SetWhere_Mfg_Order_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then m_DataQuery.AddCriteria("Mfg_Order_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' Builds the criteria object field by field instead of calling AddCriteria; when values.Count
	''' is 0, no criteria object is created at all.
	''' </summary>
	Public Sub SetWhere_Mfg_Order_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim MyCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			MyCriteria.colname = "Mfg_Order_ID"
			MyCriteria.op = DataqueryOps.InQuery
			MyCriteria.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Needs no input and always adds the null test on Mfg_Order_ID.
	''' </summary>
	Public Sub SetWhere_Mfg_Order_ID_IsNull()
		m_DataQuery.AddCriteria("Mfg_Order_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Mfg_Order_ID_IsNotNull()
		m_DataQuery.AddCriteria("Mfg_Order_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Only exact zero is excluded, so negative values pass: "-3" adds Item_ID = -3, while "0.000"
	''' becomes 0 in CDbl and is skipped.
	''' </summary>
	Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				If CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' The string is forwarded unconverted; IsNumeric is the only gate, so "-1" is accepted as a
	''' bound.
	''' </summary>
	Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' Item_ID values are kept as strings in StaticInValues, with no numeric parsing at this point.
	''' </summary>
	Public Sub SetWhere_Item_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim MyCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			MyCriteria.colname = "Item_ID"
			MyCriteria.op = DataqueryOps.InQuery
			MyCriteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Item_ID_IsNull()
		m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Item_ID_IsNotNull()
		m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Because zero means unset, this setter cannot add a criterion for Qty_NR equal to zero.
	''' Fractional input such as "2.5" passes the zero test and is stored by CDec as 2.5.
	''' </summary>
	Public Sub SetWhere_Qty_NR_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				If CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' GreaterThan accepts "0", so Qty_NR &gt; 0 can be expressed here even though Equals skips a
	''' zero value.
	''' </summary>
	Public Sub SetWhere_Qty_NR_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	Public Sub SetWhere_Qty_NR_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim MyCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			MyCriteria.colname = "Qty_NR"
			MyCriteria.op = DataqueryOps.InQuery
			MyCriteria.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Tests the column for NULL; Equals with "0" adds nothing at all, so it cannot stand in for
	''' this.
	''' </summary>
	Public Sub SetWhere_Qty_NR_IsNull()
		m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Qty_NR_IsNotNull()
		m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Input such as "19.99" is tested through CDbl but stored through CDec, so the criterion holds
	''' the exact decimal 19.99 rather than a binary floating-point value.
	''' </summary>
	Public Sub SetWhere_Cost_NR_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				If CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' The raw string reaches AddCriteria, so the text is passed exactly as the caller typed it.
	''' </summary>
	Public Sub SetWhere_Cost_NR_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' An empty list is a no-op; the list is only checked for Count, not for content.
	''' </summary>
	Public Sub SetWhere_Cost_NR_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim MyCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			MyCriteria.colname = "Cost_NR"
			MyCriteria.op = DataqueryOps.InQuery
			MyCriteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Cost_NR_IsNull()
		m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Cost_NR_IsNotNull()
		m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Same numeric rules as the other Equals setters: blank, non-numeric or zero input adds
	''' nothing.
	''' </summary>
	Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				If CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Greater-than on Warehouse_ID using the caller's unconverted numeric string.
	''' </summary>
	Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' The caller's Warehouse_ID strings go into StaticInValues with the InQuery operator.
	''' </summary>
	Public Sub SetWhere_Warehouse_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim MyCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			MyCriteria.colname = "Warehouse_ID"
			MyCriteria.op = DataqueryOps.InQuery
			MyCriteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Warehouse_ID_IsNull()
		m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Warehouse_ID_IsNotNull()
		m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Filters the numeric Location_ID column; the text column Location has its own setters further
	''' down.
	''' </summary>
	Public Sub SetWhere_Location_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				If CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Location_ID", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' As with the other GreaterThan setters, a zero bound is allowed here.
	''' </summary>
	Public Sub SetWhere_Location_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then m_DataQuery.AddCriteria("Location_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' The list must not be Nothing, because Count is read without a check.
	''' </summary>
	Public Sub SetWhere_Location_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim MyCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			MyCriteria.colname = "Location_ID"
			MyCriteria.op = DataqueryOps.InQuery
			MyCriteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Location_ID_IsNull()
		m_DataQuery.AddCriteria("Location_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Location_ID_IsNotNull()
		m_DataQuery.AddCriteria("Location_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' IsDate gates CDate, so an unparseable string such as "tomorrow" adds nothing instead of
	''' throwing. The parsed DateTime keeps any time part, and this setter sets no TruncDate flag,
	''' unlike DateTrunc.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsDate(value) Then m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Convenience overload that always truncates: it forwards with TruncDateField = True.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		SetWhere_Creat_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' The outcome depends on which inputs parse. A blank or Nothing start adds nothing, even when
	''' EndValue is valid. If both parse, the result is a Between criterion. If only the start
	''' parses, it degrades to Equals on the start date; IsDate(Nothing) is False, so a missing end
	''' lands in this case.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				' Between carries both bounds on one criteria object, with value as the lower
				' bound and Endvalue as the upper. Nothing reorders them, so a start later than
				' the end is passed as given.
				Dim MyCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
				MyCriteria.colname = "Creat_DT"
				MyCriteria.value = CDate(StartValue)
				MyCriteria.Endvalue = CDate(EndValue)
				MyCriteria.op = DataqueryOps.Between
				' TruncDateField is passed through unchanged; the two-argument overload supplies
				' True.
				MyCriteria.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
				Dim MyCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
				MyCriteria.colname = "Creat_DT"
				MyCriteria.value = CDate(StartValue)
				MyCriteria.op = DataqueryOps._Equals
				MyCriteria.TruncDate = TruncDateField
				' The single-date branch tags the criterion as "DateTime" explicitly, like
				' DateTrunc below.
				MyCriteria.DataType = "DateTime"
			End If
		End If
	End Sub

	''' <summary>
	''' Equivalent to the single-date case of the range setter with truncation forced on: one date
	''' string becomes an Equals criterion flagged TruncDate.
	''' </summary>
	Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsDate(value) Then
				Dim MyCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
				MyCriteria.colname = "Creat_DT"
				MyCriteria.value = CDate(value)
				MyCriteria.op = DataqueryOps._Equals
				MyCriteria.TruncDate = True
				MyCriteria.DataType = "DateTime"
			End If
		End If
	End Sub

	''' <summary>
	''' Takes a DateTime rather than a string, so there is no parsing or blank check and every call
	''' adds a criterion; passing Nothing from VB yields DateTime.MinValue as the bound.
	''' </summary>
	Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' Strictly less-than with the time part as given; pairing this with GreaterThan adds two
	''' separate criteria on Creat_DT.
	''' </summary>
	Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
	End Sub

	''' <summary>
	''' The "DateTime" tag is kept even though the value is String.Empty, because null tests read no
	''' value.
	''' </summary>
	Public Sub SetWhere_Creat_DT_IsNull()
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Creat_DT_IsNotNull()
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Only blank-checked: the value is passed untrimmed, so "  abc" keeps its leading spaces.
	''' Equals passes no fifth argument, while EqualsNoCase passes True; that flag is the only
	''' difference between the two calls.
	''' </summary>
	Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Contains, StartsWith and EndsWith all pass the same trailing True that EqualsNoCase uses. No
	''' escaping is done here, so any special characters in value reach AddCriteria as typed.
	''' </summary>
	Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Same blank guard and trailing True as Contains, with the Startswith operator.
	''' </summary>
	Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
		End If
	End Sub

	Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Identical to Equals except for the trailing True argument.
	''' </summary>
	Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Dispatches on a short option code, tested in this order: "C" gives Contains, "E" or empty
	''' gives plain Equals, "SW" gives StartsWith, "EW" gives EndsWith and "ENC" gives Equals with
	''' the True flag. Any other code, such as "X", adds nothing. VB string equality treats Nothing
	''' as empty, so a Nothing option selects plain Equals.
	''' </summary>
	Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			' Written as one single-line If whose Else parts nest further single-line Ifs, so the
			' first matching code wins; for example, "SW" is tested against "C" and against "E" or
			' empty before reaching StartsWith.
			If QueryOption = "C" Then m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True) Else If QueryOption = "E" Or QueryOption = String.Empty Then m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals) Else If QueryOption = "SW" Then m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True) Else If QueryOption = "EW" Then m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True) Else If QueryOption = "ENC" Or QueryOption = String.Empty Then m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Creat_BY strings go into StaticInValues as given, with no blank filtering of individual
	''' entries.
	''' </summary>
	Public Sub SetWhere_Creat_BY_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim MyCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			MyCriteria.colname = "Creat_BY"
			MyCriteria.op = DataqueryOps.InQuery
			MyCriteria.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Null test on Creat_BY; the value slot is a placeholder.
	''' </summary>
	Public Sub SetWhere_Creat_BY_IsNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Creat_BY_IsNotNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Mirrors the Creat_DT setters on Mod_DT: the same IsDate gate and CDate conversion, so input
	''' that is not a date is dropped silently.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsDate(value) Then m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		' Forwards with TruncDateField = True, so the two-argument form always truncates.
		SetWhere_Mod_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' Same three-way choice as the Creat_DT range: a valid start and end give Between, a valid
	''' start alone gives Equals on that date, and a blank start gives nothing. For example, a valid
	''' start with EndValue "" filters Mod_DT to that one date, truncated when TruncDateField is
	''' True.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				' Start becomes value and end becomes Endvalue on the same criteria object, with
				' no ordering check between them.
				Dim MyCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
				MyCriteria.colname = "Mod_DT"
				MyCriteria.value = CDate(StartValue)
				MyCriteria.Endvalue = CDate(EndValue)
				MyCriteria.op = DataqueryOps.Between
				MyCriteria.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
				Dim MyCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
				MyCriteria.colname = "Mod_DT"
				MyCriteria.value = CDate(StartValue)
				MyCriteria.op = DataqueryOps._Equals
				MyCriteria.TruncDate = TruncDateField
				MyCriteria.DataType = "DateTime"
			End If
		End If
	End Sub

	''' <summary>
	''' Forces TruncDate = True on an Equals criterion, so the caller cannot turn truncation off
	''' through this setter.
	''' </summary>
	Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsDate(value) Then
				Dim MyCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
				MyCriteria.colname = "Mod_DT"
				MyCriteria.value = CDate(value)
				MyCriteria.op = DataqueryOps._Equals
				MyCriteria.TruncDate = True
				MyCriteria.DataType = "DateTime"
			End If
		End If
	End Sub

	''' <summary>
	''' The parameter is a DateTime, so nothing is validated and every call adds a criterion.
	''' </summary>
	Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' Strictly less-than against the DateTime given, including its time part.
	''' </summary>
	Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
	End Sub

	''' <summary>
	''' Null test on Mod_DT; needs no input.
	''' </summary>
	Public Sub SetWhere_Mod_DT_IsNull()
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Mod_DT_IsNotNull()
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Case of the text is left as typed; only the plain Equals setter omits the trailing True
	''' flag.
	''' </summary>
	Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Blank input is skipped; otherwise Contains is added with the trailing True flag.
	''' </summary>
	Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
		End If
	End Sub

	''' <summary>
	''' EndsWith with the trailing True flag, after the same blank guard.
	''' </summary>
	Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Same code table as the other option setters; a lowercase "c" matches no branch and adds
	''' nothing, and empty or Nothing falls to plain Equals.
	''' </summary>
	Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True) Else If QueryOption = "E" Or QueryOption = String.Empty Then m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals) Else If QueryOption = "SW" Then m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True) Else If QueryOption = "EW" Then m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True) Else If QueryOption = "ENC" Or QueryOption = String.Empty Then m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Empty list is a no-op; Nothing throws at values.Count.
	''' </summary>
	Public Sub SetWhere_Mod_BY_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim MyCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			MyCriteria.colname = "Mod_BY"
			MyCriteria.op = DataqueryOps.InQuery
			MyCriteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Mod_BY_IsNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Mod_BY_IsNotNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' The value is sent as typed, without trimming or changing case, so "y" and "Y" reach
	''' AddCriteria as different strings.
	''' </summary>
	Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Contains on this column uses the same trailing True flag as the other text setters.
	''' </summary>
	Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Same comparison as Equals plus the trailing True flag.
	''' </summary>
	Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' An empty or Nothing option selects plain Equals; "ENC" adds the same comparison with the
	''' trailing True flag.
	''' </summary>
	Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True) Else If QueryOption = "E" Or QueryOption = String.Empty Then m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals) Else If QueryOption = "SW" Then m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True) Else If QueryOption = "EW" Then m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True) Else If QueryOption = "ENC" Or QueryOption = String.Empty Then m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Accepts any list of strings for Activ_YN, with no check on the individual entries.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim MyCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			MyCriteria.colname = "Activ_YN"
			MyCriteria.op = DataqueryOps.InQuery
			MyCriteria.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Null test on Activ_YN, independent of any value.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IsNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Activ_YN_IsNotNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Blank-guarded exact match on Style_TX, passed without trimming.
	''' </summary>
	Public Sub SetWhere_Style_TX_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Blank input adds nothing; otherwise Contains with the trailing True flag.
	''' </summary>
	Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Startswith, True)
		End If
	End Sub

	Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Option codes follow the same order as the other text setters, so an unrecognised code leaves
	''' the query unchanged.
	''' </summary>
	Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True) Else If QueryOption = "E" Or QueryOption = String.Empty Then m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals) Else If QueryOption = "SW" Then m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Startswith, True) Else If QueryOption = "EW" Then m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True) Else If QueryOption = "ENC" Or QueryOption = String.Empty Then m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' The list must be non-Nothing; an empty one adds nothing.
	''' </summary>
	Public Sub SetWhere_Style_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim MyCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			MyCriteria.colname = "Style_TX"
			MyCriteria.op = DataqueryOps.InQuery
			MyCriteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Style_TX_IsNull()
		m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Style_TX_IsNotNull()
		m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Size_TX is a text column, separate from the numeric Size_Units_NR handled below.
	''' </summary>
	Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Prefix match with the trailing True flag after the blank guard.
	''' </summary>
	Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Startswith, True)
		End If
	End Sub

	Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' For example, QueryOption "EW" with value "XL" adds EndsWith on Size_TX, while "EW" with
	''' value "  " adds nothing because the blank guard runs first.
	''' </summary>
	Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True) Else If QueryOption = "E" Or QueryOption = String.Empty Then m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals) Else If QueryOption = "SW" Then m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Startswith, True) Else If QueryOption = "EW" Then m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True) Else If QueryOption = "ENC" Or QueryOption = String.Empty Then m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Strings are forwarded as given into StaticInValues.
	''' </summary>
	Public Sub SetWhere_Size_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim MyCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			MyCriteria.colname = "Size_TX"
			MyCriteria.op = DataqueryOps.InQuery
			MyCriteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Size_TX_IsNull()
		m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Size_TX_IsNotNull()
		m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Numeric Mfg_ID: blank, non-numeric and zero input are ignored, and anything else is stored
	''' through CDec.
	''' </summary>
	Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				If CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' There is no zero test, so "0" adds Mfg_ID &gt; "0".
	''' </summary>
	Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' Configured in place on the object NewQueryCriteria returns; nothing is added when the list
	''' is empty.
	''' </summary>
	Public Sub SetWhere_Mfg_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim MyCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			MyCriteria.colname = "Mfg_ID"
			MyCriteria.op = DataqueryOps.InQuery
			MyCriteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Mfg_ID_IsNull()
		m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Mfg_ID_IsNotNull()
		m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Zero is treated as no selection, so Color_ID = 0 cannot be requested here; "12" adds
	''' Color_ID = 12 as a Decimal.
	''' </summary>
	Public Sub SetWhere_Color_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				If CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Color_ID", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' The raw numeric string is forwarded as the bound.
	''' </summary>
	Public Sub SetWhere_Color_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then m_DataQuery.AddCriteria("Color_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' Color_ID strings are stored without numeric validation.
	''' </summary>
	Public Sub SetWhere_Color_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim MyCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			MyCriteria.colname = "Color_ID"
			MyCriteria.op = DataqueryOps.InQuery
			MyCriteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Color_ID_IsNull()
		m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Color_ID_IsNotNull()
		m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Vendor_Name_TX must contain at least one non-space character to be used, but the full
	''' untrimmed string is what gets sent.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Typical substring search on the name, with the trailing True flag.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Startswith, True)
		End If
	End Sub

	Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' As in the other option setters, "E" and empty both mean plain Equals, while "ENC" adds the
	''' flagged variant.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True) Else If QueryOption = "E" Or QueryOption = String.Empty Then m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals) Else If QueryOption = "SW" Then m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Startswith, True) Else If QueryOption = "EW" Then m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True) Else If QueryOption = "ENC" Or QueryOption = String.Empty Then m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Empty list adds nothing, and a Nothing list throws at values.Count.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim MyCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			MyCriteria.colname = "Vendor_Name_TX"
			MyCriteria.op = DataqueryOps.InQuery
			MyCriteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Vendor_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Exact match on Color_Name_TX; the numeric Color_ID has its own setters above.
	''' </summary>
	Public Sub SetWhere_Color_Name_TX_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Color_Name_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Color_Name_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.Startswith, True)
		End If
	End Sub

	''' <summary>
	''' EndsWith with the trailing True flag.
	''' </summary>
	Public Sub SetWhere_Color_Name_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Color_Name_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Each recognised code maps to exactly one AddCriteria call, and unrecognised codes map to
	''' none.
	''' </summary>
	Public Sub SetWhere_Color_Name_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.Contains, True) Else If QueryOption = "E" Or QueryOption = String.Empty Then m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals) Else If QueryOption = "SW" Then m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.Startswith, True) Else If QueryOption = "EW" Then m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.EndsWith, True) Else If QueryOption = "ENC" Or QueryOption = String.Empty Then m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Strings go to StaticInValues with the InQuery operator.
	''' </summary>
	Public Sub SetWhere_Color_Name_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim MyCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			MyCriteria.colname = "Color_Name_TX"
			MyCriteria.op = DataqueryOps.InQuery
			MyCriteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Color_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Color_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Color_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Color_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' ItemNum is matched as text, unlike the numeric Item_ID, so "007" is sent with its leading
	''' zeros.
	''' </summary>
	Public Sub SetWhere_ItemNum_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Substring match on ItemNum with the trailing True flag; value is not trimmed.
	''' </summary>
	Public Sub SetWhere_ItemNum_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_ItemNum_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.Startswith, True)
		End If
	End Sub

	Public Sub SetWhere_ItemNum_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_ItemNum_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' For example, ("A1", "SW") adds StartsWith on ItemNum, and ("A1", "") adds plain Equals.
	''' </summary>
	Public Sub SetWhere_ItemNum(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.Contains, True) Else If QueryOption = "E" Or QueryOption = String.Empty Then m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals) Else If QueryOption = "SW" Then m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.Startswith, True) Else If QueryOption = "EW" Then m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.EndsWith, True) Else If QueryOption = "ENC" Or QueryOption = String.Empty Then m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Item numbers stay strings here, with no numeric check.
	''' </summary>
	Public Sub SetWhere_ItemNum_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim MyCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			MyCriteria.colname = "ItemNum"
			MyCriteria.op = DataqueryOps.InQuery
			MyCriteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_ItemNum_IsNull()
		m_DataQuery.AddCriteria("ItemNum", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_ItemNum_IsNotNull()
		m_DataQuery.AddCriteria("ItemNum", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Although the name ends in _CD, this column uses the numeric rules: IsNumeric, a non-zero
	''' test and CDec.
	''' </summary>
	Public Sub SetWhere_Ref_Unit_CD_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				If CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Ref_Unit_CD", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' GreaterThan on Ref_Unit_CD with the unconverted numeric string.
	''' </summary>
	Public Sub SetWhere_Ref_Unit_CD_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' An empty list adds nothing.
	''' </summary>
	Public Sub SetWhere_Ref_Unit_CD_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim MyCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			MyCriteria.colname = "Ref_Unit_CD"
			MyCriteria.op = DataqueryOps.InQuery
			MyCriteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Ref_Unit_CD_IsNull()
		m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Ref_Unit_CD_IsNotNull()
		m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Exact match on Name_TX after the blank guard; no fifth argument is passed.
	''' </summary>
	Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Prefix match with the trailing True flag.
	''' </summary>
	Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
		End If
	End Sub

	Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Same option table: "C", "E" or empty, "SW", "EW", "ENC"; anything else adds nothing.
	''' </summary>
	Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True) Else If QueryOption = "E" Or QueryOption = String.Empty Then m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals) Else If QueryOption = "SW" Then m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True) Else If QueryOption = "EW" Then m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True) Else If QueryOption = "ENC" Or QueryOption = String.Empty Then m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' A Nothing list throws at values.Count.
	''' </summary>
	Public Sub SetWhere_Name_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim MyCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			MyCriteria.colname = "Name_TX"
			MyCriteria.op = DataqueryOps.InQuery
			MyCriteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Text column Location, distinct from the numeric Location_ID above; the value is sent
	''' untrimmed.
	''' </summary>
	Public Sub SetWhere_Location_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Location", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Contains with the trailing True flag after the blank guard.
	''' </summary>
	Public Sub SetWhere_Location_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Location", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Location_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Location", value, "String", DataqueryOps.Startswith, True)
		End If
	End Sub

	Public Sub SetWhere_Location_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Location", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Location_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Location", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' A blank value adds nothing whatever the option; the option is consulted only after the value
	''' passes the guard.
	''' </summary>
	Public Sub SetWhere_Location(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then m_DataQuery.AddCriteria("Location", value, "String", DataqueryOps.Contains, True) Else If QueryOption = "E" Or QueryOption = String.Empty Then m_DataQuery.AddCriteria("Location", value, "String", DataqueryOps._Equals) Else If QueryOption = "SW" Then m_DataQuery.AddCriteria("Location", value, "String", DataqueryOps.Startswith, True) Else If QueryOption = "EW" Then m_DataQuery.AddCriteria("Location", value, "String", DataqueryOps.EndsWith, True) Else If QueryOption = "ENC" Or QueryOption = String.Empty Then m_DataQuery.AddCriteria("Location", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Location strings go into StaticInValues as given.
	''' </summary>
	Public Sub SetWhere_Location_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim MyCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			MyCriteria.colname = "Location"
			MyCriteria.op = DataqueryOps.InQuery
			MyCriteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Location_IsNull()
		m_DataQuery.AddCriteria("Location", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Location_IsNotNull()
		m_DataQuery.AddCriteria("Location", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Numeric rules apply: "0" is skipped, and "3.5" becomes a Decimal 3.5 in an Equals criterion.
	''' </summary>
	Public Sub SetWhere_Size_Units_NR_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				If CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Size_Units_NR", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' GreaterThan keeps zero as a valid bound, unlike Equals.
	''' </summary>
	Public Sub SetWhere_Size_Units_NR_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then m_DataQuery.AddCriteria("Size_Units_NR", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' Strings are handed over without numeric validation.
	''' </summary>
	Public Sub SetWhere_Size_Units_NR_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim MyCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			MyCriteria.colname = "Size_Units_NR"
			MyCriteria.op = DataqueryOps.InQuery
			MyCriteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Size_Units_NR_IsNull()
		m_DataQuery.AddCriteria("Size_Units_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Size_Units_NR_IsNotNull()
		m_DataQuery.AddCriteria("Size_Units_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Catalog_Cost_NR follows the same rules as Cost_NR, so a catalog cost of exactly zero cannot
	''' be matched through Equals.
	''' </summary>
	Public Sub SetWhere_Catalog_Cost_NR_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				If CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Catalog_Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' The unconverted string is the bound; "0" is accepted.
	''' </summary>
	Public Sub SetWhere_Catalog_Cost_NR_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then m_DataQuery.AddCriteria("Catalog_Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' Empty list is a no-op.
	''' </summary>
	Public Sub SetWhere_Catalog_Cost_NR_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim MyCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			MyCriteria.colname = "Catalog_Cost_NR"
			MyCriteria.op = DataqueryOps.InQuery
			MyCriteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Catalog_Cost_NR_IsNull()
		m_DataQuery.AddCriteria("Catalog_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Catalog_Cost_NR_IsNotNull()
		m_DataQuery.AddCriteria("Catalog_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Ref_Item_CD is a text code, so unlike Ref_Unit_CD it gets the string setters and no numeric
	''' check.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Substring match with the trailing True flag.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Ref_Item_CD_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Startswith, True)
		End If
	End Sub

	Public Sub SetWhere_Ref_Item_CD_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Ref_Item_CD_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' For example, ("AB", "ENC") adds Equals on Ref_Item_CD with the trailing True flag, while
	''' ("AB", "Q") adds nothing.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Contains, True) Else If QueryOption = "E" Or QueryOption = String.Empty Then m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals) Else If QueryOption = "SW" Then m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Startswith, True) Else If QueryOption = "EW" Then m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.EndsWith, True) Else If QueryOption = "ENC" Or QueryOption = String.Empty Then m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Ref_Item_CD strings go to StaticInValues as given.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim MyCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			MyCriteria.colname = "Ref_Item_CD"
			MyCriteria.op = DataqueryOps.InQuery
			MyCriteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Ref_Item_CD_IsNull()
		m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Not-null test on Ref_Item_CD; takes no input and always adds the criterion.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_IsNotNull()
		m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

#End Region

End Class
