Imports GalriVik



''' <summary>
''' Builds WHERE criteria for transfer detail rows through m_DataQuery. Each setter either adds one
''' criterion or returns silently when its input is blank, invalid or, for numeric Equals, zero.
''' </summary>
Public Class TransferDtlQueryHelper
		Inherits BaseQueryHelper

	''' <summary>
	''' Holds no state of its own; all criteria go through m_DataQuery.
	''' </summary>
	Public Sub New()
	End Sub

	''' <summary>
	''' Same column as SetWhere_Transfer_ID_IN_List, with the same empty-list rule and the same
	''' throw on a Nothing list.
	''' </summary>
	Public Sub SetWhere_Transfer_ID_In(ids As List(Of String))
		If ids.Count > 0 Then
			Dim QC As DataQueryCriteria = DataQuery.NewQueryCriteria()
			QC.colname = "Transfer_ID"
			QC.op = DataqueryOps.InQuery
			QC.StaticInValues = ids
		End If
	End Sub

	''' <summary>
	''' Set where on "Transfer_Dtl_ID"
	''' </summary>
	''' <param name="value">The value to be used on the Where. It is a number as string.</param>
	Public Sub SetWhere_Transfer_Dtl_ID_Equals(ByVal value As String)
		' Whitespace-only input counts as empty and adds nothing. A value that passes is used
		' untrimmed.
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			' The value <> 0 test converts the string to a number, so "0", "0.00" and " 0 " add no
			' criterion, and a zero ID can never be searched for through Equals. "12" passes and
			' is stored as 12D.
			If IsNumeric(value) AndAlso value <> 0 Then
				m_DataQuery.AddCriteria("Transfer_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		   End If
		End If

	End Sub

	''' <summary>
	''' Set where on "Transfer_Dtl_ID". 
	''' </summary>
	''' <param name="value">The value to be used on the Where. It is a number as string</param>
	Public Sub SetWhere_Transfer_Dtl_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			' Unlike Equals, zero is accepted here, so "0" adds Transfer_Dtl_ID > 0. The string
			' goes in unconverted, spaces included, with "Decimal" as its type.
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Transfer_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
		   End If
		End If

	End Sub

	Public Sub SetWhere_Transfer_Dtl_ID_IN_List(ByVal values As List(Of String))
		' A Nothing list throws NullReferenceException on Count, unlike the single-value setters,
		' which skip Nothing. An empty list adds nothing.
		If values.Count > 0 Then
			Dim QC As DataQueryCriteria = DataQuery.NewQueryCriteria()
			QC.colname = "Transfer_Dtl_ID"
			QC.op = DataqueryOps.InQuery
			QC.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Transfer_Dtl_ID_IsNull()
		' Takes no input, so every call adds a criterion.
		m_DataQuery.AddCriteria("Transfer_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Transfer_Dtl_ID_IsNotNull()
		m_DataQuery.AddCriteria("Transfer_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Set where on "Transfer_ID"
	''' </summary>
	''' <param name="value">The value to be used on the Where. It is a number as string.</param>
	Public Sub SetWhere_Transfer_ID_Equals(ByVal value As String)
		' Same zero rule as Transfer_Dtl_ID: "0" adds nothing, while "7" becomes 7D.
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			If IsNumeric(value) AndAlso value <> 0 Then
				m_DataQuery.AddCriteria("Transfer_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		   End If
		End If

	End Sub

	''' <summary>
	''' Set where on "Transfer_ID". 
	''' </summary>
	''' <param name="value">The value to be used on the Where. It is a number as string</param>
	Public Sub SetWhere_Transfer_ID_GreaterThan(ByVal value As String)
		' Accepts zero and negative input. "0" gives Transfer_ID > 0.
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Transfer_ID", value, "Decimal", DataqueryOps.GreaterThan)
		   End If
		End If

	End Sub

	Public Sub SetWhere_Transfer_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim QC As DataQueryCriteria = DataQuery.NewQueryCriteria()
			QC.colname = "Transfer_ID"
			QC.op = DataqueryOps.InQuery
			QC.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Transfer_ID_IsNull()
		m_DataQuery.AddCriteria("Transfer_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Transfer_ID_IsNotNull()
		m_DataQuery.AddCriteria("Transfer_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Set where on "Item_ID"
	''' </summary>
	''' <param name="value">The value to be used on the Where. It is a number as string.</param>
	Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
		' "0" or "0.0" adds no Item_ID criterion, because the numeric test skips zero.
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			If IsNumeric(value) AndAlso value <> 0 Then
				m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		   End If
		End If

	End Sub

	''' <summary>
	''' Set where on "Item_ID". 
	''' </summary>
	''' <param name="value">The value to be used on the Where. It is a number as string</param>
	Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
		' Zero is accepted here, unlike Item_ID Equals.
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
		   End If
		End If

	End Sub

	Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim QC As DataQueryCriteria = DataQuery.NewQueryCriteria()
			QC.colname = "Item_ID"
			QC.op = DataqueryOps.InQuery
			QC.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Item_ID_IsNull()
		m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Item_ID_IsNotNull()
		m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Set where on "Qty_NR"
	''' </summary>
	''' <param name="value">The value to be used on the Where. It is a number as string.</param>
	Public Sub SetWhere_Qty_NR_Equals(ByVal value As String)
		' A zero quantity can't be matched through Equals, because "0" adds nothing. Use IsNull,
		' GreaterThan or IN_List for such rows.
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			If IsNumeric(value) AndAlso value <> 0 Then
				m_DataQuery.AddCriteria("Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
		   End If
		End If

	End Sub

	''' <summary>
	''' Set where on "Qty_NR". 
	''' </summary>
	''' <param name="value">The value to be used on the Where. It is a number as string</param>
	Public Sub SetWhere_Qty_NR_GreaterThan(ByVal value As String)
		' "0" adds Qty_NR > 0, which does keep zero-quantity rows out.
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
		   End If
		End If

	End Sub

	Public Sub SetWhere_Qty_NR_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim QC As DataQueryCriteria = DataQuery.NewQueryCriteria()
			QC.colname = "Qty_NR"
			QC.op = DataqueryOps.InQuery
			QC.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Qty_NR_IsNull()
		m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Qty_NR_IsNotNull()
		m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Set where on "Source_Location_ID"
	''' </summary>
	''' <param name="value">The value to be used on the Where. It is a number as string.</param>
	Public Sub SetWhere_Source_Location_ID_Equals(ByVal value As String)
		' A zero location ID adds no criterion.
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			If IsNumeric(value) AndAlso value <> 0 Then
				m_DataQuery.AddCriteria("Source_Location_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		   End If
		End If

	End Sub

	''' <summary>
	''' Set where on "Source_Location_ID". 
	''' </summary>
	''' <param name="value">The value to be used on the Where. It is a number as string</param>
	Public Sub SetWhere_Source_Location_ID_GreaterThan(ByVal value As String)
		' Zero and negative values pass the numeric test.
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Source_Location_ID", value, "Decimal", DataqueryOps.GreaterThan)
		   End If
		End If

	End Sub

	Public Sub SetWhere_Source_Location_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim QC As DataQueryCriteria = DataQuery.NewQueryCriteria()
			QC.colname = "Source_Location_ID"
			QC.op = DataqueryOps.InQuery
			QC.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Source_Location_ID_IsNull()
		m_DataQuery.AddCriteria("Source_Location_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Source_Location_ID_IsNotNull()
		m_DataQuery.AddCriteria("Source_Location_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Set where on "Destination_Location_ID"
	''' </summary>
	''' <param name="value">The value to be used on the Where. It is a number as string.</param>
	Public Sub SetWhere_Destination_Location_ID_Equals(ByVal value As String)
		' A zero location ID adds no criterion.
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			If IsNumeric(value) AndAlso value <> 0 Then
				m_DataQuery.AddCriteria("Destination_Location_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		   End If
		End If

	End Sub

	''' <summary>
	''' Set where on "Destination_Location_ID". 
	''' </summary>
	''' <param name="value">The value to be used on the Where. It is a number as string</param>
	Public Sub SetWhere_Destination_Location_ID_GreaterThan(ByVal value As String)
		' Zero and negative values pass the numeric test.
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Destination_Location_ID", value, "Decimal", DataqueryOps.GreaterThan)
		   End If
		End If

	End Sub

	Public Sub SetWhere_Destination_Location_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim QC As DataQueryCriteria = DataQuery.NewQueryCriteria()
			QC.colname = "Destination_Location_ID"
			QC.op = DataqueryOps.InQuery
			QC.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Destination_Location_ID_IsNull()
		m_DataQuery.AddCriteria("Destination_Location_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Destination_Location_ID_IsNotNull()
		m_DataQuery.AddCriteria("Destination_Location_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Set where on "Creat_DT"
	''' </summary>
	''' <param name="value">The value to be used on the Where. It is a Date in string format</param>
	Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			' IsDate and CDate parse by the current culture, so "01/02/2024" can mean January or
			' February depending on the machine.
			If IsDate(value) Then
				' The time part is kept, so "2024-03-05 14:30" matches only that instant.
				' SetWhere_Creat_DT_DateTrunc matches the whole day.
				m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Set where on "Creat_DT"
	''' </summary>
	''' <param name="StartValue">Start of the date range. This should be a valid date. The time portion will be trunced. </param>
	''' <param name="EndValue">End of the date range. This should be a valid date. The time portion will be trunced.</param>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		' Truncation defaults to True, so both bounds are compared as whole days and a row late on
		' the end date still falls inside.
		Call SetWhere_Creat_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' Set where on "Creat_DT"
	''' </summary>
	''' <param name="StartValue">Start of the date range. This should be a valid date.</param>
	''' <param name="EndValue">End of the date range. This should be a valid date </param>
	''' <param name="TruncDateField">This should only use to set False. Default is True.</param>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		' Null and blank StartValue are checked before IsDate, so neither reaches CDate.
		If StartValue IsNot Nothing AndAlso StartValue.Trim <> String.Empty Then
			' Both bounds must parse as dates for a range. If EndValue is Nothing, blank or not a
			' date, the ElseIf below matches on StartValue alone. A blank StartValue adds nothing,
			' even when EndValue is valid.
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				' The bounds are stored as given. Start "2024-03-31" with end "2024-03-01" is not
				' swapped.
				With m_DataQuery.NewQueryCriteria
					.colname = "Creat_DT"
					.value = CDate(StartValue)
					.Endvalue = CDate(EndValue)
					.op = DataqueryOps.Between
					.TruncDate = TruncDateField
				End With
			ElseIf IsDate(StartValue) Then
				' With only a start date the filter becomes a single-day match. So ("2024-03-05",
				' "") matches 5 March only, not everything from 5 March on.
				With m_DataQuery.NewQueryCriteria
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
	''' Set where on "Creat_DT"
	''' </summary>
	''' <param name="value">The value to be used on the Where. This should be a valid date. The time portion will be trunced.</param>
	Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
		' Same as the single-date branch of the range setter, but truncation is always on.
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			If IsDate(value) Then
				With m_DataQuery.NewQueryCriteria
					.colname = "Creat_DT"
					.value = CDate(value)
					.op = DataqueryOps._Equals
					' Compares whole days, so "2024-03-05 14:30" matches any time on 5 March.
					.TruncDate = True
					.DataType = "DateTime"
				End With
			End If
		End If
	End Sub

	''' <summary>
	''' No validation, since a DateTime cannot be blank. The bound is exclusive, and a default
	''' DateTime is used as given.
	''' </summary>
	Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' The bound is exclusive: a row stamped exactly at value is left out.
	''' </summary>
	Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
	End Sub

	Public Sub SetWhere_Creat_DT_IsNull()
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Creat_DT_IsNotNull()
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Set where on "Creat_BY"
	''' </summary>
	''' <param name="value">The value to be used on the Where.</param>
	Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
		' Case-sensitive equality, because no case flag is passed. Use EqualsNoCase or option
		' "ENC" to ignore case.
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Set where on "Creat_BY"
	''' </summary>
	''' <param name="value">The value to be used on the Where. </param>
	Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
		' The value goes in as typed, so "smith " still carries its trailing space into the match.
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Creat_BY"
	''' </summary>
	''' <param name="value">The value to be used on the Where. The value is Case Insensive.</param>
	Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Creat_BY"
	''' </summary>
	''' <param name="value">The value to be used on the Where. The value is Case Insensive.</param>
	Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Creat_BY". Case Insensive
	''' </summary>
	''' <param name="value">The value to be used on the Where.</param>
	Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Creat_BY"
	''' </summary>
	''' <param name="value">The value used for the criteria.</param>
	'''<param name="QueryOption">Expects "C"(Contains), "E" or ""(Equals), "SW"(StartsWith), "EW"(EndsWith) or "ENC"(Equals, case insensitive).</param>
	Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			' A Nothing QueryOption compares equal to "" in VB, so it takes the Equals branch. Any
			' code not listed, such as lowercase "c", adds no criterion.
			If QueryOption = "C" Then
				' Contains, StartsWith and EndsWith pass the same trailing True that EqualsNoCase
				' uses, while plain "E" omits it.
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim QC As DataQueryCriteria = DataQuery.NewQueryCriteria()
			QC.colname = "Creat_BY"
			QC.op = DataqueryOps.InQuery
			QC.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Creat_BY_IsNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Creat_BY_IsNotNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Set where on "Mod_DT"
	''' </summary>
	''' <param name="value">The value to be used on the Where. It is a Date in string format</param>
	Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
		' Culture-dependent parse, and the time part is kept. Use SetWhere_Mod_DT_DateTrunc to
		' match a whole day.
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			If IsDate(value) Then
				m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Set where on "Mod_DT"
	''' </summary>
	''' <param name="StartValue">Start of the date range. This should be a valid date. The time portion will be trunced. </param>
	''' <param name="EndValue">End of the date range. This should be a valid date. The time portion will be trunced.</param>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		' Truncation defaults to True, so both bounds are compared as whole days.
		Call SetWhere_Mod_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' Set where on "Mod_DT"
	''' </summary>
	''' <param name="StartValue">Start of the date range. This should be a valid date.</param>
	''' <param name="EndValue">End of the date range. This should be a valid date </param>
	''' <param name="TruncDateField">This should only use to set False. Default is True.</param>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		If StartValue IsNot Nothing AndAlso StartValue.Trim <> String.Empty Then
			' Both bounds must be dates for a range. Otherwise only StartValue is used, as a
			' single-day match, and a blank StartValue adds nothing.
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				With m_DataQuery.NewQueryCriteria
					.colname = "Mod_DT"
					.value = CDate(StartValue)
					.Endvalue = CDate(EndValue)
					.op = DataqueryOps.Between
					.TruncDate = TruncDateField
				End With
			ElseIf IsDate(StartValue) Then
				' With only a start date this matches that one day, not an open-ended range.
				With m_DataQuery.NewQueryCriteria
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
	''' Set where on "Mod_DT"
	''' </summary>
	''' <param name="value">The value to be used on the Where. This should be a valid date. The time portion will be trunced.</param>
	Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
		' Same as the single-date branch of the Mod_DT range, with truncation always on.
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			If IsDate(value) Then
				With m_DataQuery.NewQueryCriteria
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
	''' The bound is exclusive, and the value is not validated.
	''' </summary>
	Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' The bound is exclusive, so a row at exactly value is excluded.
	''' </summary>
	Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
	End Sub

	Public Sub SetWhere_Mod_DT_IsNull()
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Mod_DT_IsNotNull()
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Set where on "Mod_BY"
	''' </summary>
	''' <param name="value">The value to be used on the Where.</param>
	Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
		' Case-sensitive, since no case flag is passed.
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Set where on "Mod_BY"
	''' </summary>
	''' <param name="value">The value to be used on the Where. </param>
	Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Mod_BY"
	''' </summary>
	''' <param name="value">The value to be used on the Where. The value is Case Insensive.</param>
	Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Mod_BY"
	''' </summary>
	''' <param name="value">The value to be used on the Where. The value is Case Insensive.</param>
	Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Mod_BY". Case Insensive
	''' </summary>
	''' <param name="value">The value to be used on the Where.</param>
	Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Mod_BY"
	''' </summary>
	''' <param name="value">The value used for the criteria.</param>
	'''<param name="QueryOption">Expects "C"(Contains), "E" or ""(Equals), "SW"(StartsWith), "EW"(EndsWith) or "ENC"(Equals, case insensitive).</param>
	Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			' A Nothing QueryOption acts as "" and gives case-sensitive Equals. An unrecognised
			' code adds nothing.
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
		' A Nothing list throws on Count. An empty list adds nothing.
		If values.Count > 0 Then
			Dim QC As DataQueryCriteria = DataQuery.NewQueryCriteria()
			QC.colname = "Mod_BY"
			QC.op = DataqueryOps.InQuery
			QC.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Mod_BY_IsNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Mod_BY_IsNotNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Set where on "Activ_YN"
	''' </summary>
	''' <param name="value">The value to be used on the Where.</param>
	Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
		' Case-sensitive: "y" won't match "Y". Use EqualsNoCase to ignore case.
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Set where on "Activ_YN"
	''' </summary>
	''' <param name="value">The value to be used on the Where. </param>
	Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Activ_YN"
	''' </summary>
	''' <param name="value">The value to be used on the Where. The value is Case Insensive.</param>
	Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Activ_YN"
	''' </summary>
	''' <param name="value">The value to be used on the Where. The value is Case Insensive.</param>
	Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Activ_YN". Case Insensive
	''' </summary>
	''' <param name="value">The value to be used on the Where.</param>
	Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Activ_YN"
	''' </summary>
	''' <param name="value">The value used for the criteria.</param>
	'''<param name="QueryOption">Expects "C"(Contains), "E" or ""(Equals), "SW"(StartsWith), "EW"(EndsWith) or "ENC"(Equals, case insensitive).</param>
	Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			' A Nothing or "" QueryOption gives case-sensitive Equals. Unknown codes add nothing.
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
		' A Nothing list throws on Count. An empty list adds nothing.
		If values.Count > 0 Then
			Dim QC As DataQueryCriteria = DataQuery.NewQueryCriteria()
			QC.colname = "Activ_YN"
			QC.op = DataqueryOps.InQuery
			QC.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_IsNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Activ_YN_IsNotNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Set where on "Style_TX"
	''' </summary>
	''' <param name="value">The value to be used on the Where.</param>
	Public Sub SetWhere_Style_TX_Equals(ByVal value As String)
		' Case-sensitive, and the value is passed untrimmed.
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Set where on "Style_TX"
	''' </summary>
	''' <param name="value">The value to be used on the Where. </param>
	Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Style_TX"
	''' </summary>
	''' <param name="value">The value to be used on the Where. The value is Case Insensive.</param>
	Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Style_TX"
	''' </summary>
	''' <param name="value">The value to be used on the Where. The value is Case Insensive.</param>
	Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Style_TX". Case Insensive
	''' </summary>
	''' <param name="value">The value to be used on the Where.</param>
	Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Style_TX"
	''' </summary>
	''' <param name="value">The value used for the criteria.</param>
	'''<param name="QueryOption">Expects "C"(Contains), "E" or ""(Equals), "SW"(StartsWith), "EW"(EndsWith) or "ENC"(Equals, case insensitive).</param>
	Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			' A Nothing or "" QueryOption gives case-sensitive Equals. Unknown codes add nothing.
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Style_TX_IN_List(ByVal values As List(Of String))
		' A Nothing list throws on Count. An empty list adds nothing.
		If values.Count > 0 Then
			Dim QC As DataQueryCriteria = DataQuery.NewQueryCriteria()
			QC.colname = "Style_TX"
			QC.op = DataqueryOps.InQuery
			QC.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Style_TX_IsNull()
		m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Style_TX_IsNotNull()
		m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Set where on "Size_TX"
	''' </summary>
	''' <param name="value">The value to be used on the Where.</param>
	Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
		' Case-sensitive, and the value is passed untrimmed.
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Set where on "Size_TX"
	''' </summary>
	''' <param name="value">The value to be used on the Where. </param>
	Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Size_TX"
	''' </summary>
	''' <param name="value">The value to be used on the Where. The value is Case Insensive.</param>
	Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Size_TX"
	''' </summary>
	''' <param name="value">The value to be used on the Where. The value is Case Insensive.</param>
	Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Size_TX". Case Insensive
	''' </summary>
	''' <param name="value">The value to be used on the Where.</param>
	Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Size_TX"
	''' </summary>
	''' <param name="value">The value used for the criteria.</param>
	'''<param name="QueryOption">Expects "C"(Contains), "E" or ""(Equals), "SW"(StartsWith), "EW"(EndsWith) or "ENC"(Equals, case insensitive).</param>
	Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			' A Nothing or "" QueryOption gives case-sensitive Equals. Unknown codes add nothing.
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Size_TX_IN_List(ByVal values As List(Of String))
		' A Nothing list throws on Count. An empty list adds nothing.
		If values.Count > 0 Then
			Dim QC As DataQueryCriteria = DataQuery.NewQueryCriteria()
			QC.colname = "Size_TX"
			QC.op = DataqueryOps.InQuery
			QC.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Size_TX_IsNull()
		m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Size_TX_IsNotNull()
		m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Set where on "Mfg_ID"
	''' </summary>
	''' <param name="value">The value to be used on the Where. It is a number as string.</param>
	Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			' A zero Mfg_ID adds no criterion.
			If IsNumeric(value) AndAlso value <> 0 Then
				m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		   End If
		End If

	End Sub

	''' <summary>
	''' Set where on "Mfg_ID". 
	''' </summary>
	''' <param name="value">The value to be used on the Where. It is a number as string</param>
	Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			' Zero and negative values pass the numeric test.
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.GreaterThan)
		   End If
		End If

	End Sub

	Public Sub SetWhere_Mfg_ID_IN_List(ByVal values As List(Of String))
		' A Nothing list throws on Count. An empty list adds nothing.
		If values.Count > 0 Then
			Dim QC As DataQueryCriteria = DataQuery.NewQueryCriteria()
			QC.colname = "Mfg_ID"
			QC.op = DataqueryOps.InQuery
			QC.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Mfg_ID_IsNull()
		m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Mfg_ID_IsNotNull()
		m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Set where on "Color_ID"
	''' </summary>
	''' <param name="value">The value to be used on the Where. It is a number as string.</param>
	Public Sub SetWhere_Color_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			' A zero Color_ID adds no criterion.
			If IsNumeric(value) AndAlso value <> 0 Then
				m_DataQuery.AddCriteria("Color_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		   End If
		End If

	End Sub

	''' <summary>
	''' Set where on "Color_ID". 
	''' </summary>
	''' <param name="value">The value to be used on the Where. It is a number as string</param>
	Public Sub SetWhere_Color_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			' Zero and negative values pass the numeric test.
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Color_ID", value, "Decimal", DataqueryOps.GreaterThan)
		   End If
		End If

	End Sub

	Public Sub SetWhere_Color_ID_IN_List(ByVal values As List(Of String))
		' A Nothing list throws on Count. An empty list adds nothing.
		If values.Count > 0 Then
			Dim QC As DataQueryCriteria = DataQuery.NewQueryCriteria()
			QC.colname = "Color_ID"
			QC.op = DataqueryOps.InQuery
			QC.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Color_ID_IsNull()
		m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Color_ID_IsNotNull()
		m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Set where on "Vendor_Name_TX"
	''' </summary>
	''' <param name="value">The value to be used on the Where.</param>
	Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)
		' Case-sensitive, and the value is passed untrimmed.
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Set where on "Vendor_Name_TX"
	''' </summary>
	''' <param name="value">The value to be used on the Where. </param>
	Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Vendor_Name_TX"
	''' </summary>
	''' <param name="value">The value to be used on the Where. The value is Case Insensive.</param>
	Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Vendor_Name_TX"
	''' </summary>
	''' <param name="value">The value to be used on the Where. The value is Case Insensive.</param>
	Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Vendor_Name_TX". Case Insensive
	''' </summary>
	''' <param name="value">The value to be used on the Where.</param>
	Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Vendor_Name_TX"
	''' </summary>
	''' <param name="value">The value used for the criteria.</param>
	'''<param name="QueryOption">Expects "C"(Contains), "E" or ""(Equals), "SW"(StartsWith), "EW"(EndsWith) or "ENC"(Equals, case insensitive).</param>
	Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			' A Nothing or "" QueryOption gives case-sensitive Equals. Unknown codes add nothing.
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Vendor_Name_TX_IN_List(ByVal values As List(Of String))
		' A Nothing list throws on Count. An empty list adds nothing.
		If values.Count > 0 Then
			Dim QC As DataQueryCriteria = DataQuery.NewQueryCriteria()
			QC.colname = "Vendor_Name_TX"
			QC.op = DataqueryOps.InQuery
			QC.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Vendor_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Set where on "Color_Name_TX"
	''' </summary>
	''' <param name="value">The value to be used on the Where.</param>
	Public Sub SetWhere_Color_Name_TX_Equals(ByVal value As String)
		' Case-sensitive, and the value is passed untrimmed.
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Set where on "Color_Name_TX"
	''' </summary>
	''' <param name="value">The value to be used on the Where. </param>
	Public Sub SetWhere_Color_Name_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Color_Name_TX"
	''' </summary>
	''' <param name="value">The value to be used on the Where. The value is Case Insensive.</param>
	Public Sub SetWhere_Color_Name_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Color_Name_TX"
	''' </summary>
	''' <param name="value">The value to be used on the Where. The value is Case Insensive.</param>
	Public Sub SetWhere_Color_Name_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Color_Name_TX". Case Insensive
	''' </summary>
	''' <param name="value">The value to be used on the Where.</param>
	Public Sub SetWhere_Color_Name_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Color_Name_TX"
	''' </summary>
	''' <param name="value">The value used for the criteria.</param>
	'''<param name="QueryOption">Expects "C"(Contains), "E" or ""(Equals), "SW"(StartsWith), "EW"(EndsWith) or "ENC"(Equals, case insensitive).</param>
	Public Sub SetWhere_Color_Name_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			' A Nothing or "" QueryOption gives case-sensitive Equals. Unknown codes add nothing.
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Color_Name_TX_IN_List(ByVal values As List(Of String))
		' A Nothing list throws on Count. An empty list adds nothing.
		If values.Count > 0 Then
			Dim QC As DataQueryCriteria = DataQuery.NewQueryCriteria()
			QC.colname = "Color_Name_TX"
			QC.op = DataqueryOps.InQuery
			QC.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Color_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Color_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Color_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Color_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Set where on "ItemNum"
	''' </summary>
	''' <param name="value">The value to be used on the Where.</param>
	Public Sub SetWhere_ItemNum_Equals(ByVal value As String)
		' ItemNum is text, so "0012" and "12" are different values here.
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Set where on "ItemNum"
	''' </summary>
	''' <param name="value">The value to be used on the Where. </param>
	Public Sub SetWhere_ItemNum_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "ItemNum"
	''' </summary>
	''' <param name="value">The value to be used on the Where. The value is Case Insensive.</param>
	Public Sub SetWhere_ItemNum_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "ItemNum"
	''' </summary>
	''' <param name="value">The value to be used on the Where. The value is Case Insensive.</param>
	Public Sub SetWhere_ItemNum_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "ItemNum". Case Insensive
	''' </summary>
	''' <param name="value">The value to be used on the Where.</param>
	Public Sub SetWhere_ItemNum_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "ItemNum"
	''' </summary>
	''' <param name="value">The value used for the criteria.</param>
	'''<param name="QueryOption">Expects "C"(Contains), "E" or ""(Equals), "SW"(StartsWith), "EW"(EndsWith) or "ENC"(Equals, case insensitive).</param>
	Public Sub SetWhere_ItemNum(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			' A Nothing or "" QueryOption gives case-sensitive Equals. Unknown codes add nothing.
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	Public Sub SetWhere_ItemNum_IN_List(ByVal values As List(Of String))
		' A Nothing list throws on Count. An empty list adds nothing.
		If values.Count > 0 Then
			Dim QC As DataQueryCriteria = DataQuery.NewQueryCriteria()
			QC.colname = "ItemNum"
			QC.op = DataqueryOps.InQuery
			QC.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_ItemNum_IsNull()
		m_DataQuery.AddCriteria("ItemNum", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_ItemNum_IsNotNull()
		m_DataQuery.AddCriteria("ItemNum", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Set where on "Ref_Unit_CD"
	''' </summary>
	''' <param name="value">The value to be used on the Where. It is a number as string.</param>
	Public Sub SetWhere_Ref_Unit_CD_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			' A zero Ref_Unit_CD adds no criterion.
			If IsNumeric(value) AndAlso value <> 0 Then
				m_DataQuery.AddCriteria("Ref_Unit_CD", CDec(value), "Decimal", DataqueryOps._Equals)
		   End If
		End If

	End Sub

	''' <summary>
	''' Set where on "Ref_Unit_CD". 
	''' </summary>
	''' <param name="value">The value to be used on the Where. It is a number as string</param>
	Public Sub SetWhere_Ref_Unit_CD_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			' Zero and negative values pass the numeric test.
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", DataqueryOps.GreaterThan)
		   End If
		End If

	End Sub

	Public Sub SetWhere_Ref_Unit_CD_IN_List(ByVal values As List(Of String))
		' A Nothing list throws on Count. An empty list adds nothing.
		If values.Count > 0 Then
			Dim QC As DataQueryCriteria = DataQuery.NewQueryCriteria()
			QC.colname = "Ref_Unit_CD"
			QC.op = DataqueryOps.InQuery
			QC.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Ref_Unit_CD_IsNull()
		m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Ref_Unit_CD_IsNotNull()
		m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Set where on "Name_TX"
	''' </summary>
	''' <param name="value">The value to be used on the Where.</param>
	Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
		' Case-sensitive, and the value is passed untrimmed.
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Set where on "Name_TX"
	''' </summary>
	''' <param name="value">The value to be used on the Where. </param>
	Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Name_TX"
	''' </summary>
	''' <param name="value">The value to be used on the Where. The value is Case Insensive.</param>
	Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Name_TX"
	''' </summary>
	''' <param name="value">The value to be used on the Where. The value is Case Insensive.</param>
	Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Name_TX". Case Insensive
	''' </summary>
	''' <param name="value">The value to be used on the Where.</param>
	Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Name_TX"
	''' </summary>
	''' <param name="value">The value used for the criteria.</param>
	'''<param name="QueryOption">Expects "C"(Contains), "E" or ""(Equals), "SW"(StartsWith), "EW"(EndsWith) or "ENC"(Equals, case insensitive).</param>
	Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			' A Nothing or "" QueryOption gives case-sensitive Equals. Unknown codes add nothing.
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
		' A Nothing list throws on Count. An empty list adds nothing.
		If values.Count > 0 Then
			Dim QC As DataQueryCriteria = DataQuery.NewQueryCriteria()
			QC.colname = "Name_TX"
			QC.op = DataqueryOps.InQuery
			QC.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Set where on "SourceLocation"
	''' </summary>
	''' <param name="value">The value to be used on the Where.</param>
	Public Sub SetWhere_SourceLocation_Equals(ByVal value As String)
		' Text column, separate from the numeric Source_Location_ID. Matching here is
		' case-sensitive.
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Set where on "SourceLocation"
	''' </summary>
	''' <param name="value">The value to be used on the Where. </param>
	Public Sub SetWhere_SourceLocation_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "SourceLocation"
	''' </summary>
	''' <param name="value">The value to be used on the Where. The value is Case Insensive.</param>
	Public Sub SetWhere_SourceLocation_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "SourceLocation"
	''' </summary>
	''' <param name="value">The value to be used on the Where. The value is Case Insensive.</param>
	Public Sub SetWhere_SourceLocation_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "SourceLocation". Case Insensive
	''' </summary>
	''' <param name="value">The value to be used on the Where.</param>
	Public Sub SetWhere_SourceLocation_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "SourceLocation"
	''' </summary>
	''' <param name="value">The value used for the criteria.</param>
	'''<param name="QueryOption">Expects "C"(Contains), "E" or ""(Equals), "SW"(StartsWith), "EW"(EndsWith) or "ENC"(Equals, case insensitive).</param>
	Public Sub SetWhere_SourceLocation(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			' A Nothing or "" QueryOption gives case-sensitive Equals. Unknown codes add nothing.
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	Public Sub SetWhere_SourceLocation_IN_List(ByVal values As List(Of String))
		' A Nothing list throws on Count. An empty list adds nothing.
		If values.Count > 0 Then
			Dim QC As DataQueryCriteria = DataQuery.NewQueryCriteria()
			QC.colname = "SourceLocation"
			QC.op = DataqueryOps.InQuery
			QC.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_SourceLocation_IsNull()
		m_DataQuery.AddCriteria("SourceLocation", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_SourceLocation_IsNotNull()
		m_DataQuery.AddCriteria("SourceLocation", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Set where on "DestinationLocation"
	''' </summary>
	''' <param name="value">The value to be used on the Where.</param>
	Public Sub SetWhere_DestinationLocation_Equals(ByVal value As String)
		' Text column, separate from the numeric Destination_Location_ID. Matching here is
		' case-sensitive.
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("DestinationLocation", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Set where on "DestinationLocation"
	''' </summary>
	''' <param name="value">The value to be used on the Where. </param>
	Public Sub SetWhere_DestinationLocation_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("DestinationLocation", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "DestinationLocation"
	''' </summary>
	''' <param name="value">The value to be used on the Where. The value is Case Insensive.</param>
	Public Sub SetWhere_DestinationLocation_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("DestinationLocation", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "DestinationLocation"
	''' </summary>
	''' <param name="value">The value to be used on the Where. The value is Case Insensive.</param>
	Public Sub SetWhere_DestinationLocation_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("DestinationLocation", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "DestinationLocation". Case Insensive
	''' </summary>
	''' <param name="value">The value to be used on the Where.</param>
	Public Sub SetWhere_DestinationLocation_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("DestinationLocation", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "DestinationLocation"
	''' </summary>
	''' <param name="value">The value used for the criteria.</param>
	'''<param name="QueryOption">Expects "C"(Contains), "E" or ""(Equals), "SW"(StartsWith), "EW"(EndsWith) or "ENC"(Equals, case insensitive).</param>
	Public Sub SetWhere_DestinationLocation(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			' A Nothing or "" QueryOption gives case-sensitive Equals. Unknown codes add nothing.
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("DestinationLocation", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("DestinationLocation", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("DestinationLocation", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("DestinationLocation", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("DestinationLocation", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	Public Sub SetWhere_DestinationLocation_IN_List(ByVal values As List(Of String))
		' A Nothing list throws on Count. An empty list adds nothing.
		If values.Count > 0 Then
			Dim QC As DataQueryCriteria = DataQuery.NewQueryCriteria()
			QC.colname = "DestinationLocation"
			QC.op = DataqueryOps.InQuery
			QC.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_DestinationLocation_IsNull()
		m_DataQuery.AddCriteria("DestinationLocation", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_DestinationLocation_IsNotNull()
		m_DataQuery.AddCriteria("DestinationLocation", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Set where on "Ordered_NR"
	''' </summary>
	''' <param name="value">The value to be used on the Where. It is a number as string.</param>
	Public Sub SetWhere_Ordered_NR_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			' A zero ordered amount can't be matched through Equals, because "0" adds nothing.
			If IsNumeric(value) AndAlso value <> 0 Then
				m_DataQuery.AddCriteria("Ordered_NR", CDec(value), "Decimal", DataqueryOps._Equals)
		   End If
		End If

	End Sub

	''' <summary>
	''' Set where on "Ordered_NR". 
	''' </summary>
	''' <param name="value">The value to be used on the Where. It is a number as string</param>
	Public Sub SetWhere_Ordered_NR_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			' "0" adds Ordered_NR > 0. Negative input is accepted too.
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Ordered_NR", value, "Decimal", DataqueryOps.GreaterThan)
		   End If
		End If

	End Sub

	Public Sub SetWhere_Ordered_NR_IN_List(ByVal values As List(Of String))
		' A Nothing list throws on Count. An empty list adds nothing.
		If values.Count > 0 Then
			Dim QC As DataQueryCriteria = DataQuery.NewQueryCriteria()
			QC.colname = "Ordered_NR"
			QC.op = DataqueryOps.InQuery
			QC.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Ordered_NR_IsNull()
		m_DataQuery.AddCriteria("Ordered_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Ordered_NR_IsNotNull()
		m_DataQuery.AddCriteria("Ordered_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Set where on "Wholesale_YN"
	''' </summary>
	''' <param name="value">The value to be used on the Where.</param>
	Public Sub SetWhere_Wholesale_YN_Equals(ByVal value As String)
		' Case-sensitive: "y" won't match "Y".
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Wholesale_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Set where on "Wholesale_YN"
	''' </summary>
	''' <param name="value">The value to be used on the Where. </param>
	Public Sub SetWhere_Wholesale_YN_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Wholesale_YN", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Wholesale_YN"
	''' </summary>
	''' <param name="value">The value to be used on the Where. The value is Case Insensive.</param>
	Public Sub SetWhere_Wholesale_YN_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Wholesale_YN", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Wholesale_YN"
	''' </summary>
	''' <param name="value">The value to be used on the Where. The value is Case Insensive.</param>
	Public Sub SetWhere_Wholesale_YN_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Wholesale_YN", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Wholesale_YN". Case Insensive
	''' </summary>
	''' <param name="value">The value to be used on the Where.</param>
	Public Sub SetWhere_Wholesale_YN_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Wholesale_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Wholesale_YN"
	''' </summary>
	''' <param name="value">The value used for the criteria.</param>
	'''<param name="QueryOption">Expects "C"(Contains), "E" or ""(Equals), "SW"(StartsWith), "EW"(EndsWith) or "ENC"(Equals, case insensitive).</param>
	Public Sub SetWhere_Wholesale_YN(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			' A Nothing or "" QueryOption gives case-sensitive Equals. Unknown codes add nothing.
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Wholesale_YN", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Wholesale_YN", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Wholesale_YN", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Wholesale_YN", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Wholesale_YN", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Wholesale_YN_IN_List(ByVal values As List(Of String))
		' A Nothing list throws on Count. An empty list adds nothing.
		If values.Count > 0 Then
			Dim QC As DataQueryCriteria = DataQuery.NewQueryCriteria()
			QC.colname = "Wholesale_YN"
			QC.op = DataqueryOps.InQuery
			QC.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Wholesale_YN_IsNull()
		m_DataQuery.AddCriteria("Wholesale_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Wholesale_YN_IsNotNull()
		m_DataQuery.AddCriteria("Wholesale_YN", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Set where on "Finished_YN"
	''' </summary>
	''' <param name="value">The value to be used on the Where.</param>
	Public Sub SetWhere_Finished_YN_Equals(ByVal value As String)
		' Case-sensitive: "y" won't match "Y".
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Finished_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Set where on "Finished_YN"
	''' </summary>
	''' <param name="value">The value to be used on the Where. </param>
	Public Sub SetWhere_Finished_YN_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Finished_YN", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Finished_YN"
	''' </summary>
	''' <param name="value">The value to be used on the Where. The value is Case Insensive.</param>
	Public Sub SetWhere_Finished_YN_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Finished_YN", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Finished_YN"
	''' </summary>
	''' <param name="value">The value to be used on the Where. The value is Case Insensive.</param>
	Public Sub SetWhere_Finished_YN_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Finished_YN", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Finished_YN". Case Insensive
	''' </summary>
	''' <param name="value">The value to be used on the Where.</param>
	Public Sub SetWhere_Finished_YN_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("Finished_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "Finished_YN"
	''' </summary>
	''' <param name="value">The value used for the criteria.</param>
	'''<param name="QueryOption">Expects "C"(Contains), "E" or ""(Equals), "SW"(StartsWith), "EW"(EndsWith) or "ENC"(Equals, case insensitive).</param>
	Public Sub SetWhere_Finished_YN(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			' A Nothing or "" QueryOption gives case-sensitive Equals. Unknown codes add nothing.
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Finished_YN", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Finished_YN", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Finished_YN", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Finished_YN", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Finished_YN", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Finished_YN_IN_List(ByVal values As List(Of String))
		' A Nothing list throws on Count. An empty list adds nothing.
		If values.Count > 0 Then
			Dim QC As DataQueryCriteria = DataQuery.NewQueryCriteria()
			QC.colname = "Finished_YN"
			QC.op = DataqueryOps.InQuery
			QC.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Finished_YN_IsNull()
		m_DataQuery.AddCriteria("Finished_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Finished_YN_IsNotNull()
		m_DataQuery.AddCriteria("Finished_YN", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Set where on "Cost_NR"
	''' </summary>
	''' <param name="value">The value to be used on the Where. It is a number as string.</param>
	Public Sub SetWhere_Cost_NR_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			' A zero cost adds no criterion, so zero-cost rows need IsNull, GreaterThan or
			' IN_List. "4.50" becomes 4.50D.
			If IsNumeric(value) AndAlso value <> 0 Then
				m_DataQuery.AddCriteria("Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
		   End If
		End If

	End Sub

	''' <summary>
	''' Set where on "Cost_NR". 
	''' </summary>
	''' <param name="value">The value to be used on the Where. It is a number as string</param>
	Public Sub SetWhere_Cost_NR_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			' "0" adds Cost_NR > 0. The string is passed unconverted.
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
		   End If
		End If

	End Sub

	Public Sub SetWhere_Cost_NR_IN_List(ByVal values As List(Of String))
		' A Nothing list throws on Count. An empty list adds nothing.
		If values.Count > 0 Then
			Dim QC As DataQueryCriteria = DataQuery.NewQueryCriteria()
			QC.colname = "Cost_NR"
			QC.op = DataqueryOps.InQuery
			QC.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Cost_NR_IsNull()
		m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Cost_NR_IsNotNull()
		m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Set where on "Current_Invetory_NR"
	''' </summary>
	''' <param name="value">The value to be used on the Where. It is a number as string.</param>
	Public Sub SetWhere_Current_Invetory_NR_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			' A zero inventory value adds no criterion.
			If IsNumeric(value) AndAlso value <> 0 Then
				m_DataQuery.AddCriteria("Current_Invetory_NR", CDec(value), "Decimal", DataqueryOps._Equals)
		   End If
		End If

	End Sub

	''' <summary>
	''' Set where on "Current_Invetory_NR". 
	''' </summary>
	''' <param name="value">The value to be used on the Where. It is a number as string</param>
	Public Sub SetWhere_Current_Invetory_NR_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			' "0" adds Current_Invetory_NR > 0. Negative input is accepted too.
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Current_Invetory_NR", value, "Decimal", DataqueryOps.GreaterThan)
		   End If
		End If

	End Sub

	Public Sub SetWhere_Current_Invetory_NR_IN_List(ByVal values As List(Of String))
		' A Nothing list throws on Count. An empty list adds nothing.
		If values.Count > 0 Then
			Dim QC As DataQueryCriteria = DataQuery.NewQueryCriteria()
			QC.colname = "Current_Invetory_NR"
			QC.op = DataqueryOps.InQuery
			QC.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Current_Invetory_NR_IsNull()
		m_DataQuery.AddCriteria("Current_Invetory_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Current_Invetory_NR_IsNotNull()
		m_DataQuery.AddCriteria("Current_Invetory_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Set where on "Case_Qty_NR"
	''' </summary>
	''' <param name="value">The value to be used on the Where. It is a number as string.</param>
	Public Sub SetWhere_Case_Qty_NR_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			' A zero case quantity adds no criterion.
			If IsNumeric(value) AndAlso value <> 0 Then
				m_DataQuery.AddCriteria("Case_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
		   End If
		End If

	End Sub

	''' <summary>
	''' Set where on "Case_Qty_NR". 
	''' </summary>
	''' <param name="value">The value to be used on the Where. It is a number as string</param>
	Public Sub SetWhere_Case_Qty_NR_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			' Zero and negative values pass the numeric test.
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Case_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
		   End If
		End If

	End Sub

	Public Sub SetWhere_Case_Qty_NR_IN_List(ByVal values As List(Of String))
		' A Nothing list throws on Count. An empty list adds nothing.
		If values.Count > 0 Then
			Dim QC As DataQueryCriteria = DataQuery.NewQueryCriteria()
			QC.colname = "Case_Qty_NR"
			QC.op = DataqueryOps.InQuery
			QC.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Case_Qty_NR_IsNull()
		m_DataQuery.AddCriteria("Case_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Case_Qty_NR_IsNotNull()
		m_DataQuery.AddCriteria("Case_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Set where on "InventoryTransfered_YN"
	''' </summary>
	''' <param name="value">The value to be used on the Where.</param>
	Public Sub SetWhere_InventoryTransfered_YN_Equals(ByVal value As String)
		' Case-sensitive: "y" won't match "Y".
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("InventoryTransfered_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Set where on "InventoryTransfered_YN"
	''' </summary>
	''' <param name="value">The value to be used on the Where. </param>
	Public Sub SetWhere_InventoryTransfered_YN_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("InventoryTransfered_YN", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "InventoryTransfered_YN"
	''' </summary>
	''' <param name="value">The value to be used on the Where. The value is Case Insensive.</param>
	Public Sub SetWhere_InventoryTransfered_YN_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("InventoryTransfered_YN", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "InventoryTransfered_YN"
	''' </summary>
	''' <param name="value">The value to be used on the Where. The value is Case Insensive.</param>
	Public Sub SetWhere_InventoryTransfered_YN_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("InventoryTransfered_YN", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "InventoryTransfered_YN". Case Insensive
	''' </summary>
	''' <param name="value">The value to be used on the Where.</param>
	Public Sub SetWhere_InventoryTransfered_YN_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			m_DataQuery.AddCriteria("InventoryTransfered_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Set where on "InventoryTransfered_YN"
	''' </summary>
	''' <param name="value">The value used for the criteria.</param>
	'''<param name="QueryOption">Expects "C"(Contains), "E" or ""(Equals), "SW"(StartsWith), "EW"(EndsWith) or "ENC"(Equals, case insensitive).</param>
	Public Sub SetWhere_InventoryTransfered_YN(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso value.Trim <> String.Empty Then
			' A Nothing or "" QueryOption gives case-sensitive Equals. Unknown codes add nothing.
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("InventoryTransfered_YN", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("InventoryTransfered_YN", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("InventoryTransfered_YN", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("InventoryTransfered_YN", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("InventoryTransfered_YN", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	Public Sub SetWhere_InventoryTransfered_YN_IN_List(ByVal values As List(Of String))
		' A Nothing list throws on Count. An empty list adds nothing.
		If values.Count > 0 Then
			Dim QC As DataQueryCriteria = DataQuery.NewQueryCriteria()
			QC.colname = "InventoryTransfered_YN"
			QC.op = DataqueryOps.InQuery
			QC.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_InventoryTransfered_YN_IsNull()
		m_DataQuery.AddCriteria("InventoryTransfered_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_InventoryTransfered_YN_IsNotNull()
		m_DataQuery.AddCriteria("InventoryTransfered_YN", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

End Class
