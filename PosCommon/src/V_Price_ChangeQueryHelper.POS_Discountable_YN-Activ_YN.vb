' Turns caller-supplied filter values into criteria on the class's m_DataQuery object for the
' columns POS_Discountable_YN, Variable_Weight_YN, Food_Stamps_YN, Rain_Check_YN, Creat_BY,
' Creat_DT, Mod_BY, Mod_DT and Activ_YN. Each column gets a family of SetWhere_ methods that
' differ only in the comparison operator and the extra flag passed to AddCriteria. Text filters
' arrive as strings and are dropped when blank. Date filters are checked with IsDate before CDate
' converts them. Calls accumulate on the same m_DataQuery, so a caller combines filters by calling
' several setters before the query is used.
Imports GalriVik

Partial Public Class V_Price_ChangeQueryHelper
	Inherits BaseQueryHelper

	''' <summary>
	''' Picks the operator from a short option code: "C" contains, "E" or empty equals, "SW" starts
	''' with, "EW" ends with, and "ENC" equals with the trailing True flag. Any other code adds
	''' nothing. A Nothing QueryOption compares equal to String.Empty under VB string equality, so
	''' it behaves like "E".
	''' </summary>
	Public Sub SetWhere_POS_Discountable_YN(value As String, QueryOption As String)
		' A Nothing, empty or whitespace-only value adds no criterion, so a blank search field
		' never filters the column. The untrimmed value is what gets passed on, so surrounding
		' spaces reach the criterion.
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		If QueryOption = "C" Then
			' Contains, StartsWith, EndsWith and the "ENC" equals all pass the trailing True flag;
			' only the plain equals omits it.
			m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.Contains, True)
		Else If QueryOption = "E" Or QueryOption = String.Empty Then
			' Because the empty option is caught here first, a caller that passes no option gets
			' the plain equals without the flag.
			m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals)
		Else If QueryOption = "SW" Then
			m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.StartsWith, True)
		Else If QueryOption = "EW" Then
			m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.EndsWith, True)
		Else If QueryOption = "ENC" Or QueryOption = String.Empty Then
			' This branch is the one "ENC" reaches, giving the same equals call as the "E" branch
			' plus the True flag.
			m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Builds an in-list criterion on the column from NewQueryCriteria, setting the column name,
	''' the InQuery operator and the caller's list as StaticInValues.
	''' </summary>
	Public Sub SetWhere_POS_Discountable_YN_IN_List(values As List(Of String))
		' An empty list builds nothing. A Nothing list throws a NullReferenceException on Count,
		' since there is no null guard here.
		If values.Count > 0 Then
			Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			criteria.colname = "POS_Discountable_YN"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_POS_Discountable_YN_IsNull()
		' IsNull and IsNotNull take no input. String.Empty fills the value slot that AddCriteria
		' requires, and the operator alone decides the test.
		m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_POS_Discountable_YN_IsNotNull()
		m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' The single-operator setters below repeat the blank-value guard of the dispatcher. This one
	''' matches the dispatcher's "E" branch exactly, with no trailing flag.
	''' </summary>
	Public Sub SetWhere_Variable_Weight_YN_Equals(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals)
	End Sub
	Public Sub SetWhere_Variable_Weight_YN_Contains(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.Contains, True)
	End Sub
	Public Sub SetWhere_Variable_Weight_YN_StartsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.StartsWith, True)
	End Sub
	Public Sub SetWhere_Variable_Weight_YN_EndsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	''' <summary>
	''' Identical to the Equals setter except for the trailing True flag, which is the same call the
	''' dispatcher makes for "ENC".
	''' </summary>
	Public Sub SetWhere_Variable_Weight_YN_EqualsNoCase(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals, True)
	End Sub
	''' <summary>
	''' Same option-code mapping as the POS_Discountable_YN dispatcher, applied to
	''' Variable_Weight_YN. Unknown codes still add nothing.
	''' </summary>
	Public Sub SetWhere_Variable_Weight_YN(value As String, QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		If QueryOption = "C" Then
			m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.Contains, True)
		Else If QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals)
		Else If QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.StartsWith, True)
		Else If QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.EndsWith, True)
		Else If QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Same in-list construction as for POS_Discountable_YN; an empty list is skipped and a Nothing
	''' list throws.
	''' </summary>
	Public Sub SetWhere_Variable_Weight_YN_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			criteria.colname = "Variable_Weight_YN"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Variable_Weight_YN_IsNull()
		m_DataQuery.AddCriteria("Variable_Weight_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Variable_Weight_YN_IsNotNull()
		m_DataQuery.AddCriteria("Variable_Weight_YN", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	Public Sub SetWhere_Food_Stamps_YN_Equals(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals)
	End Sub
	Public Sub SetWhere_Food_Stamps_YN_Contains(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.Contains, True)
	End Sub
	Public Sub SetWhere_Food_Stamps_YN_StartsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.StartsWith, True)
	End Sub
	Public Sub SetWhere_Food_Stamps_YN_EndsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	Public Sub SetWhere_Food_Stamps_YN_EqualsNoCase(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals, True)
	End Sub
	''' <summary>
	''' Dispatcher for Food_Stamps_YN with the same codes. For example, value "Y" with option "SW"
	''' adds a StartsWith criterion with the True flag.
	''' </summary>
	Public Sub SetWhere_Food_Stamps_YN(value As String, QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		If QueryOption = "C" Then
			m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.Contains, True)
		Else If QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals)
		Else If QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.StartsWith, True)
		Else If QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.EndsWith, True)
		Else If QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' In-list variant for Food_Stamps_YN, built the same way as the other columns.
	''' </summary>
	Public Sub SetWhere_Food_Stamps_YN_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			criteria.colname = "Food_Stamps_YN"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Food_Stamps_YN_IsNull()
		m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Food_Stamps_YN_IsNotNull()
		m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	Public Sub SetWhere_Rain_Check_YN_Equals(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals)
	End Sub
	Public Sub SetWhere_Rain_Check_YN_Contains(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.Contains, True)
	End Sub
	Public Sub SetWhere_Rain_Check_YN_StartsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.StartsWith, True)
	End Sub
	Public Sub SetWhere_Rain_Check_YN_EndsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	Public Sub SetWhere_Rain_Check_YN_EqualsNoCase(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals, True)
	End Sub
	''' <summary>
	''' Dispatcher for Rain_Check_YN. Value "N" with option "" adds a plain equals without the flag;
	''' the same value with "X" adds nothing.
	''' </summary>
	Public Sub SetWhere_Rain_Check_YN(value As String, QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		If QueryOption = "C" Then
			m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.Contains, True)
		Else If QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals)
		Else If QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.StartsWith, True)
		Else If QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.EndsWith, True)
		Else If QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	Public Sub SetWhere_Rain_Check_YN_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			criteria.colname = "Rain_Check_YN"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Rain_Check_YN_IsNull()
		m_DataQuery.AddCriteria("Rain_Check_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Rain_Check_YN_IsNotNull()
		m_DataQuery.AddCriteria("Rain_Check_YN", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	Public Sub SetWhere_Creat_BY_Equals(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
	End Sub
	Public Sub SetWhere_Creat_BY_Contains(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
	End Sub
	Public Sub SetWhere_Creat_BY_StartsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
	End Sub
	Public Sub SetWhere_Creat_BY_EndsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
	End Sub
	''' <summary>
	''' Dispatcher for Creat_BY, following the same code table as the flag columns above.
	''' </summary>
	Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		If QueryOption = "C" Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
		Else If QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
		Else If QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
		Else If QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
		Else If QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' In-list variant for Creat_BY; the list is handed over as StaticInValues without any blank
	''' check on its items.
	''' </summary>
	Public Sub SetWhere_Creat_BY_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			criteria.colname = "Creat_BY"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Creat_BY_IsNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Creat_BY_IsNotNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' The guard also rejects text that IsDate cannot parse, so CDate on the next line only runs on
	''' convertible input. IsDate and CDate both follow the current culture's date formats. The
	''' criterion is typed "DateTime" and carries the converted Date, not the text.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Equals(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then Exit Sub
		m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
	End Sub
	''' <summary>
	''' The two-argument overload forwards with TruncDateField True, so callers that omit the flag
	''' always get truncated-date matching.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
		SetWhere_Creat_DT_Range(StartValue, EndValue, True)
	End Sub
	''' <summary>
	''' Chooses between a range and a single date from which inputs parse. If both parse, it builds
	''' a Between. If only StartValue parses, including when EndValue is Nothing, blank or not a
	''' date, it builds an equals on the start date. A blank StartValue exits at once, and a
	''' non-blank but unparseable StartValue falls through both branches, so an end date on its own
	''' never filters.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
		If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub
		If IsDate(StartValue) AndAlso IsDate(EndValue) Then
			' Both bounds go into one criterion, value and Endvalue, under the Between operator.
			' TruncDate carries the caller's flag through unchanged.
			Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
			criteria.colname = "Creat_DT"
			criteria.value = CDate(StartValue)
			criteria.Endvalue = CDate(EndValue)
			criteria.op = DataqueryOps.Between
			criteria.TruncDate = TruncDateField
		Else If IsDate(StartValue) Then
			' The single-date fallback sets DataType "DateTime" explicitly alongside the same
			' TruncDate flag.
			Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
			criteria.colname = "Creat_DT"
			criteria.value = CDate(StartValue)
			criteria.op = DataqueryOps._Equals
			criteria.TruncDate = TruncDateField
			criteria.DataType = "DateTime"
		End If
	End Sub
	''' <summary>
	''' Shortcut for a one-day match: it takes the same parse guard as the Equals setter but builds
	''' an equals criterion with TruncDate forced to True.
	''' </summary>
	Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then Exit Sub
		Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
		criteria.colname = "Creat_DT"
		criteria.value = CDate(value)
		criteria.op = DataqueryOps._Equals
		criteria.TruncDate = True
		criteria.DataType = "DateTime"
	End Sub
	''' <summary>
	''' Takes a typed Date, so there is no parsing or blank check; every call adds a criterion,
	''' including one built from an uninitialised Date.
	''' </summary>
	Public Sub SetWhere_Creat_DT_GreaterThan(value As Date)
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub
	''' <summary>
	''' Same pattern as GreaterThan, using the LessThan operator; to bound both ends, call both
	''' setters or use the Range method.
	''' </summary>
	Public Sub SetWhere_Creat_DT_LessThan(value As Date)
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
	End Sub
	Public Sub SetWhere_Creat_DT_IsNull()
		' The null tests on a date column still pass String.Empty as the value; only the
		' "DateTime" type name differs from the text columns.
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Creat_DT_IsNotNull()
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' The Mod_BY setters mirror the Creat_BY ones. Blank input is ignored, and only the Contains,
	''' StartsWith, EndsWith and EqualsNoCase calls pass the True flag.
	''' </summary>
	Public Sub SetWhere_Mod_BY_Equals(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
	End Sub
	Public Sub SetWhere_Mod_BY_Contains(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
	End Sub
	Public Sub SetWhere_Mod_BY_StartsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
	End Sub
	Public Sub SetWhere_Mod_BY_EndsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
	End Sub
	''' <summary>
	''' Dispatcher for Mod_BY; the code table and the handling of a Nothing or unknown option match
	''' the other text columns.
	''' </summary>
	Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		If QueryOption = "C" Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
		Else If QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
		Else If QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
		Else If QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
		Else If QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' In-list variant for Mod_BY, built the same way as the Creat_BY one.
	''' </summary>
	Public Sub SetWhere_Mod_BY_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
			criteria.colname = "Mod_BY"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Mod_BY_IsNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Mod_BY_IsNotNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Parses the text with the same IsDate guard used for Creat_DT, so invalid date strings are
	''' silently skipped.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Equals(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then Exit Sub
		m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
	End Sub
	''' <summary>
	''' Defaults TruncDateField to True, matching the Creat_DT two-argument overload.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
		SetWhere_Mod_DT_Range(StartValue, EndValue, True)
	End Sub
	''' <summary>
	''' Same decision table as the Creat_DT range: both dates valid gives Between, only the start
	''' valid gives equals, and an invalid or blank start gives nothing.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
		If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub
		If IsDate(StartValue) AndAlso IsDate(EndValue) Then
			Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
			criteria.colname = "Mod_DT"
			criteria.value = CDate(StartValue)
			criteria.Endvalue = CDate(EndValue)
			criteria.op = DataqueryOps.Between
			criteria.TruncDate = TruncDateField
		Else If IsDate(StartValue) Then
			Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
			criteria.colname = "Mod_DT"
			criteria.value = CDate(StartValue)
			criteria.op = DataqueryOps._Equals
			criteria.TruncDate = TruncDateField
			criteria.DataType = "DateTime"
		End If
	End Sub
	''' <summary>
	''' One-day match on Mod_DT, with truncation always on regardless of any caller flag.
	''' </summary>
	Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then Exit Sub
		Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
		criteria.colname = "Mod_DT"
		criteria.value = CDate(value)
		criteria.op = DataqueryOps._Equals
		criteria.TruncDate = True
		criteria.DataType = "DateTime"
	End Sub
	''' <summary>
	''' Typed Date input with no guard; each call adds a strict GreaterThan criterion on Mod_DT.
	''' </summary>
	Public Sub SetWhere_Mod_DT_GreaterThan(value As Date)
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub
	Public Sub SetWhere_Mod_DT_LessThan(value As Date)
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
	End Sub
	Public Sub SetWhere_Mod_DT_IsNull()
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Mod_DT_IsNotNull()
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Activ_YN follows the same text-setter pattern. Equals is the only variant here without the
	''' trailing True flag.
	''' </summary>
	Public Sub SetWhere_Activ_YN_Equals(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
	End Sub
	Public Sub SetWhere_Activ_YN_Contains(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
	End Sub
	Public Sub SetWhere_Activ_YN_StartsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
	End Sub
	Public Sub SetWhere_Activ_YN_EndsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	''' <summary>
	''' Differs from the Activ_YN Equals setter only by the trailing True flag, matching the other
	''' EqualsNoCase setters.
	''' </summary>
	Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
		m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
	End Sub
End Class
