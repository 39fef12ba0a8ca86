Imports GalriVik

''' <summary>
''' Adds search conditions for local stock count detail lines to the query held in m_DataQuery,
''' which comes from BaseQueryHelper. Each setter adds at most one condition. Nothing, blank,
''' non-numeric or non-date input is skipped without an error, so an empty search box leaves that
''' column unfiltered instead of matching nothing. The IsNull setters take no input, so every call
''' adds their condition.
''' </summary>
Public Class LocalInventoryCountDtlQueryHelper
	Inherits GalriVik.BaseQueryHelper

	''' <summary>
	''' Holds no setup of its own. VB calls BaseQueryHelper's parameterless constructor implicitly
	''' before this empty body, so any preparation of m_DataQuery is left to the base class.
	''' </summary>
	Public Sub New()
	End Sub

	''' <summary>
	''' Three checks run in order before anything is added: not Nothing, not blank after trimming,
	''' then numeric and non-zero. Input "42" passes all three and adds Inventory_Count_Dtl_ID = 42,
	''' while "0", "   " and "abc" each add nothing and raise no error.
	''' </summary>
	Public Sub SetWhere_Inventory_Count_Dtl_ID_Equals(ByVal value As String)
		' The Nothing check must come first, because calling Trim on a Nothing string throws
		' NullReferenceException.
		If (Not (value) Is Nothing) Then
			' AndAlso short-circuits, so CDbl runs only after IsNumeric has accepted the string,
			' and "abc" never reaches a conversion that would throw InvalidCastException. CDbl is
			' used only for the zero comparison, so "0.00" and "-0" are skipped just as "0" is.
			If ((value.Trim <> String.Empty) _
			AndAlso (IsNumeric(value) AndAlso (CDbl(value) <> 0))) Then
				' AddCriteria receives the Decimal produced by CDec, not the caller's string, so
				' "12.50" arrives as the Decimal 12.50 alongside the "Decimal" type name.
				m_DataQuery.AddCriteria("Inventory_Count_Dtl_ID",CDec(value),"Decimal",DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Any string IsNumeric accepts gets through, negatives included: "-1" is passed on as "-1", so
	''' the bound can sit below zero.
	''' </summary>
	Public Sub SetWhere_Inventory_Count_Dtl_ID_GreaterThan(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If ((value.Trim <> String.Empty) _
			AndAlso IsNumeric(value)) Then
				' Unlike Equals, zero is accepted here, so "0" means greater than zero. The string
				' goes in unconverted and untrimmed, with the "Decimal" type name passed alongside
				' it.
				m_DataQuery.AddCriteria("Inventory_Count_Dtl_ID",value,"Decimal",DataqueryOps.GREATERTHAN)
			End If
		End If
	End Sub

	''' <summary>
	''' ISNULL conditions carry String.Empty as their value; the operator alone selects the rows.
	''' </summary>
	Public Sub SetWhere_Inventory_Count_Dtl_ID_IsNull()
		' Each call appends another criterion, and nothing here checks what m_DataQuery already
		' holds, so calling this twice adds two identical ISNULL conditions on the column.
		m_DataQuery.AddCriteria("Inventory_Count_Dtl_ID",String.Empty,"Decimal",DataqueryOps.ISNULL)
	End Sub

	''' <summary>
	''' Zero is skipped, and CDec needs the value within Decimal range, as with
	''' Inventory_Count_Dtl_ID.
	''' </summary>
	Public Sub SetWhere_Inventory_Count_ID_Equals(ByVal value As String)
		' The guard order matches the Inventory_Count_Dtl_ID Equals setter: "15" becomes the
		' Decimal 15 and is added, while "0" or a Nothing argument returns without touching
		' m_DataQuery.
		If (Not (value) Is Nothing) Then
			If ((value.Trim <> String.Empty) _
			AndAlso (IsNumeric(value) AndAlso (CDbl(value) <> 0))) Then
				m_DataQuery.AddCriteria("Inventory_Count_ID",CDec(value),"Decimal",DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' "0" passes here because no zero test is made, so this is the Inventory_Count_ID setter that
	''' accepts a zero boundary.
	''' </summary>
	Public Sub SetWhere_Inventory_Count_ID_GreaterThan(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If ((value.Trim <> String.Empty) _
			AndAlso IsNumeric(value)) Then
				m_DataQuery.AddCriteria("Inventory_Count_ID",value,"Decimal",DataqueryOps.GREATERTHAN)
			End If
		End If
	End Sub

	''' <summary>
	''' There is no argument to validate, so each call adds one ISNULL condition on
	''' Inventory_Count_ID.
	''' </summary>
	Public Sub SetWhere_Inventory_Count_ID_IsNull()
		m_DataQuery.AddCriteria("Inventory_Count_ID",String.Empty,"Decimal",DataqueryOps.ISNULL)
	End Sub

	''' <summary>
	''' Item_ID goes through the Decimal path. For text matching on an item, use the ItemNum
	''' setters.
	''' </summary>
	Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
		' Trace: "1001" passes IsNumeric and is non-zero, so Item_ID = 1001 is added as a Decimal.
		' "ABC-1" fails IsNumeric and adds nothing.
		If (Not (value) Is Nothing) Then
			If ((value.Trim <> String.Empty) _
			AndAlso (IsNumeric(value) AndAlso (CDbl(value) <> 0))) Then
				m_DataQuery.AddCriteria("Item_ID",CDec(value),"Decimal",DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' The text is handed over as typed, so "10.0" and "10" reach AddCriteria as two different
	''' strings, both tagged "Decimal", with no conversion here.
	''' </summary>
	Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If ((value.Trim <> String.Empty) _
			AndAlso IsNumeric(value)) Then
				m_DataQuery.AddCriteria("Item_ID",value,"Decimal",DataqueryOps.GREATERTHAN)
			End If
		End If
	End Sub

	''' <summary>
	''' Adds the Item_ID ISNULL condition on every call, with String.Empty in the value slot.
	''' </summary>
	Public Sub SetWhere_Item_ID_IsNull()
		m_DataQuery.AddCriteria("Item_ID",String.Empty,"Decimal",DataqueryOps.ISNULL)
	End Sub

	''' <summary>
	''' Same zero-skip as the other Decimal Equals setters, so a count line with a quantity of zero
	''' cannot be found through this method.
	''' </summary>
	Public Sub SetWhere_Qty_NR_Equals(ByVal value As String)
		' Trace: "2.5" gives IsNumeric True and CDbl 2.5, which is not zero, so Qty_NR = 2.5 is
		' added. "0.0" gives CDbl 0 and is skipped.
		If (Not (value) Is Nothing) Then
			If ((value.Trim <> String.Empty) _
			AndAlso (IsNumeric(value) AndAlso (CDbl(value) <> 0))) Then
				m_DataQuery.AddCriteria("Qty_NR",CDec(value),"Decimal",DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Called with "0", this selects lines whose counted quantity is above zero. Among the shown
	''' Qty_NR setters it is the one that accepts a zero input.
	''' </summary>
	Public Sub SetWhere_Qty_NR_GreaterThan(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If ((value.Trim <> String.Empty) _
			AndAlso IsNumeric(value)) Then
				m_DataQuery.AddCriteria("Qty_NR",value,"Decimal",DataqueryOps.GREATERTHAN)
			End If
		End If
	End Sub

	''' <summary>
	''' Needs no input, so the zero-skip that limits the Equals form does not touch it.
	''' </summary>
	Public Sub SetWhere_Qty_NR_IsNull()
		m_DataQuery.AddCriteria("Qty_NR",String.Empty,"Decimal",DataqueryOps.ISNULL)
	End Sub

	''' <summary>
	''' A zero cost is skipped here as well. Only GreaterThan and IsNull can reach rows near or
	''' without a cost.
	''' </summary>
	Public Sub SetWhere_Cost_NR_Equals(ByVal value As String)
		' "19.99" is numeric and non-zero, so CDec turns it into 19.99 and Cost_NR = 19.99 is
		' added with the "Decimal" type name.
		If (Not (value) Is Nothing) Then
			If ((value.Trim <> String.Empty) _
			AndAlso (IsNumeric(value) AndAlso (CDbl(value) <> 0))) Then
				m_DataQuery.AddCriteria("Cost_NR",CDec(value),"Decimal",DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Both negative and zero bounds are accepted; "0" selects costs above zero, and the bound
	''' stays a string.
	''' </summary>
	Public Sub SetWhere_Cost_NR_GreaterThan(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If ((value.Trim <> String.Empty) _
			AndAlso IsNumeric(value)) Then
				m_DataQuery.AddCriteria("Cost_NR",value,"Decimal",DataqueryOps.GREATERTHAN)
			End If
		End If
	End Sub

	''' <summary>
	''' Each call adds one ISNULL condition on Cost_NR.
	''' </summary>
	Public Sub SetWhere_Cost_NR_IsNull()
		m_DataQuery.AddCriteria("Cost_NR",String.Empty,"Decimal",DataqueryOps.ISNULL)
	End Sub

	''' <summary>
	''' Zero is skipped, so location "0" adds no filter.
	''' </summary>
	Public Sub SetWhere_Location_ID_Equals(ByVal value As String)
		' "4" adds Location_ID = 4 as a Decimal, and "four" fails IsNumeric and adds nothing.
		If (Not (value) Is Nothing) Then
			If ((value.Trim <> String.Empty) _
			AndAlso (IsNumeric(value) AndAlso (CDbl(value) <> 0))) Then
				m_DataQuery.AddCriteria("Location_ID",CDec(value),"Decimal",DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' As in the other GreaterThan setters, the untrimmed input string is passed with "Decimal",
	''' and "0" is accepted as a bound.
	''' </summary>
	Public Sub SetWhere_Location_ID_GreaterThan(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If ((value.Trim <> String.Empty) _
			AndAlso IsNumeric(value)) Then
				m_DataQuery.AddCriteria("Location_ID",value,"Decimal",DataqueryOps.GREATERTHAN)
			End If
		End If
	End Sub

	''' <summary>
	''' Each call adds one ISNULL condition on Location_ID.
	''' </summary>
	Public Sub SetWhere_Location_ID_IsNull()
		m_DataQuery.AddCriteria("Location_ID",String.Empty,"Decimal",DataqueryOps.ISNULL)
	End Sub

	''' <summary>
	''' IsDate and CDate both parse by the current culture, so the same text can be accepted,
	''' rejected or read as a different day depending on the machine's regional settings.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If ((value.Trim <> String.Empty) _
			AndAlso IsDate(value)) Then
				' The compared value is the Date from CDate, not the string, so any time of day in
				' the text is part of it, and text with no time gives midnight.
				m_DataQuery.AddCriteria("Creat_DT",CDate(value),"DateTime",DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Overload for callers with no truncation preference; all checks and criteria building happen
	''' in the three-argument form.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String,ByVal EndValue As String)
		' This two-argument form always truncates. Call the three-argument overload with False to
		' compare full date-time values.
		SetWhere_Creat_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' Outcomes by input: when both strings are dates, one Between criteria runs from start to end.
	''' A date start with a blank, Nothing or unparsable end gives one Equals criteria on the start,
	''' and a Nothing, blank or non-date start gives nothing. No check compares the two dates here,
	''' so an end earlier than the start is stored as given.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String,ByVal EndValue As String,ByVal TruncDateField As Boolean)
		If (Not (StartValue) Is Nothing) Then
			If (StartValue.Trim <> String.Empty) Then
				' IsDate(Nothing) is False, so a missing or unparsable EndValue falls to the
				' single-date branch instead of failing. A blank or non-date StartValue adds
				' nothing, even when EndValue is a valid date, so there is no range bounded only
				' by an end date.
				If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
					' Endvalue and TruncDate are set on the object returned by NewQueryCriteria.
					' None of the AddCriteria calls in this class pass either of them.
					Dim newQueryCriteria0 As DataQueryCriteria = m_DataQuery.NewQueryCriteria
					newQueryCriteria0.colname = "Creat_DT"
					newQueryCriteria0.value = CDate(StartValue)
					' Endvalue gets its own CDate conversion, so both ends are Date values even
					' though the caller supplied strings.
					newQueryCriteria0.Endvalue = CDate(EndValue)
					newQueryCriteria0.op = DataqueryOps.Between
					newQueryCriteria0.TruncDate = TruncDateField
				Else
					' Used when only the start date parses: an exact match on StartValue that
					' keeps the TruncDateField setting the range would have used.
					If IsDate(StartValue) Then
						Dim newQueryCriteria1 As DataQueryCriteria = m_DataQuery.NewQueryCriteria
						newQueryCriteria1.colname = "Creat_DT"
						newQueryCriteria1.value = CDate(StartValue)
						newQueryCriteria1.op = DataqueryOps._Equals
						newQueryCriteria1.TruncDate = TruncDateField
						' The "DateTime" type name set on this fallback criteria is the same one
						' the AddCriteria date setters pass.
						newQueryCriteria1.DataType = "DateTime"
					End If
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' This is the same EQUALS comparison as SetWhere_Creat_DT_Equals, except that TruncDate is
	''' forced to True here. The Equals form goes through AddCriteria and sets no TruncDate.
	''' </summary>
	Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
		' Guard and conversion match SetWhere_Creat_DT_Equals. Only the building differs:
		' NewQueryCriteria returns an object whose properties are then set one by one.
		If (Not (value) Is Nothing) Then
			If ((value.Trim <> String.Empty) _
			AndAlso IsDate(value)) Then
				Dim newQueryCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
				newQueryCriteria.colname = "Creat_DT"
				newQueryCriteria.value = CDate(value)
				newQueryCriteria.op = DataqueryOps._Equals
				newQueryCriteria.TruncDate = True
				newQueryCriteria.DataType = "DateTime"
			End If
		End If
	End Sub

	''' <summary>
	''' This takes a Date, not a string, so it has no blank or IsDate check. An unassigned Date
	''' argument arrives as the type's default value and is still added as a condition.
	''' </summary>
	Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
		' No parsing takes place, because the caller already holds a Date, so culture settings
		' play no part, unlike the string-based Equals, Range and DateTrunc forms.
		m_DataQuery.AddCriteria("Creat_DT",value,"DateTime",DataqueryOps.GREATERTHAN)
	End Sub

	Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
		' The Date is passed as given with LESSTHAN and no TruncDate argument, so any time of day
		' on the argument is part of the bound.
		m_DataQuery.AddCriteria("Creat_DT",value,"DateTime",DataqueryOps.LESSTHAN)
	End Sub

	Public Sub SetWhere_Creat_DT_IsNull()
		' Each call adds one ISNULL condition on Creat_DT.
		m_DataQuery.AddCriteria("Creat_DT",String.Empty,"DateTime",DataqueryOps.ISNULL)
	End Sub

	Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
		If (Not (value) Is Nothing) Then
			' Whitespace-only input is ignored, but a non-blank value is passed untrimmed, so
			' leading and trailing spaces become part of the filter.
			If (value.Trim <> String.Empty) Then
				' For Creat_BY, only this setter and the E or empty code in SetWhere_Creat_BY call
				' AddCriteria without the trailing True argument.
				m_DataQuery.AddCriteria("Creat_BY",value,"String",DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Trace: "adm" adds a CONTAINS criteria on Creat_BY with value "adm" and the trailing True.
	''' Whitespace-only input stops at the blank check.
	''' </summary>
	Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				' Contains, StartsWith and EndsWith always pass the trailing True.
				m_DataQuery.AddCriteria("Creat_BY",value,"String",DataqueryOps.CONTAINS,True)
			End If
		End If
	End Sub

	''' <summary>
	''' The guard is the same as in Contains and only the operator differs. Because the value is not
	''' trimmed, "ad" and "ad " produce different Startswith criteria.
	''' </summary>
	Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("Creat_BY",value,"String",DataqueryOps.Startswith,True)
			End If
		End If
	End Sub

	''' <summary>
	''' ENDSWITH with the untrimmed value and the trailing True; a Nothing or whitespace-only value
	''' adds nothing.
	''' </summary>
	Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("Creat_BY",value,"String",DataqueryOps.ENDSWITH,True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				' Differs from SetWhere_Creat_BY_Equals only by the trailing True argument; the
				' operator is the same EQUALS.
				m_DataQuery.AddCriteria("Creat_BY",value,"String",DataqueryOps._Equals,True)
			End If
		End If
	End Sub

	''' <summary>
	''' Maps a short code to one of the single-operator forms above: C is contains, E or empty is
	''' equals, SW is starts-with, EW is ends-with, and ENC is equals with the trailing True. A
	''' blank value adds nothing, whatever the code.
	''' </summary>
	Public Sub SetWhere_Creat_BY(ByVal value As String,ByVal QueryOption As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				' Trace: value "jo" with QueryOption "SW" fails the C test, fails E and empty,
				' then matches SW and adds a Startswith criteria with True. The remaining tests
				' are never reached.
				If (QueryOption = "C") Then
					m_DataQuery.AddCriteria("Creat_BY",value,"String",DataqueryOps.CONTAINS,True)
				Else
					' An empty QueryOption lands here and gets the Equals form without the
					' trailing True. So does a Nothing QueryOption, because VB's = treats a
					' Nothing string as equal to String.Empty. Any code other than C, E, SW, EW or
					' ENC, including a lowercase one such as "c", adds no condition.
					If ((QueryOption = "E") _
					OrElse (QueryOption = String.Empty)) Then
						m_DataQuery.AddCriteria("Creat_BY",value,"String",DataqueryOps._Equals)
					Else
						If (QueryOption = "SW") Then
							m_DataQuery.AddCriteria("Creat_BY",value,"String",DataqueryOps.Startswith,True)
						Else
							If (QueryOption = "EW") Then
								m_DataQuery.AddCriteria("Creat_BY",value,"String",DataqueryOps.ENDSWITH,True)
							Else
								' ENC is reached only after C, E, SW and EW have failed to match.
								If ((QueryOption = "ENC") _
								OrElse (QueryOption = String.Empty)) Then
									m_DataQuery.AddCriteria("Creat_BY",value,"String",DataqueryOps._Equals,True)
								End If
							End If
						End If
					End If
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' No string is examined, and each call adds one ISNULL condition on Creat_BY.
	''' </summary>
	Public Sub SetWhere_Creat_BY_IsNull()
		m_DataQuery.AddCriteria("Creat_BY",String.Empty,"String",DataqueryOps.ISNULL)
	End Sub

	''' <summary>
	''' A string IsDate accepts is converted once by CDate and sent as a Date with the "DateTime"
	''' type name. Text IsDate rejects, such as "soon", adds nothing.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If ((value.Trim <> String.Empty) _
			AndAlso IsDate(value)) Then
				m_DataQuery.AddCriteria("Mod_DT",CDate(value),"DateTime",DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' The two-argument form always truncates, the same as the Creat_DT range.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String,ByVal EndValue As String)
		' Passes True for TruncDateField. The three-argument overload lets the caller choose
		' otherwise.
		SetWhere_Mod_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' Same rules as the Creat_DT range. A blank or non-date start adds nothing, and an end that is
	''' not a date falls back to an exact match on the start.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String,ByVal EndValue As String,ByVal TruncDateField As Boolean)
		If (Not (StartValue) Is Nothing) Then
			If (StartValue.Trim <> String.Empty) Then
				' Both IsDate tests run before either CDate, so neither conversion in this branch
				' can meet unparsable text.
				If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
					Dim newQueryCriteria0 As DataQueryCriteria = m_DataQuery.NewQueryCriteria
					newQueryCriteria0.colname = "Mod_DT"
					newQueryCriteria0.value = CDate(StartValue)
					newQueryCriteria0.Endvalue = CDate(EndValue)
					newQueryCriteria0.op = DataqueryOps.Between
					newQueryCriteria0.TruncDate = TruncDateField
				Else
					' Reaching Else only tells that one of the two IsDate tests failed. Testing
					' StartValue again separates a bad end, which still yields an Equals, from a
					' bad start, which yields nothing.
					If IsDate(StartValue) Then
						Dim newQueryCriteria1 As DataQueryCriteria = m_DataQuery.NewQueryCriteria
						newQueryCriteria1.colname = "Mod_DT"
						newQueryCriteria1.value = CDate(StartValue)
						newQueryCriteria1.op = DataqueryOps._Equals
						newQueryCriteria1.TruncDate = TruncDateField
						newQueryCriteria1.DataType = "DateTime"
					End If
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Forces TruncDate to True, unlike SetWhere_Mod_DT_Equals.
	''' </summary>
	Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If ((value.Trim <> String.Empty) _
			AndAlso IsDate(value)) Then
				' DataType is assigned explicitly further down because NewQueryCriteria is called
				' with no arguments, while AddCriteria takes the type name as a parameter.
				Dim newQueryCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
				newQueryCriteria.colname = "Mod_DT"
				newQueryCriteria.value = CDate(value)
				newQueryCriteria.op = DataqueryOps._Equals
				newQueryCriteria.TruncDate = True
				newQueryCriteria.DataType = "DateTime"
			End If
		End If
	End Sub

	''' <summary>
	''' Takes a Date with no validation, so an unassigned argument is still added.
	''' </summary>
	Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
		m_DataQuery.AddCriteria("Mod_DT",value,"DateTime",DataqueryOps.GREATERTHAN)
	End Sub

	Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
		' The Date goes in unchanged with LESSTHAN and no TruncDate argument, so a time of day on
		' the argument is part of the bound.
		m_DataQuery.AddCriteria("Mod_DT",value,"DateTime",DataqueryOps.LESSTHAN)
	End Sub

	Public Sub SetWhere_Mod_DT_IsNull()
		' Each call adds one ISNULL condition on Mod_DT.
		m_DataQuery.AddCriteria("Mod_DT",String.Empty,"DateTime",DataqueryOps.ISNULL)
	End Sub

	''' <summary>
	''' "admin" adds Mod_BY = "admin" without the trailing True. " admin" would add a different
	''' value, because the string is not trimmed before use.
	''' </summary>
	Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("Mod_BY",value,"String",DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' CONTAINS with True, as in the Creat_BY counterpart. A Nothing or whitespace-only value adds
	''' nothing.
	''' </summary>
	Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("Mod_BY",value,"String",DataqueryOps.CONTAINS,True)
			End If
		End If
	End Sub

	''' <summary>
	''' The caller's string, untrimmed, becomes the prefix value of a Startswith criteria on Mod_BY.
	''' </summary>
	Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("Mod_BY",value,"String",DataqueryOps.Startswith,True)
			End If
		End If
	End Sub

	''' <summary>
	''' ENDSWITH on Mod_BY with the untrimmed suffix and the trailing True.
	''' </summary>
	Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("Mod_BY",value,"String",DataqueryOps.ENDSWITH,True)
			End If
		End If
	End Sub

	''' <summary>
	''' Builds the same criteria as SetWhere_Mod_BY with the code "ENC".
	''' </summary>
	Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("Mod_BY",value,"String",DataqueryOps._Equals,True)
			End If
		End If
	End Sub

	''' <summary>
	''' Uses the same code table as SetWhere_Creat_BY. An empty or Nothing code means case-sensitive
	''' Equals, and unknown codes add nothing.
	''' </summary>
	Public Sub SetWhere_Mod_BY(ByVal value As String,ByVal QueryOption As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				' Trace: QueryOption "EW" misses C, E, empty and SW, then adds ENDSWITH with True
				' on Mod_BY. QueryOption "X" falls through every test and nothing is added.
				If (QueryOption = "C") Then
					m_DataQuery.AddCriteria("Mod_BY",value,"String",DataqueryOps.CONTAINS,True)
				Else
					If ((QueryOption = "E") _
					OrElse (QueryOption = String.Empty)) Then
						m_DataQuery.AddCriteria("Mod_BY",value,"String",DataqueryOps._Equals)
					Else
						If (QueryOption = "SW") Then
							m_DataQuery.AddCriteria("Mod_BY",value,"String",DataqueryOps.Startswith,True)
						Else
							If (QueryOption = "EW") Then
								m_DataQuery.AddCriteria("Mod_BY",value,"String",DataqueryOps.ENDSWITH,True)
							Else
								If ((QueryOption = "ENC") _
								OrElse (QueryOption = String.Empty)) Then
									m_DataQuery.AddCriteria("Mod_BY",value,"String",DataqueryOps._Equals,True)
								End If
							End If
						End If
					End If
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Each call adds one ISNULL condition on Mod_BY.
	''' </summary>
	Public Sub SetWhere_Mod_BY_IsNull()
		m_DataQuery.AddCriteria("Mod_BY",String.Empty,"String",DataqueryOps.ISNULL)
	End Sub

	''' <summary>
	''' Activ_YN is treated as free text. No value is rejected for being outside any set of codes,
	''' and Contains, StartsWith and EndsWith work on it as on any other string column.
	''' </summary>
	Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				' "Y" passes the blank check and adds Activ_YN = "Y". " Y" would be sent with its
				' leading space.
				m_DataQuery.AddCriteria("Activ_YN",value,"String",DataqueryOps._Equals)
			End If
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				' A partial match on a short flag column: "Y" matches any stored value that
				' contains Y, as far as the CONTAINS operator goes.
				m_DataQuery.AddCriteria("Activ_YN",value,"String",DataqueryOps.CONTAINS,True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("Activ_YN",value,"String",DataqueryOps.Startswith,True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("Activ_YN",value,"String",DataqueryOps.ENDSWITH,True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				' Builds the same criteria as SetWhere_Activ_YN with the code "ENC".
				m_DataQuery.AddCriteria("Activ_YN",value,"String",DataqueryOps._Equals,True)
			End If
		End If
	End Sub

	''' <summary>
	''' Dispatches on the same codes as SetWhere_Creat_BY. For example, ("Y", "ENC") adds EQUALS
	''' with True, ("Y", "E") adds EQUALS without it, and ("Y", "e") adds nothing.
	''' </summary>
	Public Sub SetWhere_Activ_YN(ByVal value As String,ByVal QueryOption As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				If (QueryOption = "C") Then
					m_DataQuery.AddCriteria("Activ_YN",value,"String",DataqueryOps.CONTAINS,True)
				Else
					If ((QueryOption = "E") _
					OrElse (QueryOption = String.Empty)) Then
						m_DataQuery.AddCriteria("Activ_YN",value,"String",DataqueryOps._Equals)
					Else
						If (QueryOption = "SW") Then
							m_DataQuery.AddCriteria("Activ_YN",value,"String",DataqueryOps.Startswith,True)
						Else
							If (QueryOption = "EW") Then
								m_DataQuery.AddCriteria("Activ_YN",value,"String",DataqueryOps.ENDSWITH,True)
							Else
								If ((QueryOption = "ENC") _
								OrElse (QueryOption = String.Empty)) Then
									m_DataQuery.AddCriteria("Activ_YN",value,"String",DataqueryOps._Equals,True)
								End If
							End If
						End If
					End If
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Each call adds one ISNULL condition on Activ_YN.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IsNull()
		m_DataQuery.AddCriteria("Activ_YN",String.Empty,"String",DataqueryOps.ISNULL)
	End Sub

	''' <summary>
	''' Zero is skipped, so a current inventory of zero cannot be matched through Equals.
	''' </summary>
	Public Sub SetWhere_Current_Inventory_NR_Equals(ByVal value As String)
		' "12" becomes the Decimal 12 and Current_Inventory_NR = 12 is added. "-3" is numeric and
		' non-zero, so a negative stock figure can be matched.
		If (Not (value) Is Nothing) Then
			If ((value.Trim <> String.Empty) _
			AndAlso (IsNumeric(value) AndAlso (CDbl(value) <> 0))) Then
				m_DataQuery.AddCriteria("Current_Inventory_NR",CDec(value),"Decimal",DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' "0" here selects rows with inventory above zero. "-1" is also accepted as a bound, because
	''' no zero or sign test is made.
	''' </summary>
	Public Sub SetWhere_Current_Inventory_NR_GreaterThan(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If ((value.Trim <> String.Empty) _
			AndAlso IsNumeric(value)) Then
				m_DataQuery.AddCriteria("Current_Inventory_NR",value,"Decimal",DataqueryOps.GREATERTHAN)
			End If
		End If
	End Sub

	''' <summary>
	''' Each call adds one ISNULL condition on Current_Inventory_NR.
	''' </summary>
	Public Sub SetWhere_Current_Inventory_NR_IsNull()
		m_DataQuery.AddCriteria("Current_Inventory_NR",String.Empty,"Decimal",DataqueryOps.ISNULL)
	End Sub

	''' <summary>
	''' Uses the same culture-dependent parse as the other DT Equals setters, and the Date from
	''' CDate, including any time part, is the compared value.
	''' </summary>
	Public Sub SetWhere_Current_Inventory_DT_Equals(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If ((value.Trim <> String.Empty) _
			AndAlso IsDate(value)) Then
				m_DataQuery.AddCriteria("Current_Inventory_DT",CDate(value),"DateTime",DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Passes True for TruncDateField, as the Creat_DT and Mod_DT two-argument forms do.
	''' </summary>
	Public Sub SetWhere_Current_Inventory_DT_Range(ByVal StartValue As String,ByVal EndValue As String)
		SetWhere_Current_Inventory_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' Same rules as the Creat_DT range, applied to Current_Inventory_DT.
	''' </summary>
	Public Sub SetWhere_Current_Inventory_DT_Range(ByVal StartValue As String,ByVal EndValue As String,ByVal TruncDateField As Boolean)
		If (Not (StartValue) Is Nothing) Then
			If (StartValue.Trim <> String.Empty) Then
				If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
					' Only this branch writes Endvalue; the fallback criteria below carries a
					' start value alone.
					Dim newQueryCriteria0 As DataQueryCriteria = m_DataQuery.NewQueryCriteria
					newQueryCriteria0.colname = "Current_Inventory_DT"
					newQueryCriteria0.value = CDate(StartValue)
					newQueryCriteria0.Endvalue = CDate(EndValue)
					newQueryCriteria0.op = DataqueryOps.Between
					newQueryCriteria0.TruncDate = TruncDateField
				Else
					' Reached when either string failed IsDate. Testing StartValue alone decides
					' between the Equals fallback and adding nothing.
					If IsDate(StartValue) Then
						Dim newQueryCriteria1 As DataQueryCriteria = m_DataQuery.NewQueryCriteria
						newQueryCriteria1.colname = "Current_Inventory_DT"
						newQueryCriteria1.value = CDate(StartValue)
						newQueryCriteria1.op = DataqueryOps._Equals
						newQueryCriteria1.TruncDate = TruncDateField
						newQueryCriteria1.DataType = "DateTime"
					End If
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Forces TruncDate to True, unlike SetWhere_Current_Inventory_DT_Equals.
	''' </summary>
	Public Sub SetWhere_Current_Inventory_DT_DateTrunc(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If ((value.Trim <> String.Empty) _
			AndAlso IsDate(value)) Then
				' The conversion and DataType match SetWhere_Current_Inventory_DT_Equals. What
				' this adds is an explicit TruncDate of True on the criteria object.
				Dim newQueryCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
				newQueryCriteria.colname = "Current_Inventory_DT"
				newQueryCriteria.value = CDate(value)
				newQueryCriteria.op = DataqueryOps._Equals
				newQueryCriteria.TruncDate = True
				newQueryCriteria.DataType = "DateTime"
			End If
		End If
	End Sub

	''' <summary>
	''' Takes a Date with no validation, so an unassigned argument is still added.
	''' </summary>
	Public Sub SetWhere_Current_Inventory_DT_GreaterThan(ByVal value As Date)
		m_DataQuery.AddCriteria("Current_Inventory_DT",value,"DateTime",DataqueryOps.GREATERTHAN)
	End Sub

	Public Sub SetWhere_Current_Inventory_DT_LessThan(ByVal value As Date)
		' The Date goes through unchanged with LESSTHAN, and no parsing or TruncDate argument is
		' involved.
		m_DataQuery.AddCriteria("Current_Inventory_DT",value,"DateTime",DataqueryOps.LESSTHAN)
	End Sub

	Public Sub SetWhere_Current_Inventory_DT_IsNull()
		' Each call adds one ISNULL condition on Current_Inventory_DT.
		m_DataQuery.AddCriteria("Current_Inventory_DT",String.Empty,"DateTime",DataqueryOps.ISNULL)
	End Sub

	Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				' Plain EQUALS without the trailing True. A name typed with trailing spaces is
				' sent with them.
				m_DataQuery.AddCriteria("Name_TX",value,"String",DataqueryOps._Equals)
			End If
		End If
	End Sub

	Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				' "blue" adds a CONTAINS criteria on Name_TX carrying "blue" and True.
				m_DataQuery.AddCriteria("Name_TX",value,"String",DataqueryOps.CONTAINS,True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("Name_TX",value,"String",DataqueryOps.Startswith,True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("Name_TX",value,"String",DataqueryOps.ENDSWITH,True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				' Builds the same criteria as SetWhere_Name_TX with the code "ENC".
				m_DataQuery.AddCriteria("Name_TX",value,"String",DataqueryOps._Equals,True)
			End If
		End If
	End Sub

	''' <summary>
	''' Same code table as SetWhere_Creat_BY.
	''' </summary>
	Public Sub SetWhere_Name_TX(ByVal value As String,ByVal QueryOption As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				' Trace: ("shirt", "C") matches the first test and adds CONTAINS with True.
				' ("shirt", Nothing) is treated as the empty code and adds EQUALS without True.
				If (QueryOption = "C") Then
					m_DataQuery.AddCriteria("Name_TX",value,"String",DataqueryOps.CONTAINS,True)
				Else
					If ((QueryOption = "E") _
					OrElse (QueryOption = String.Empty)) Then
						m_DataQuery.AddCriteria("Name_TX",value,"String",DataqueryOps._Equals)
					Else
						If (QueryOption = "SW") Then
							m_DataQuery.AddCriteria("Name_TX",value,"String",DataqueryOps.Startswith,True)
						Else
							If (QueryOption = "EW") Then
								m_DataQuery.AddCriteria("Name_TX",value,"String",DataqueryOps.ENDSWITH,True)
							Else
								If ((QueryOption = "ENC") _
								OrElse (QueryOption = String.Empty)) Then
									m_DataQuery.AddCriteria("Name_TX",value,"String",DataqueryOps._Equals,True)
								End If
							End If
						End If
					End If
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Each call adds one ISNULL condition on Name_TX.
	''' </summary>
	Public Sub SetWhere_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Name_TX",String.Empty,"String",DataqueryOps.ISNULL)
	End Sub

	Public Sub SetWhere_Style_TX_Equals(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				' Style_TX is compared as text. Any non-blank value, numeric-looking or not, is
				' sent as the caller's string.
				m_DataQuery.AddCriteria("Style_TX",value,"String",DataqueryOps._Equals)
			End If
		End If
	End Sub

	Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				' CONTAINS with the trailing True on Style_TX, and whitespace-only input adds
				' nothing.
				m_DataQuery.AddCriteria("Style_TX",value,"String",DataqueryOps.CONTAINS,True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("Style_TX",value,"String",DataqueryOps.Startswith,True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("Style_TX",value,"String",DataqueryOps.ENDSWITH,True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("Style_TX",value,"String",DataqueryOps._Equals,True)
			End If
		End If
	End Sub

	''' <summary>
	''' Uses the same code table as SetWhere_Creat_BY: C, E or empty, SW, EW and ENC. A Nothing or
	''' whitespace-only value stops before any code is looked at, so even a valid code adds nothing
	''' then.
	''' </summary>
	Public Sub SetWhere_Style_TX(ByVal value As String,ByVal QueryOption As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				If (QueryOption = "C") Then
					m_DataQuery.AddCriteria("Style_TX",value,"String",DataqueryOps.CONTAINS,True)
				Else
					If ((QueryOption = "E") _
					OrElse (QueryOption = String.Empty)) Then
						m_DataQuery.AddCriteria("Style_TX",value,"String",DataqueryOps._Equals)
					Else
						If (QueryOption = "SW") Then
							m_DataQuery.AddCriteria("Style_TX",value,"String",DataqueryOps.Startswith,True)
						Else
							If (QueryOption = "EW") Then
								m_DataQuery.AddCriteria("Style_TX",value,"String",DataqueryOps.ENDSWITH,True)
							Else
								If ((QueryOption = "ENC") _
								OrElse (QueryOption = String.Empty)) Then
									m_DataQuery.AddCriteria("Style_TX",value,"String",DataqueryOps._Equals,True)
								End If
							End If
						End If
					End If
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Each call adds one ISNULL condition on Style_TX.
	''' </summary>
	Public Sub SetWhere_Style_TX_IsNull()
		m_DataQuery.AddCriteria("Style_TX",String.Empty,"String",DataqueryOps.ISNULL)
	End Sub

	Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				' Size_TX is text, so "10" is matched as the string "10" with no IsNumeric check
				' and no zero-skip.
				m_DataQuery.AddCriteria("Size_TX",value,"String",DataqueryOps._Equals)
			End If
		End If
	End Sub

	Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("Size_TX",value,"String",DataqueryOps.CONTAINS,True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				' "X" as a prefix adds a Startswith criteria with True, which can take in every
				' size beginning with that text.
				m_DataQuery.AddCriteria("Size_TX",value,"String",DataqueryOps.Startswith,True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("Size_TX",value,"String",DataqueryOps.ENDSWITH,True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("Size_TX",value,"String",DataqueryOps._Equals,True)
			End If
		End If
	End Sub

	''' <summary>
	''' Uses the same code table as SetWhere_Creat_BY. ("M", "EW") adds ENDSWITH with True on
	''' Size_TX, and ("M", "ew") adds nothing.
	''' </summary>
	Public Sub SetWhere_Size_TX(ByVal value As String,ByVal QueryOption As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				If (QueryOption = "C") Then
					m_DataQuery.AddCriteria("Size_TX",value,"String",DataqueryOps.CONTAINS,True)
				Else
					If ((QueryOption = "E") _
					OrElse (QueryOption = String.Empty)) Then
						m_DataQuery.AddCriteria("Size_TX",value,"String",DataqueryOps._Equals)
					Else
						If (QueryOption = "SW") Then
							m_DataQuery.AddCriteria("Size_TX",value,"String",DataqueryOps.Startswith,True)
						Else
							If (QueryOption = "EW") Then
								m_DataQuery.AddCriteria("Size_TX",value,"String",DataqueryOps.ENDSWITH,True)
							Else
								If ((QueryOption = "ENC") _
								OrElse (QueryOption = String.Empty)) Then
									m_DataQuery.AddCriteria("Size_TX",value,"String",DataqueryOps._Equals,True)
								End If
							End If
						End If
					End If
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Each call adds one ISNULL condition on Size_TX.
	''' </summary>
	Public Sub SetWhere_Size_TX_IsNull()
		m_DataQuery.AddCriteria("Size_TX",String.Empty,"String",DataqueryOps.ISNULL)
	End Sub

	''' <summary>
	''' Color_ID is handled as text despite its _ID suffix. There is no IsNumeric check and no
	''' zero-skip, and the partial-match forms are available.
	''' </summary>
	Public Sub SetWhere_Color_ID_Equals(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				' "0" is non-blank, so it goes in as the string "0", whereas the Decimal Equals
				' setters such as Location_ID skip it.
				m_DataQuery.AddCriteria("Color_ID",value,"String",DataqueryOps._Equals)
			End If
		End If
	End Sub

	Public Sub SetWhere_Color_ID_Contains(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				' CONTAINS with True on the text column Color_ID; "01" would match any stored
				' value containing those two characters.
				m_DataQuery.AddCriteria("Color_ID",value,"String",DataqueryOps.CONTAINS,True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Color_ID_StartsWith(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("Color_ID",value,"String",DataqueryOps.Startswith,True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Color_ID_EndsWith(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("Color_ID",value,"String",DataqueryOps.ENDSWITH,True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Color_ID_EqualsNoCase(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("Color_ID",value,"String",DataqueryOps._Equals,True)
			End If
		End If
	End Sub

	''' <summary>
	''' Same code table as SetWhere_Creat_BY, applied to the text column Color_ID.
	''' </summary>
	Public Sub SetWhere_Color_ID(ByVal value As String,ByVal QueryOption As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				' Trace: ("RED", "SW") misses C and E, then adds Startswith with True on Color_ID.
				If (QueryOption = "C") Then
					m_DataQuery.AddCriteria("Color_ID",value,"String",DataqueryOps.CONTAINS,True)
				Else
					If ((QueryOption = "E") _
					OrElse (QueryOption = String.Empty)) Then
						m_DataQuery.AddCriteria("Color_ID",value,"String",DataqueryOps._Equals)
					Else
						If (QueryOption = "SW") Then
							m_DataQuery.AddCriteria("Color_ID",value,"String",DataqueryOps.Startswith,True)
						Else
							If (QueryOption = "EW") Then
								m_DataQuery.AddCriteria("Color_ID",value,"String",DataqueryOps.ENDSWITH,True)
							Else
								If ((QueryOption = "ENC") _
								OrElse (QueryOption = String.Empty)) Then
									m_DataQuery.AddCriteria("Color_ID",value,"String",DataqueryOps._Equals,True)
								End If
							End If
						End If
					End If
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Each call adds one ISNULL condition on Color_ID.
	''' </summary>
	Public Sub SetWhere_Color_ID_IsNull()
		m_DataQuery.AddCriteria("Color_ID",String.Empty,"String",DataqueryOps.ISNULL)
	End Sub

	''' <summary>
	''' Updated_YN is treated as free text, like Activ_YN. Any non-blank value is passed through as
	''' given.
	''' </summary>
	Public Sub SetWhere_Updated_YN_Equals(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				' Plain EQUALS on Updated_YN without the trailing True. "N" and "n" reach
				' AddCriteria as different values.
				m_DataQuery.AddCriteria("Updated_YN",value,"String",DataqueryOps._Equals)
			End If
		End If
	End Sub

	Public Sub SetWhere_Updated_YN_Contains(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("Updated_YN",value,"String",DataqueryOps.CONTAINS,True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Updated_YN_StartsWith(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("Updated_YN",value,"String",DataqueryOps.Startswith,True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Updated_YN_EndsWith(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("Updated_YN",value,"String",DataqueryOps.ENDSWITH,True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Updated_YN_EqualsNoCase(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				' Builds the same criteria as SetWhere_Updated_YN with the code "ENC".
				m_DataQuery.AddCriteria("Updated_YN",value,"String",DataqueryOps._Equals,True)
			End If
		End If
	End Sub

	''' <summary>
	''' Uses the same code table as SetWhere_Creat_BY. A blank value adds nothing whatever the code,
	''' and an unknown code adds nothing whatever the value.
	''' </summary>
	Public Sub SetWhere_Updated_YN(ByVal value As String,ByVal QueryOption As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				If (QueryOption = "C") Then
					m_DataQuery.AddCriteria("Updated_YN",value,"String",DataqueryOps.CONTAINS,True)
				Else
					If ((QueryOption = "E") _
					OrElse (QueryOption = String.Empty)) Then
						m_DataQuery.AddCriteria("Updated_YN",value,"String",DataqueryOps._Equals)
					Else
						If (QueryOption = "SW") Then
							m_DataQuery.AddCriteria("Updated_YN",value,"String",DataqueryOps.Startswith,True)
						Else
							If (QueryOption = "EW") Then
								m_DataQuery.AddCriteria("Updated_YN",value,"String",DataqueryOps.ENDSWITH,True)
							Else
								If ((QueryOption = "ENC") _
								OrElse (QueryOption = String.Empty)) Then
									m_DataQuery.AddCriteria("Updated_YN",value,"String",DataqueryOps._Equals,True)
								End If
							End If
						End If
					End If
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Each call adds one ISNULL condition on Updated_YN.
	''' </summary>
	Public Sub SetWhere_Updated_YN_IsNull()
		m_DataQuery.AddCriteria("Updated_YN",String.Empty,"String",DataqueryOps.ISNULL)
	End Sub

	''' <summary>
	''' Same zero-skip and Decimal range rules as the other Decimal Equals setters.
	''' </summary>
	Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If ((value.Trim <> String.Empty) _
			AndAlso (IsNumeric(value) AndAlso (CDbl(value) <> 0))) Then
				' "250" becomes the Decimal 250 and Mfg_ID = 250 is added, while "0" never reaches
				' this call.
				m_DataQuery.AddCriteria("Mfg_ID",CDec(value),"Decimal",DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' No zero test: "0" is accepted and passed as a string bound with the "Decimal" type name.
	''' </summary>
	Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If ((value.Trim <> String.Empty) _
			AndAlso IsNumeric(value)) Then
				m_DataQuery.AddCriteria("Mfg_ID",value,"Decimal",DataqueryOps.GREATERTHAN)
			End If
		End If
	End Sub

	''' <summary>
	''' Each call adds one ISNULL condition on Mfg_ID.
	''' </summary>
	Public Sub SetWhere_Mfg_ID_IsNull()
		m_DataQuery.AddCriteria("Mfg_ID",String.Empty,"Decimal",DataqueryOps.ISNULL)
	End Sub

	Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				' Vendor names are compared as given, untrimmed and without the trailing True.
				m_DataQuery.AddCriteria("Vendor_Name_TX",value,"String",DataqueryOps._Equals)
			End If
		End If
	End Sub

	Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				' A fragment such as "supply" adds a CONTAINS criteria with True on
				' Vendor_Name_TX.
				m_DataQuery.AddCriteria("Vendor_Name_TX",value,"String",DataqueryOps.CONTAINS,True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("Vendor_Name_TX",value,"String",DataqueryOps.Startswith,True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("Vendor_Name_TX",value,"String",DataqueryOps.ENDSWITH,True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("Vendor_Name_TX",value,"String",DataqueryOps._Equals,True)
			End If
		End If
	End Sub

	''' <summary>
	''' Same code table as SetWhere_Creat_BY.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX(ByVal value As String,ByVal QueryOption As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				' Trace: ("Acme", "E") fails the C test and matches E, so EQUALS without True is
				' added. ("Acme", "ENC") gets through to the last test and adds EQUALS with True.
				If (QueryOption = "C") Then
					m_DataQuery.AddCriteria("Vendor_Name_TX",value,"String",DataqueryOps.CONTAINS,True)
				Else
					If ((QueryOption = "E") _
					OrElse (QueryOption = String.Empty)) Then
						m_DataQuery.AddCriteria("Vendor_Name_TX",value,"String",DataqueryOps._Equals)
					Else
						If (QueryOption = "SW") Then
							m_DataQuery.AddCriteria("Vendor_Name_TX",value,"String",DataqueryOps.Startswith,True)
						Else
							If (QueryOption = "EW") Then
								m_DataQuery.AddCriteria("Vendor_Name_TX",value,"String",DataqueryOps.ENDSWITH,True)
							Else
								If ((QueryOption = "ENC") _
								OrElse (QueryOption = String.Empty)) Then
									m_DataQuery.AddCriteria("Vendor_Name_TX",value,"String",DataqueryOps._Equals,True)
								End If
							End If
						End If
					End If
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Each call adds one ISNULL condition on Vendor_Name_TX.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Vendor_Name_TX",String.Empty,"String",DataqueryOps.ISNULL)
	End Sub

	Public Sub SetWhere_Color_Name_TX_Equals(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				' Color_Name_TX holds text, unlike nothing in the Decimal group; any non-blank
				' string is sent as typed.
				m_DataQuery.AddCriteria("Color_Name_TX",value,"String",DataqueryOps._Equals)
			End If
		End If
	End Sub

	Public Sub SetWhere_Color_Name_TX_Contains(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("Color_Name_TX",value,"String",DataqueryOps.CONTAINS,True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Color_Name_TX_StartsWith(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("Color_Name_TX",value,"String",DataqueryOps.Startswith,True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Color_Name_TX_EndsWith(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("Color_Name_TX",value,"String",DataqueryOps.ENDSWITH,True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Color_Name_TX_EqualsNoCase(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("Color_Name_TX",value,"String",DataqueryOps._Equals,True)
			End If
		End If
	End Sub

	''' <summary>
	''' Uses the same code table as SetWhere_Creat_BY. With value "Navy", "C" adds CONTAINS, "E" or
	''' empty adds plain EQUALS, and "SW", "EW" and "ENC" add their forms with True.
	''' </summary>
	Public Sub SetWhere_Color_Name_TX(ByVal value As String,ByVal QueryOption As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				If (QueryOption = "C") Then
					m_DataQuery.AddCriteria("Color_Name_TX",value,"String",DataqueryOps.CONTAINS,True)
				Else
					If ((QueryOption = "E") _
					OrElse (QueryOption = String.Empty)) Then
						m_DataQuery.AddCriteria("Color_Name_TX",value,"String",DataqueryOps._Equals)
					Else
						If (QueryOption = "SW") Then
							m_DataQuery.AddCriteria("Color_Name_TX",value,"String",DataqueryOps.Startswith,True)
						Else
							If (QueryOption = "EW") Then
								m_DataQuery.AddCriteria("Color_Name_TX",value,"String",DataqueryOps.ENDSWITH,True)
							Else
								If ((QueryOption = "ENC") _
								OrElse (QueryOption = String.Empty)) Then
									m_DataQuery.AddCriteria("Color_Name_TX",value,"String",DataqueryOps._Equals,True)
								End If
							End If
						End If
					End If
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Each call adds one ISNULL condition on Color_Name_TX.
	''' </summary>
	Public Sub SetWhere_Color_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Color_Name_TX",String.Empty,"String",DataqueryOps.ISNULL)
	End Sub

	Public Sub SetWhere_ItemNum_Equals(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				' "00123" keeps its leading zeros because the value stays a string. The numeric
				' Item_ID path would turn it into 123 through CDec.
				m_DataQuery.AddCriteria("ItemNum",value,"String",DataqueryOps._Equals)
			End If
		End If
	End Sub

	Public Sub SetWhere_ItemNum_Contains(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				' CONTAINS with True, so part of an item number, such as "123", can be searched,
				' which the Decimal Item_ID setters cannot do.
				m_DataQuery.AddCriteria("ItemNum",value,"String",DataqueryOps.CONTAINS,True)
			End If
		End If
	End Sub

	Public Sub SetWhere_ItemNum_StartsWith(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("ItemNum",value,"String",DataqueryOps.Startswith,True)
			End If
		End If
	End Sub

	Public Sub SetWhere_ItemNum_EndsWith(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("ItemNum",value,"String",DataqueryOps.ENDSWITH,True)
			End If
		End If
	End Sub

	Public Sub SetWhere_ItemNum_EqualsNoCase(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("ItemNum",value,"String",DataqueryOps._Equals,True)
			End If
		End If
	End Sub

	''' <summary>
	''' Same code table as SetWhere_Creat_BY. ItemNum is text, so partial matches on item numbers
	''' are possible here but not on Item_ID.
	''' </summary>
	Public Sub SetWhere_ItemNum(ByVal value As String,ByVal QueryOption As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				' Trace: ("A1", "SW") adds Startswith with True on ItemNum. ("A1", "SWX") matches
				' no code and adds nothing.
				If (QueryOption = "C") Then
					m_DataQuery.AddCriteria("ItemNum",value,"String",DataqueryOps.CONTAINS,True)
				Else
					If ((QueryOption = "E") _
					OrElse (QueryOption = String.Empty)) Then
						m_DataQuery.AddCriteria("ItemNum",value,"String",DataqueryOps._Equals)
					Else
						If (QueryOption = "SW") Then
							m_DataQuery.AddCriteria("ItemNum",value,"String",DataqueryOps.Startswith,True)
						Else
							If (QueryOption = "EW") Then
								m_DataQuery.AddCriteria("ItemNum",value,"String",DataqueryOps.ENDSWITH,True)
							Else
								If ((QueryOption = "ENC") _
								OrElse (QueryOption = String.Empty)) Then
									m_DataQuery.AddCriteria("ItemNum",value,"String",DataqueryOps._Equals,True)
								End If
							End If
						End If
					End If
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Each call adds one ISNULL condition on ItemNum.
	''' </summary>
	Public Sub SetWhere_ItemNum_IsNull()
		m_DataQuery.AddCriteria("ItemNum",String.Empty,"String",DataqueryOps.ISNULL)
	End Sub

	''' <summary>
	''' Ref_Unit_CD is Decimal despite its _CD suffix. The zero-skip and Decimal range rules apply,
	''' so "0" adds no filter.
	''' </summary>
	Public Sub SetWhere_Ref_Unit_CD_Equals(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If ((value.Trim <> String.Empty) _
			AndAlso (IsNumeric(value) AndAlso (CDbl(value) <> 0))) Then
				' "3" becomes the Decimal 3 and Ref_Unit_CD = 3 is added, while "EA" fails
				' IsNumeric and adds nothing.
				m_DataQuery.AddCriteria("Ref_Unit_CD",CDec(value),"Decimal",DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' "0" is accepted here as a bound, passed as a string with the "Decimal" type name.
	''' </summary>
	Public Sub SetWhere_Ref_Unit_CD_GreaterThan(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If ((value.Trim <> String.Empty) _
			AndAlso IsNumeric(value)) Then
				m_DataQuery.AddCriteria("Ref_Unit_CD",value,"Decimal",DataqueryOps.GREATERTHAN)
			End If
		End If
	End Sub

	''' <summary>
	''' Each call adds one ISNULL condition on Ref_Unit_CD.
	''' </summary>
	Public Sub SetWhere_Ref_Unit_CD_IsNull()
		m_DataQuery.AddCriteria("Ref_Unit_CD",String.Empty,"Decimal",DataqueryOps.ISNULL)
	End Sub

	''' <summary>
	''' Local_Inventory_Count_Dtl_ID is text, unlike Inventory_Count_Dtl_ID, which takes the Decimal
	''' path. The zero-skip does not apply, so "0" becomes an Equals filter.
	''' </summary>
	Public Sub SetWhere_Local_Inventory_Count_Dtl_ID_Equals(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("Local_Inventory_Count_Dtl_ID",value,"String",DataqueryOps._Equals)
			End If
		End If
	End Sub

	Public Sub SetWhere_Local_Inventory_Count_Dtl_ID_Contains(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				' CONTAINS with True on Local_Inventory_Count_Dtl_ID, possible only because this
				' column goes through the String path.
				m_DataQuery.AddCriteria("Local_Inventory_Count_Dtl_ID",value,"String",DataqueryOps.CONTAINS,True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Local_Inventory_Count_Dtl_ID_StartsWith(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("Local_Inventory_Count_Dtl_ID",value,"String",DataqueryOps.Startswith,True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Local_Inventory_Count_Dtl_ID_EndsWith(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("Local_Inventory_Count_Dtl_ID",value,"String",DataqueryOps.ENDSWITH,True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Local_Inventory_Count_Dtl_ID_EqualsNoCase(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				' Builds the same criteria as SetWhere_Local_Inventory_Count_Dtl_ID with the code
				' "ENC".
				m_DataQuery.AddCriteria("Local_Inventory_Count_Dtl_ID",value,"String",DataqueryOps._Equals,True)
			End If
		End If
	End Sub

	''' <summary>
	''' Same code table as SetWhere_Creat_BY. Because the column is text, partial matches such as SW
	''' work on it.
	''' </summary>
	Public Sub SetWhere_Local_Inventory_Count_Dtl_ID(ByVal value As String,ByVal QueryOption As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				' Trace: ("5", "C") adds CONTAINS with True, so "5", "15" and "50" could all
				' match, unlike an Equals on the Decimal Inventory_Count_Dtl_ID.
				If (QueryOption = "C") Then
					m_DataQuery.AddCriteria("Local_Inventory_Count_Dtl_ID",value,"String",DataqueryOps.CONTAINS,True)
				Else
					If ((QueryOption = "E") _
					OrElse (QueryOption = String.Empty)) Then
						m_DataQuery.AddCriteria("Local_Inventory_Count_Dtl_ID",value,"String",DataqueryOps._Equals)
					Else
						If (QueryOption = "SW") Then
							m_DataQuery.AddCriteria("Local_Inventory_Count_Dtl_ID",value,"String",DataqueryOps.Startswith,True)
						Else
							If (QueryOption = "EW") Then
								m_DataQuery.AddCriteria("Local_Inventory_Count_Dtl_ID",value,"String",DataqueryOps.ENDSWITH,True)
							Else
								If ((QueryOption = "ENC") _
								OrElse (QueryOption = String.Empty)) Then
									m_DataQuery.AddCriteria("Local_Inventory_Count_Dtl_ID",value,"String",DataqueryOps._Equals,True)
								End If
							End If
						End If
					End If
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Each call adds one ISNULL condition on Local_Inventory_Count_Dtl_ID.
	''' </summary>
	Public Sub SetWhere_Local_Inventory_Count_Dtl_ID_IsNull()
		m_DataQuery.AddCriteria("Local_Inventory_Count_Dtl_ID",String.Empty,"String",DataqueryOps.ISNULL)
	End Sub

	''' <summary>
	''' Local_Inventory_Count_ID is text, unlike Inventory_Count_ID. "0" is passed as an Equals
	''' value rather than skipped.
	''' </summary>
	Public Sub SetWhere_Local_Inventory_Count_ID_Equals(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("Local_Inventory_Count_ID",value,"String",DataqueryOps._Equals)
			End If
		End If
	End Sub

	Public Sub SetWhere_Local_Inventory_Count_ID_Contains(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				' CONTAINS with True on Local_Inventory_Count_ID, available because the column is
				' text.
				m_DataQuery.AddCriteria("Local_Inventory_Count_ID",value,"String",DataqueryOps.CONTAINS,True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Local_Inventory_Count_ID_StartsWith(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("Local_Inventory_Count_ID",value,"String",DataqueryOps.Startswith,True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Local_Inventory_Count_ID_EndsWith(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				m_DataQuery.AddCriteria("Local_Inventory_Count_ID",value,"String",DataqueryOps.ENDSWITH,True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Local_Inventory_Count_ID_EqualsNoCase(ByVal value As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				' Builds the same criteria as SetWhere_Local_Inventory_Count_ID with the code
				' "ENC".
				m_DataQuery.AddCriteria("Local_Inventory_Count_ID",value,"String",DataqueryOps._Equals,True)
			End If
		End If
	End Sub

	''' <summary>
	''' Same code table as SetWhere_Creat_BY, applied to the text column Local_Inventory_Count_ID.
	''' </summary>
	Public Sub SetWhere_Local_Inventory_Count_ID(ByVal value As String,ByVal QueryOption As String)
		If (Not (value) Is Nothing) Then
			If (value.Trim <> String.Empty) Then
				' Trace: ("7", "EW") misses C, E, empty and SW, then adds ENDSWITH with True.
				' ("7", "") adds plain EQUALS.
				If (QueryOption = "C") Then
					m_DataQuery.AddCriteria("Local_Inventory_Count_ID",value,"String",DataqueryOps.CONTAINS,True)
				Else
					If ((QueryOption = "E") _
					OrElse (QueryOption = String.Empty)) Then
						m_DataQuery.AddCriteria("Local_Inventory_Count_ID",value,"String",DataqueryOps._Equals)
					Else
						If (QueryOption = "SW") Then
							m_DataQuery.AddCriteria("Local_Inventory_Count_ID",value,"String",DataqueryOps.Startswith,True)
						Else
							If (QueryOption = "EW") Then
								m_DataQuery.AddCriteria("Local_Inventory_Count_ID",value,"String",DataqueryOps.ENDSWITH,True)
							Else
								If ((QueryOption = "ENC") _
								OrElse (QueryOption = String.Empty)) Then
									m_DataQuery.AddCriteria("Local_Inventory_Count_ID",value,"String",DataqueryOps._Equals,True)
								End If
							End If
						End If
					End If
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Each call adds one ISNULL condition on Local_Inventory_Count_ID.
	''' </summary>
	Public Sub SetWhere_Local_Inventory_Count_ID_IsNull()
		m_DataQuery.AddCriteria("Local_Inventory_Count_ID",String.Empty,"String",DataqueryOps.ISNULL)
	End Sub

End Class
