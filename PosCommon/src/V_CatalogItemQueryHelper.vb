' Builds filter conditions for catalog item queries from caller-supplied strings and dates,
' writing each one into the inherited m_DataQuery. Each column has a family of methods chosen by
' its type name. "Decimal" ID columns get Equals, GreaterThan, IN lists and null tests. "String"
' columns get Equals, Contains, StartsWith, EndsWith, EqualsNoCase, a code-driven dispatcher, IN
' lists and null tests. "DateTime" columns get Equals, Range, DateTrunc, GreaterThan, LessThan and
' null tests. Blank, non-numeric or non-date input returns quietly without a condition, so callers
' can pass raw form input straight through and chain calls.
Imports Newtonsoft.Json
Imports GalriVik

''' <summary>
''' Holds no state of its own: every method reads or writes the m_DataQuery field from
''' GalriVik.BaseQueryHelper, so the families for each column are independent copies. A new column
''' is added by copying the family whose type name ("Decimal", "String" or "DateTime") matches it.
''' </summary>
Public Class V_CatalogItemQueryHelper
	Inherits GalriVik.BaseQueryHelper

	''' <summary>
	''' values must not be Nothing, because Count is read before anything else, and an empty list
	''' adds nothing. Entries that fail IsNumeric are dropped without notice, and the rest are
	''' joined with ", ". For example, {"5", "x", "12"} gives "5, 12". If every entry is dropped,
	''' NamedSubQuery receives NULL, which matches no row.
	''' </summary>
	Public Sub SetWhere_Item_ID_IN_List2(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim Criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			Criteria.colname = "Item_ID"
			Criteria.op = DataqueryOps.InQuery
			Dim InList As String = String.Empty
			For Each value As String In values
				' IsNumeric follows the current culture and tolerates surrounding spaces, so " 12
				' " is kept here and normalized by the conversion below.
				If Not IsNumeric(value) Then Continue For
				If InList <> String.Empty Then
					InList += ", "
				End If
				' Converting through CDec and formatting with InvariantCulture rewrites each kept
				' entry canonically, so "007" becomes "7" and the decimal separator is "."
				' whatever the thread culture is.
				InList += CDec(value).ToString(Globalization.CultureInfo.InvariantCulture)
			Next
			If InList = String.Empty Then InList = "NULL"
			' Unlike SetWhere_Item_ID_IN_List, which hands the raw strings over in StaticInValues,
			' this variant stores the already-joined text in NamedSubQuery.
			Criteria.NamedSubQuery = InList
		End If
	End Sub
	''' <summary>
	''' Blank, non-numeric and zero inputs add nothing, so "0" or "0.00" acts as "no filter"; any
	''' other number is converted to Decimal before AddCriteria, for example "42" becomes 42D with
	''' the _Equals operator.
	''' </summary>
	Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
		If value Is Nothing Then Return
		' Trim is used only for the emptiness test: "   " is rejected, but " 42 " continues
		' untrimmed, and IsNumeric accepts it.
		If String.IsNullOrEmpty(value.Trim) Then Return
		If IsNumeric(value) = False Then Return
		' CDbl serves only the zero test; the value passed on is converted separately with CDec on
		' the next line.
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	''' <summary>
	''' Differs from the Equals form in two ways: zero is not skipped, so "0" still adds an Item_ID
	''' greater-than condition; and the original string, not a converted Decimal, is passed to
	''' AddCriteria with the type name "Decimal".
	''' </summary>
	Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	''' <summary>
	''' values must not be Nothing, because Count is read first, and an empty list does nothing.
	''' Entries are neither checked with IsNumeric nor converted, so "x" reaches StaticInValues
	''' unchanged, unlike the filtering done by SetWhere_Item_ID_IN_List2.
	''' </summary>
	Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim Criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			Criteria.colname = "Item_ID"
			Criteria.op = DataqueryOps.InQuery
			Criteria.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Takes no input, so nothing can make it skip; each call issues its own AddCriteria with an
	''' empty value and the IsNull operator.
	''' </summary>
	Public Sub SetWhere_Item_ID_IsNull()
		m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Item_ID_IsNotNull()
		m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' String-column pattern: Nothing and whitespace-only input are rejected, but the value is
	''' otherwise passed untrimmed, so " Soup" is compared with its leading space kept.
	''' </summary>
	Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		' Calls AddCriteria with four arguments. EqualsNoCase below differs only by the trailing
		' True, the same flag that Contains, StartsWith and EndsWith pass.
		m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
	End Sub
	Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
	End Sub
	Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
	End Sub
	Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
	End Sub
	''' <summary>
	''' Maps the codes "C", "E", "SW", "EW" and "ENC" to the same calls the dedicated Name_TX
	''' methods make. An empty code selects plain equality, and so does Nothing, because VB string
	''' comparison treats Nothing as equal to String.Empty. Any unlisted code, such as "X", adds no
	''' condition.
	''' </summary>
	Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		Select Case QueryOption
			' For example, ("Soup", "C") reaches this branch and adds a Contains condition with
			' the True flag, the same call SetWhere_Name_TX_Contains makes.
			Case "C" : m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty : m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
			Case "SW" : m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
			Case "EW" : m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty : m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	''' <summary>
	''' Same rules as the other IN-list methods: a Nothing list fails on Count, an empty list does
	''' nothing, and entries pass unchecked into StaticInValues.
	''' </summary>
	Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim Criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			Criteria.colname = "Name_TX"
			Criteria.op = DataqueryOps.InQuery
			Criteria.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Ingredients_TX repeats the Name_TX pattern: blank input is skipped, the value stays
	''' untrimmed, and the type name is "String".
	''' </summary>
	Public Sub SetWhere_Ingredients_TX_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals)
	End Sub
	Public Sub SetWhere_Ingredients_TX_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.Contains, True)
	End Sub
	Public Sub SetWhere_Ingredients_TX_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.StartsWith, True)
	End Sub
	Public Sub SetWhere_Ingredients_TX_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	Public Sub SetWhere_Ingredients_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals, True)
	End Sub
	''' <summary>
	''' With ("milk", "EW") this adds an EndsWith condition on Ingredients_TX with the True flag;
	''' with ("milk", "") it adds a four-argument _Equals call.
	''' </summary>
	Public Sub SetWhere_Ingredients_TX(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		Select Case QueryOption
			Case "C" : m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty : m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals)
			Case "SW" : m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.StartsWith, True)
			Case "EW" : m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty : m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	''' <summary>
	''' Builds the criteria object from DataQuery.NewQueryCriteria and fills column, operator and
	''' the caller's list as given.
	''' </summary>
	Public Sub SetWhere_Ingredients_TX_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim Criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			Criteria.colname = "Ingredients_TX"
			Criteria.op = DataqueryOps.InQuery
			Criteria.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Ingredients_TX_IsNull()
		m_DataQuery.AddCriteria("Ingredients_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Ingredients_TX_IsNotNull()
		m_DataQuery.AddCriteria("Ingredients_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' No_Name_Overwrite_YN is typed "String", so every comparison here is a text comparison; the
	''' value gets only the blank check, nothing restricts it to particular letters.
	''' </summary>
	Public Sub SetWhere_No_Name_Overwrite_YN_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps._Equals)
	End Sub
	Public Sub SetWhere_No_Name_Overwrite_YN_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps.Contains, True)
	End Sub
	Public Sub SetWhere_No_Name_Overwrite_YN_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps.StartsWith, True)
	End Sub
	Public Sub SetWhere_No_Name_Overwrite_YN_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	Public Sub SetWhere_No_Name_Overwrite_YN_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps._Equals, True)
	End Sub
	''' <summary>
	''' Same dispatch table as the other string columns: an empty or Nothing code gives plain
	''' equality, and an unlisted code adds nothing.
	''' </summary>
	Public Sub SetWhere_No_Name_Overwrite_YN(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		Select Case QueryOption
			Case "C" : m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty : m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps._Equals)
			Case "SW" : m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps.StartsWith, True)
			Case "EW" : m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty : m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	Public Sub SetWhere_No_Name_Overwrite_YN_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim Criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			Criteria.colname = "No_Name_Overwrite_YN"
			Criteria.op = DataqueryOps.InQuery
			Criteria.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Adds its null test each time it is called, because there is no input to validate.
	''' </summary>
	Public Sub SetWhere_No_Name_Overwrite_YN_IsNull()
		m_DataQuery.AddCriteria("No_Name_Overwrite_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_No_Name_Overwrite_YN_IsNotNull()
		m_DataQuery.AddCriteria("No_Name_Overwrite_YN", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' IsDate and CDate both parse with the current culture, so the same text can yield a different
	''' DateTime, or be rejected, under different regional settings. This path passes the full
	''' DateTime and sets no TruncDate.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		If IsDate(value) = False Then Return
		m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
	End Sub
	''' <summary>
	''' Convenience overload that always asks for truncation by passing True.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		SetWhere_Mod_DT_Range(StartValue, EndValue, True)
	End Sub
	''' <summary>
	''' StartValue is required and must pass IsDate; EndValue is optional. If EndValue is Nothing or
	''' not a date, IsDate returns False and the single-value branch is used, so a start alone
	''' filters on that one value.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		If StartValue Is Nothing Then Return
		If String.IsNullOrEmpty(StartValue.Trim) Then Return
		' Both dates valid: one Between criterion carries both bounds, and TruncDate carries the
		' caller's choice.
		If IsDate(StartValue) AndAlso IsDate(EndValue) Then
			' Criteria objects come from m_DataQuery.NewQueryCriteria and are configured by
			' setting their fields after creation, rather than through AddCriteria.
			Dim loQuery = m_DataQuery.NewQueryCriteria
			loQuery.colname = "Mod_DT"
			loQuery.value = CDate(StartValue)
			loQuery.Endvalue = CDate(EndValue)
			loQuery.op = DataqueryOps.Between
			loQuery.TruncDate = TruncDateField
		ElseIf IsDate(StartValue) Then
			' Only the start is a date: equality on that value, with DataType set explicitly to
			' "DateTime".
			Dim loQuery = m_DataQuery.NewQueryCriteria
			loQuery.colname = "Mod_DT"
			loQuery.value = CDate(StartValue)
			loQuery.op = DataqueryOps._Equals
			loQuery.TruncDate = TruncDateField
			loQuery.DataType = "DateTime"
		End If
	End Sub
	''' <summary>
	''' Equivalent to SetWhere_Mod_DT_Range with only a start value and TruncDateField True: one
	''' _Equals criterion with TruncDate on.
	''' </summary>
	Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		If IsDate(value) = False Then Return
		Dim loQuery = m_DataQuery.NewQueryCriteria
		loQuery.colname = "Mod_DT"
		loQuery.value = CDate(value)
		loQuery.op = DataqueryOps._Equals
		loQuery.TruncDate = True
		loQuery.DataType = "DateTime"
	End Sub
	''' <summary>
	''' Takes a typed DateTime, so there is no parsing or skip path; any value, including
	''' DateTime.MinValue, adds the greater-than condition.
	''' </summary>
	Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub
	''' <summary>
	''' Same as GreaterThan with the LessThan operator; pairing the two gives an open range whose
	''' bounds are compared with the full DateTime and no truncation.
	''' </summary>
	Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
	End Sub
	''' <summary>
	''' Passes String.Empty as the value while still naming "DateTime" as the type; the operator is
	''' IsNull.
	''' </summary>
	Public Sub SetWhere_Mod_DT_IsNull()
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Mod_DT_IsNotNull()
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Mod_BY follows the string-column pattern: the blank check only, the value untrimmed, no
	''' other validation.
	''' </summary>
	Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
	End Sub
	Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
	End Sub
	Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
	End Sub
	Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
	End Sub
	''' <summary>
	''' The code table matches the other dispatchers, so ("abc", "SW") adds a StartsWith condition
	''' on Mod_BY with the True flag.
	''' </summary>
	Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		Select Case QueryOption
			Case "C" : m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty : m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
			Case "SW" : m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
			Case "EW" : m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty : m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	''' <summary>
	''' A Nothing list throws on Count; otherwise the strings go into StaticInValues without checks.
	''' </summary>
	Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim Criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			Criteria.colname = "Mod_BY"
			Criteria.op = DataqueryOps.InQuery
			Criteria.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Mod_BY_IsNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Mod_BY_IsNotNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Activ_YN is typed "String", so Contains and the other text operators are offered for it as
	''' for any text column.
	''' </summary>
	Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
	End Sub
	Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
	End Sub
	Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
	End Sub
	Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
	End Sub
	''' <summary>
	''' Same dispatch table: an empty or Nothing code gives plain equality, and any other unlisted
	''' code adds nothing.
	''' </summary>
	Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		Select Case QueryOption
			Case "C" : m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty : m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
			Case "SW" : m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
			Case "EW" : m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty : m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim Criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			Criteria.colname = "Activ_YN"
			Criteria.op = DataqueryOps.InQuery
			Criteria.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Activ_YN_IsNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Activ_YN_IsNotNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Creat_BY repeats the Mod_BY family with the column name changed.
	''' </summary>
	Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
	End Sub
	Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
	End Sub
	Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
	End Sub
	Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
	End Sub
	''' <summary>
	''' With ("abc", "ENC") this adds _Equals with the True flag, the same call
	''' SetWhere_Creat_BY_EqualsNoCase makes.
	''' </summary>
	Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		Select Case QueryOption
			Case "C" : m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty : m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
			Case "SW" : m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
			Case "EW" : m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty : m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim Criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			Criteria.colname = "Creat_BY"
			Criteria.op = DataqueryOps.InQuery
			Criteria.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Creat_BY_IsNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Creat_BY_IsNotNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Mirrors SetWhere_Mod_DT_Equals: culture-dependent IsDate/CDate parsing, the full DateTime,
	''' and no truncation.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		If IsDate(value) = False Then Return
		m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
	End Sub
	''' <summary>
	''' Defaults truncation to True, so callers wanting a time-exact range must use the
	''' three-argument overload.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		SetWhere_Creat_DT_Range(StartValue, EndValue, True)
	End Sub
	''' <summary>
	''' If StartValue fails IsDate nothing is added, even when EndValue is a valid date; if both
	''' parse, Between is used; if only the start parses, equality is used.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		If StartValue Is Nothing Then Return
		If String.IsNullOrEmpty(StartValue.Trim) Then Return
		If IsDate(StartValue) AndAlso IsDate(EndValue) Then
			Dim loQuery = m_DataQuery.NewQueryCriteria
			loQuery.colname = "Creat_DT"
			loQuery.value = CDate(StartValue)
			' Between reads value as the lower bound and Endvalue as the upper; nothing here swaps
			' them when the end is earlier than the start.
			loQuery.Endvalue = CDate(EndValue)
			loQuery.op = DataqueryOps.Between
			loQuery.TruncDate = TruncDateField
		ElseIf IsDate(StartValue) Then
			Dim loQuery = m_DataQuery.NewQueryCriteria
			loQuery.colname = "Creat_DT"
			loQuery.value = CDate(StartValue)
			loQuery.op = DataqueryOps._Equals
			loQuery.TruncDate = TruncDateField
			loQuery.DataType = "DateTime"
		End If
	End Sub
	''' <summary>
	''' Same as calling the Range overload with a start only and truncation on; input failing IsDate
	''' is ignored.
	''' </summary>
	Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		If IsDate(value) = False Then Return
		Dim loQuery = m_DataQuery.NewQueryCriteria
		loQuery.colname = "Creat_DT"
		loQuery.value = CDate(value)
		loQuery.op = DataqueryOps._Equals
		loQuery.TruncDate = True
		loQuery.DataType = "DateTime"
	End Sub
	''' <summary>
	''' No validation path, so DateTime.MinValue or any other value becomes a condition.
	''' </summary>
	Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub
	Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
	End Sub
	''' <summary>
	''' Each call adds an IsNull condition on Creat_DT, with an empty value and the type name
	''' "DateTime".
	''' </summary>
	Public Sub SetWhere_Creat_DT_IsNull()
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Creat_DT_IsNotNull()
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' No_Ingredients_Overwrite_YN is typed "String" and follows the No_Name_Overwrite_YN family
	''' exactly.
	''' </summary>
	Public Sub SetWhere_No_Ingredients_Overwrite_YN_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", DataqueryOps._Equals)
	End Sub
	Public Sub SetWhere_No_Ingredients_Overwrite_YN_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", DataqueryOps.Contains, True)
	End Sub
	Public Sub SetWhere_No_Ingredients_Overwrite_YN_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", DataqueryOps.StartsWith, True)
	End Sub
	Public Sub SetWhere_No_Ingredients_Overwrite_YN_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	Public Sub SetWhere_No_Ingredients_Overwrite_YN_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", DataqueryOps._Equals, True)
	End Sub
	''' <summary>
	''' Same five codes; an empty or Nothing code gives plain equality on
	''' No_Ingredients_Overwrite_YN.
	''' </summary>
	Public Sub SetWhere_No_Ingredients_Overwrite_YN(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		Select Case QueryOption
			Case "C" : m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty : m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", DataqueryOps._Equals)
			Case "SW" : m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", DataqueryOps.StartsWith, True)
			Case "EW" : m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty : m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	''' <summary>
	''' The IN-list rules match the other columns: Count is read first, so the list must not be
	''' Nothing.
	''' </summary>
	Public Sub SetWhere_No_Ingredients_Overwrite_YN_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim Criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			Criteria.colname = "No_Ingredients_Overwrite_YN"
			Criteria.op = DataqueryOps.InQuery
			Criteria.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_No_Ingredients_Overwrite_YN_IsNull()
		m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_No_Ingredients_Overwrite_YN_IsNotNull()
		m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Follows the Item_ID pattern: Nothing, blank, non-numeric and zero inputs add nothing, and
	''' "15" becomes 15D with _Equals.
	''' </summary>
	Public Sub SetWhere_Store_Catalog_ID_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Store_Catalog_ID", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	''' <summary>
	''' The raw string goes to AddCriteria, and zero is allowed here, so "0" yields Store_Catalog_ID
	''' greater than zero.
	''' </summary>
	Public Sub SetWhere_Store_Catalog_ID_GreaterThan(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Store_Catalog_ID", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	''' <summary>
	''' Values are handed over as given, with no numeric filtering like the one in
	''' SetWhere_Item_ID_IN_List2.
	''' </summary>
	Public Sub SetWhere_Store_Catalog_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim Criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			Criteria.colname = "Store_Catalog_ID"
			Criteria.op = DataqueryOps.InQuery
			Criteria.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Store_Catalog_ID_IsNull()
		m_DataQuery.AddCriteria("Store_Catalog_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Store_Catalog_ID_IsNotNull()
		m_DataQuery.AddCriteria("Store_Catalog_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Because zero is skipped, this method cannot filter on a Parent_Item_ID of 0; use the IsNull
	''' and IsNotNull methods below for missing parents.
	''' </summary>
	Public Sub SetWhere_Parent_Item_ID_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		If IsNumeric(value) = False Then Return
		If CDbl(value) = 0 Then Return
		m_DataQuery.AddCriteria("Parent_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	''' <summary>
	''' Only blank and non-numeric input is rejected; the original string is passed on with the type
	''' name "Decimal".
	''' </summary>
	Public Sub SetWhere_Parent_Item_ID_GreaterThan(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		If IsNumeric(value) = False Then Return
		m_DataQuery.AddCriteria("Parent_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	''' <summary>
	''' The entries are not validated as numbers even though the column is typed "Decimal".
	''' </summary>
	Public Sub SetWhere_Parent_Item_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim Criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			Criteria.colname = "Parent_Item_ID"
			Criteria.op = DataqueryOps.InQuery
			Criteria.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Adds an IsNull condition on Parent_Item_ID each time it is called, with no input check.
	''' </summary>
	Public Sub SetWhere_Parent_Item_ID_IsNull()
		m_DataQuery.AddCriteria("Parent_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Parent_Item_ID_IsNotNull()
		m_DataQuery.AddCriteria("Parent_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Serving_Size_Name_TX follows the string-column pattern: a blank check, then the untrimmed
	''' value.
	''' </summary>
	Public Sub SetWhere_Serving_Size_Name_TX_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", DataqueryOps._Equals)
	End Sub
	Public Sub SetWhere_Serving_Size_Name_TX_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", DataqueryOps.Contains, True)
	End Sub
	Public Sub SetWhere_Serving_Size_Name_TX_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", DataqueryOps.StartsWith, True)
	End Sub
	Public Sub SetWhere_Serving_Size_Name_TX_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	Public Sub SetWhere_Serving_Size_Name_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", DataqueryOps._Equals, True)
	End Sub
	''' <summary>
	''' Dispatch example: ("cup", "C") adds Contains on Serving_Size_Name_TX with the True flag.
	''' </summary>
	Public Sub SetWhere_Serving_Size_Name_TX(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		Select Case QueryOption
			Case "C" : m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty : m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", DataqueryOps._Equals)
			Case "SW" : m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", DataqueryOps.StartsWith, True)
			Case "EW" : m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty : m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	Public Sub SetWhere_Serving_Size_Name_TX_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim Criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			Criteria.colname = "Serving_Size_Name_TX"
			Criteria.op = DataqueryOps.InQuery
			Criteria.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Serving_Size_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Serving_Size_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Serving_Size_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Serving_Size_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Typed "String" with no IsNumeric check, so an input such as "2" is compared as text, and "2"
	''' and "2.0" are different values here.
	''' </summary>
	Public Sub SetWhere_Serving_Size_Per_Container_TX_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps._Equals)
	End Sub
	Public Sub SetWhere_Serving_Size_Per_Container_TX_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps.Contains, True)
	End Sub
	Public Sub SetWhere_Serving_Size_Per_Container_TX_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps.StartsWith, True)
	End Sub
	Public Sub SetWhere_Serving_Size_Per_Container_TX_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	Public Sub SetWhere_Serving_Size_Per_Container_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps._Equals, True)
	End Sub
	''' <summary>
	''' Same dispatch table as the other string columns; an unlisted code adds nothing.
	''' </summary>
	Public Sub SetWhere_Serving_Size_Per_Container_TX(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		Select Case QueryOption
			Case "C" : m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps.Contains, True)
			Case "E", String.Empty : m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps._Equals)
			Case "SW" : m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps.StartsWith, True)
			Case "EW" : m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps.EndsWith, True)
			Case "ENC", String.Empty : m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps._Equals, True)
		End Select
	End Sub
	''' <summary>
	''' The caller's list goes into StaticInValues unchanged; it must not be Nothing, and an empty
	''' list does nothing.
	''' </summary>
	Public Sub SetWhere_Serving_Size_Per_Container_TX_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim Criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			Criteria.colname = "Serving_Size_Per_Container_TX"
			Criteria.op = DataqueryOps.InQuery
			Criteria.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Serving_Size_Per_Container_TX_IsNull()
		m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Last of the null tests: each call adds IsNotNull on Serving_Size_Per_Container_TX, with an
	''' empty value and the type name "String".
	''' </summary>
	Public Sub SetWhere_Serving_Size_Per_Container_TX_IsNotNull()
		m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

End Class
