Imports GalriVik

''' <summary>
''' Each SetWhere_ method adds one condition to m_DataQuery. m_DataQuery and DataQuery are not
''' declared in this class, so both come from BaseQueryHelper. Blank, non-numeric or unparsable
''' input leaves the query unchanged and raises nothing. String columns have Equals, Contains,
''' StartsWith, EndsWith, EqualsNoCase, an option-code method, an IN list and null checks. The
''' numeric ID columns have Equals, GreaterThan, an IN list and null checks.
''' </summary>
Public Class SettingQueryHelper
	Inherits GalriVik.BaseQueryHelper

	''' <summary>
	''' Default constructor.
	''' Used by query framework.
	''' </summary>
	''' <remarks></remarks>
	Public Sub New()
		MyBase.New()
	End Sub

	''' <summary>
	''' Add a Setting_ID where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Setting_ID_Equals(value As String)
		' Nothing, empty or whitespace-only input adds no criteria. Trim is used only for this
		' test; the value passed on keeps its spaces.
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		' Non-numeric text is dropped without an error. A mistyped ID removes the filter and
		' widens the result instead of failing.
		If Not IsNumeric(value) Then Exit Sub
		' Zero in any numeric spelling, such as "0" or "0.00", counts as no filter. This
		' method can therefore never select Setting_ID = 0.
		If CDbl(value) = 0 Then Exit Sub
		' The zero test uses CDbl, but the criteria gets CDec. An integer string of 40 digits
		' passes IsNumeric and CDbl, but CDec throws an OverflowException on it.
		m_DataQuery.AddCriteria("Setting_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Add a Setting_ID &gt; where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Setting_ID_GreaterThan(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		If Not IsNumeric(value) Then Exit Sub
		' Zero is accepted here, unlike in Equals. The criteria gets the caller's original
		' string rather than a Decimal, and only IsNumeric has checked it.
		m_DataQuery.AddCriteria("Setting_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' Adds Setting_ID within list of values
	''' </summary>
	''' <param name="values"></param>
	''' <remarks></remarks>
	Public Sub SetWhere_Setting_ID_IN_List(ByVal values As List(Of String))
		' values must not be Nothing, because reading Count on Nothing throws a
		' NullReferenceException. An empty list adds no IN condition.
		If values.Count <= 0 Then Exit Sub

		' The list entries go in as strings with no IsNumeric check, unlike the single-value
		' Setting_ID methods.
		Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
		criteria.colname = "Setting_ID"
		criteria.op = GalriVik.DataqueryOps.InQuery
		criteria.StaticInValues = values
	End Sub

	''' <summary>
	''' Adds a Setting_ID is null clause
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Setting_ID_IsNull()
		' The type string stays "Decimal" to match the other Setting_ID criteria, and the
		' value argument is String.Empty.
		m_DataQuery.AddCriteria("Setting_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds a Setting_ID is not null clause
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Setting_ID_IsNotNull()
		m_DataQuery.AddCriteria("Setting_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Add a Ref_Setting_CD where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Ref_Setting_CD_Equals(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		' Plain Equals without the trailing True argument. The untrimmed value is used, so "
		' AB " is matched with its spaces.
		m_DataQuery.AddCriteria("Ref_Setting_CD", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Add a Ref_Setting_CD LIKE where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Ref_Setting_CD_Contains(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		' Contains, StartsWith and EndsWith all pass the trailing True, the same flag the
		' NoCase equality passes.
		m_DataQuery.AddCriteria("Ref_Setting_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' Add a Ref_Setting_CD startwith LIKE where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Ref_Setting_CD_StartsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		m_DataQuery.AddCriteria("Ref_Setting_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' Add a Ref_Setting_CD endswith LIKE where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Ref_Setting_CD_EndsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		m_DataQuery.AddCriteria("Ref_Setting_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' Add a Ref_Setting_CD equals case insensitive where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Ref_Setting_CD_EqualsNoCase(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		' This differs from SetWhere_Ref_Setting_CD_Equals only by the trailing True argument.
		m_DataQuery.AddCriteria("Ref_Setting_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Add a Ref_Setting_CD where condition
	''' </summary>
	''' <remarks>
	'''	QueryOptions Possible values" C = Contain, E = Equals, SW = Starts with, EW = Ends with
	''' </remarks>
	Public Sub SetWhere_Ref_Setting_CD(value As String, QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		' An option other than C, E, SW, EW, ENC or empty adds nothing and raises no error.
		' Option codes are compared case-sensitively, so "c" also adds nothing.
		If QueryOption = "C" Then 'This is another way of defining Contain same as EndsWith, StartsWith
			' C, SW and EW make the same calls as the Contains, StartsWith and EndsWith
			' methods for this column.
			m_DataQuery.AddCriteria("Ref_Setting_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			' E, an empty option or Nothing all end here, because VB treats Nothing = "" as
			' True. This gives a plain Equals without the trailing True argument.
			m_DataQuery.AddCriteria("Ref_Setting_CD", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Ref_Setting_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Ref_Setting_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			' ENC makes the same call as SetWhere_Ref_Setting_CD_EqualsNoCase.
			m_DataQuery.AddCriteria("Ref_Setting_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Adds Ref_Setting_CD within list of values
	''' </summary>
	''' <param name="values"></param>
	''' <remarks></remarks>
	Public Sub SetWhere_Ref_Setting_CD_IN_List(ByVal values As List(Of String))
		' values must not be Nothing, or Count throws. An empty list adds nothing.
		If values.Count <= 0 Then Exit Sub

		Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
		criteria.colname = "Ref_Setting_CD"
		criteria.op = GalriVik.DataqueryOps.InQuery
		criteria.StaticInValues = values
	End Sub

	''' <summary>
	''' Adds a Ref_Setting_CD is null clause
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Ref_Setting_CD_IsNull()
		m_DataQuery.AddCriteria("Ref_Setting_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds a Ref_Setting_CD is not null clause
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Ref_Setting_CD_IsNotNull()
		m_DataQuery.AddCriteria("Ref_Setting_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Add a Value_TX where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Value_TX_Equals(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		' Blank input adds nothing, and the untrimmed text is matched as written.
		m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Add a Value_TX LIKE where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Value_TX_Contains(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' Add a Value_TX startwith LIKE where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Value_TX_StartsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' Add a Value_TX endswith LIKE where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Value_TX_EndsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' Add a Value_TX equals case insensitive where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Value_TX_EqualsNoCase(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Add a Value_TX where condition
	''' </summary>
	''' <remarks>
	'''	QueryOptions Possible values" C = Contain, E = Equals, SW = Starts with, EW = Ends with
	''' </remarks>
	Public Sub SetWhere_Value_TX(value As String, QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		' Same option codes as SetWhere_Ref_Setting_CD: C, E or empty, SW, EW, ENC. Any other
		' code adds nothing.
		If QueryOption = "C" Then 'This is another way of defining Contain same as EndsWith, StartsWith
			m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Adds Value_TX within list of values
	''' </summary>
	''' <param name="values"></param>
	''' <remarks></remarks>
	Public Sub SetWhere_Value_TX_IN_List(ByVal values As List(Of String))
		' values must not be Nothing. An empty list leaves the query unchanged.
		If values.Count <= 0 Then Exit Sub

		Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
		criteria.colname = "Value_TX"
		criteria.op = GalriVik.DataqueryOps.InQuery
		criteria.StaticInValues = values
	End Sub

	''' <summary>
	''' Adds a Value_TX is null clause
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Value_TX_IsNull()
		m_DataQuery.AddCriteria("Value_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds a Value_TX is not null clause
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Value_TX_IsNotNull()
		m_DataQuery.AddCriteria("Value_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Add a Store_ID where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Store_ID_Equals(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		If Not IsNumeric(value) Then Exit Sub
		' Zero is treated as no filter, so this method cannot select Store_ID = 0.
		If CDbl(value) = 0 Then Exit Sub
		' A 40-digit integer string passes IsNumeric and CDbl, but CDec throws an
		' OverflowException on it.
		m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Add a Store_ID &gt; where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Store_ID_GreaterThan(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		If Not IsNumeric(value) Then Exit Sub
		' Zero is accepted, and the original string, not a Decimal, goes into the criteria.
		m_DataQuery.AddCriteria("Store_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' Adds Store_ID within list of values
	''' </summary>
	''' <param name="values"></param>
	''' <remarks></remarks>
	Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
		' values must not be Nothing. The strings are not checked with IsNumeric.
		If values.Count <= 0 Then Exit Sub

		Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
		criteria.colname = "Store_ID"
		criteria.op = GalriVik.DataqueryOps.InQuery
		criteria.StaticInValues = values
	End Sub

	''' <summary>
	''' Adds a Store_ID is null clause
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Store_ID_IsNull()
		m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds a Store_ID is not null clause
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Store_ID_IsNotNull()
		m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Add a User_ID where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_User_ID_Equals(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		If Not IsNumeric(value) Then Exit Sub
		' Zero is treated as no filter, so User_ID = 0 cannot be selected this way.
		If CDbl(value) = 0 Then Exit Sub
		' CDec can overflow on numeric text that CDbl accepts, such as a 40-digit integer.
		m_DataQuery.AddCriteria("User_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Add a User_ID &gt; where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_User_ID_GreaterThan(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		If Not IsNumeric(value) Then Exit Sub
		' Zero is accepted, and the string is passed as given, not converted to Decimal.
		m_DataQuery.AddCriteria("User_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' Adds User_ID within list of values
	''' </summary>
	''' <param name="values"></param>
	''' <remarks></remarks>
	Public Sub SetWhere_User_ID_IN_List(ByVal values As List(Of String))
		' values must not be Nothing. An empty list adds nothing.
		If values.Count <= 0 Then Exit Sub

		Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
		criteria.colname = "User_ID"
		criteria.op = GalriVik.DataqueryOps.InQuery
		criteria.StaticInValues = values
	End Sub

	''' <summary>
	''' Adds a User_ID is null clause
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_User_ID_IsNull()
		m_DataQuery.AddCriteria("User_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds a User_ID is not null clause
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_User_ID_IsNotNull()
		m_DataQuery.AddCriteria("User_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Add a Creat_DT where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Creat_DT_Equals(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		' An unparsable date is dropped without an error. Parsing follows the current culture.
		If Not IsDate(value) Then Exit Sub
		' No TruncDate is set here, unlike SetWhere_Creat_DT_DateTrunc. CDate of a text with
		' no time part gives midnight.
		m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Add a date range where condition for Creat_DT
	''' </summary>
	''' <remarks>If both dates are given, then a range is used (&gt;= StartDate And &lt;= EndDate)</remarks>
	Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
		' Callers of this overload always get TruncDate = True.
		SetWhere_Creat_DT_Range(StartValue, EndValue, True)	'Default the trunc option to true
	End Sub

	''' <summary>
	''' Add a date range where condition for Creat_DT
	''' </summary>
	''' <remarks>If both dates are given, then a range is used (&gt;= StartDate And &lt;= EndDate)</remarks>
	Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
		' An empty or missing start means no date filter at all, even when EndValue holds a
		' valid date.
		If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then Exit Sub
		'Check if both start and end date are given
		If IsDate(StartValue) AndAlso IsDate(EndValue) Then
			' Between needs both strings to parse as dates. IsDate(Nothing) is False, so a
			' missing or unparsable end falls through to the start-only branch.
			Dim criteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
			criteria.colname = "Creat_DT"
			' IsDate and CDate parse with the current culture. A text date whose day and month
			' order is ambiguous can resolve to different days on machines with different
			' regional settings.
			criteria.value = CDate(StartValue)
			criteria.Endvalue = CDate(EndValue)
			criteria.op = GalriVik.DataqueryOps.Between
			criteria.TruncDate = TruncDateField
		ElseIf IsDate(StartValue) Then
			'Only start date given, use =
			Dim criteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
			' Start date alone gives equality on that date, not an open lower bound.
			' TruncDateField is passed through here too, and this branch also sets DataType.
			criteria.colname = "Creat_DT"
			criteria.value = CDate(StartValue)
			criteria.op = GalriVik.DataqueryOps._Equals
			criteria.TruncDate = TruncDateField
			criteria.DataType = "DateTime"
		End If
	End Sub

	''' <summary>
	''' Add a DateTrunc = condition for Creat_DT
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
		' Blank input adds nothing, and a non-date string also adds nothing, with no error.
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

		If IsDate(value) Then
			Dim criteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
			criteria.colname = "Creat_DT"
			criteria.value = CDate(value)
			criteria.op = GalriVik.DataqueryOps._Equals
			' This is the same as the start-only branch of SetWhere_Creat_DT_Range, but with
			' TruncDate always True.
			criteria.TruncDate = True
			criteria.DataType = "DateTime"
		End If

	End Sub

	''' <summary>
	''' Add a Creat_DT &gt; where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Creat_DT_GreaterThan(value As Date)
		' Date is a value type, so there is no null or blank test. An unset Date argument is
		' Date.MinValue, and the criteria is still added.
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' Add a Creat_DT &lt; where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Creat_DT_LessThan(value As Date)
		' The Date argument is never checked. Date.MinValue from an unset variable still adds
		' a condition.
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
	End Sub

	''' <summary>
	''' Adds a Creat_DT is null clause
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Creat_DT_IsNull()
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds a Creat_DT is not null clause
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Creat_DT_IsNotNull()
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Add a Creat_BY where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Creat_BY_Equals(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		' The untrimmed value is used for the match. Blank input adds nothing.
		m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Add a Creat_BY LIKE where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Creat_BY_Contains(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' Add a Creat_BY startwith LIKE where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Creat_BY_StartsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' Add a Creat_BY endswith LIKE where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Creat_BY_EndsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' Add a Creat_BY equals case insensitive where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Add a Creat_BY where condition
	''' </summary>
	''' <remarks>
	'''	QueryOptions Possible values" C = Contain, E = Equals, SW = Starts with, EW = Ends with
	''' </remarks>
	Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
		' Option codes as for Ref_Setting_CD. An unknown code adds nothing.
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		If QueryOption = "C" Then 'This is another way of defining Contain same as EndsWith, StartsWith
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			' ENC matches SetWhere_Creat_BY_EqualsNoCase.
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Adds Creat_BY within list of values
	''' </summary>
	''' <param name="values"></param>
	''' <remarks></remarks>
	Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
		' values must not be Nothing, or Count throws.
		If values.Count <= 0 Then Exit Sub

		Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
		criteria.colname = "Creat_BY"
		criteria.op = GalriVik.DataqueryOps.InQuery
		criteria.StaticInValues = values
	End Sub

	''' <summary>
	''' Adds a Creat_BY is null clause
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Creat_BY_IsNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds a Creat_BY is not null clause
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Creat_BY_IsNotNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Add a Mod_DT where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Mod_DT_Equals(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		' An unparsable date adds nothing. The date-only text becomes midnight, with no
		' truncation.
		If Not IsDate(value) Then Exit Sub
		m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Add a date range where condition for Mod_DT
	''' </summary>
	''' <remarks>If both dates are given, then a range is used (&gt;= StartDate And &lt;= EndDate)</remarks>
	Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
		' Callers of this overload always get TruncDate = True.
		SetWhere_Mod_DT_Range(StartValue, EndValue, True)	'Default the trunc option to true
	End Sub

	''' <summary>
	''' Add a date range where condition for Mod_DT
	''' </summary>
	''' <remarks>If both dates are given, then a range is used (&gt;= StartDate And &lt;= EndDate)</remarks>
	Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
		' With no start date, EndValue is ignored and nothing is added.
		If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then Exit Sub
		'Check if both start and end date are given
		If IsDate(StartValue) AndAlso IsDate(EndValue) Then
			' Between only when both strings pass IsDate. Otherwise a valid start falls
			' through to equality.
			Dim criteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
			criteria.colname = "Mod_DT"
			criteria.value = CDate(StartValue)
			criteria.Endvalue = CDate(EndValue)
			criteria.op = GalriVik.DataqueryOps.Between
			criteria.TruncDate = TruncDateField
		ElseIf IsDate(StartValue) Then
			'Only start date given, use =
			Dim criteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
			' Start-only gives equality on StartValue with the caller's truncation flag, not a
			' lower bound.
			criteria.colname = "Mod_DT"
			criteria.value = CDate(StartValue)
			criteria.op = GalriVik.DataqueryOps._Equals
			criteria.TruncDate = TruncDateField
			criteria.DataType = "DateTime"
		End If
	End Sub

	''' <summary>
	''' Add a DateTrunc = condition for Mod_DT
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub

		If IsDate(value) Then
			Dim criteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
			criteria.colname = "Mod_DT"
			criteria.value = CDate(value)
			criteria.op = GalriVik.DataqueryOps._Equals
			' Always truncated, the same as the start-only range branch with TruncDate set to
			' True.
			criteria.TruncDate = True
			criteria.DataType = "DateTime"
		End If

	End Sub

	''' <summary>
	''' Add a Mod_DT &gt; where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Mod_DT_GreaterThan(value As Date)
		' Date cannot be Nothing. Date.MinValue from an unset argument still adds a condition.
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' Add a Mod_DT &lt; where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Mod_DT_LessThan(value As Date)
		' The argument is not validated. An unset Date gives Date.MinValue.
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
	End Sub

	''' <summary>
	''' Adds a Mod_DT is null clause
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Mod_DT_IsNull()
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds a Mod_DT is not null clause
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Mod_DT_IsNotNull()
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Add a Mod_BY where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Mod_BY_Equals(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		' The value keeps any surrounding spaces. Blank input adds nothing.
		m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Add a Mod_BY LIKE where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Mod_BY_Contains(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' Add a Mod_BY startwith LIKE where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Mod_BY_StartsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' Add a Mod_BY endswith LIKE where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Mod_BY_EndsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' Add a Mod_BY equals case insensitive where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Add a Mod_BY where condition
	''' </summary>
	''' <remarks>
	'''	QueryOptions Possible values" C = Contain, E = Equals, SW = Starts with, EW = Ends with
	''' </remarks>
	Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
		' Option codes as for Ref_Setting_CD. Nothing or empty selects plain Equals.
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		If QueryOption = "C" Then 'This is another way of defining Contain same as EndsWith, StartsWith
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			' ENC makes the same call as SetWhere_Mod_BY_EqualsNoCase.
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Adds Mod_BY within list of values
	''' </summary>
	''' <param name="values"></param>
	''' <remarks></remarks>
	Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
		' values must not be Nothing. An empty list adds nothing.
		If values.Count <= 0 Then Exit Sub

		Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
		criteria.colname = "Mod_BY"
		criteria.op = GalriVik.DataqueryOps.InQuery
		criteria.StaticInValues = values
	End Sub

	''' <summary>
	''' Adds a Mod_BY is null clause
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Mod_BY_IsNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds a Mod_BY is not null clause
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Mod_BY_IsNotNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Add a Activ_YN where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Activ_YN_Equals(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		' The flag text is passed as given, with no trimming or case change.
		m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Add a Activ_YN LIKE where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Activ_YN_Contains(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' Add a Activ_YN startwith LIKE where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Activ_YN_StartsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' Add a Activ_YN endswith LIKE where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Activ_YN_EndsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' Add a Activ_YN equals case insensitive where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Add a Activ_YN where condition
	''' </summary>
	''' <remarks>
	'''	QueryOptions Possible values" C = Contain, E = Equals, SW = Starts with, EW = Ends with
	''' </remarks>
	Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
		' Option codes as for Ref_Setting_CD. An unknown code adds nothing.
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		If QueryOption = "C" Then 'This is another way of defining Contain same as EndsWith, StartsWith
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			' ENC matches SetWhere_Activ_YN_EqualsNoCase.
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Adds Activ_YN within list of values
	''' </summary>
	''' <param name="values"></param>
	''' <remarks></remarks>
	Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
		' values must not be Nothing, or Count throws.
		If values.Count <= 0 Then Exit Sub

		Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
		criteria.colname = "Activ_YN"
		criteria.op = GalriVik.DataqueryOps.InQuery
		criteria.StaticInValues = values
	End Sub

	''' <summary>
	''' Adds a Activ_YN is null clause
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Activ_YN_IsNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds a Activ_YN is not null clause
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Activ_YN_IsNotNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Add a Encrypt_YN where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Encrypt_YN_Equals(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		' The flag text is passed as given, with no trimming or case change.
		m_DataQuery.AddCriteria("Encrypt_YN", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Add a Encrypt_YN LIKE where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Encrypt_YN_Contains(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		m_DataQuery.AddCriteria("Encrypt_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' Add a Encrypt_YN startwith LIKE where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Encrypt_YN_StartsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		m_DataQuery.AddCriteria("Encrypt_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' Add a Encrypt_YN endswith LIKE where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Encrypt_YN_EndsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		m_DataQuery.AddCriteria("Encrypt_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' Add a Encrypt_YN equals case insensitive where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Encrypt_YN_EqualsNoCase(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		m_DataQuery.AddCriteria("Encrypt_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Add a Encrypt_YN where condition
	''' </summary>
	''' <remarks>
	'''	QueryOptions Possible values" C = Contain, E = Equals, SW = Starts with, EW = Ends with
	''' </remarks>
	Public Sub SetWhere_Encrypt_YN(value As String, QueryOption As String)
		' Option codes as for Ref_Setting_CD. An unknown code adds nothing.
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		If QueryOption = "C" Then 'This is another way of defining Contain same as EndsWith, StartsWith
			m_DataQuery.AddCriteria("Encrypt_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Encrypt_YN", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Encrypt_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Encrypt_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			' ENC matches SetWhere_Encrypt_YN_EqualsNoCase.
			m_DataQuery.AddCriteria("Encrypt_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Adds Encrypt_YN within list of values
	''' </summary>
	''' <param name="values"></param>
	''' <remarks></remarks>
	Public Sub SetWhere_Encrypt_YN_IN_List(ByVal values As List(Of String))
		' values must not be Nothing. An empty list leaves the query unchanged.
		If values.Count <= 0 Then Exit Sub

		Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
		criteria.colname = "Encrypt_YN"
		criteria.op = GalriVik.DataqueryOps.InQuery
		criteria.StaticInValues = values
	End Sub

	''' <summary>
	''' Adds a Encrypt_YN is null clause
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Encrypt_YN_IsNull()
		m_DataQuery.AddCriteria("Encrypt_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds a Encrypt_YN is not null clause
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Encrypt_YN_IsNotNull()
		m_DataQuery.AddCriteria("Encrypt_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Add a Value_BL where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Value_BL_Equals(value As String)
		'do nothing
	End Sub

	''' <summary>
	''' Adds a Value_BL is null clause
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Value_BL_IsNull()
		' Value_BL can only be filtered through these null checks, because
		' SetWhere_Value_BL_Equals adds nothing. The type string is "Byte()".
		m_DataQuery.AddCriteria("Value_BL", String.Empty, "Byte()", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds a Value_BL is not null clause
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Value_BL_IsNotNull()
		m_DataQuery.AddCriteria("Value_BL", String.Empty, "Byte()", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Add a Setting_Group_CD where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Setting_Group_CD_Equals(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		' Blank input adds nothing, and the untrimmed value is matched.
		m_DataQuery.AddCriteria("Setting_Group_CD", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Add a Setting_Group_CD LIKE where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Setting_Group_CD_Contains(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		m_DataQuery.AddCriteria("Setting_Group_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' Add a Setting_Group_CD startwith LIKE where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Setting_Group_CD_StartsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		m_DataQuery.AddCriteria("Setting_Group_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' Add a Setting_Group_CD endswith LIKE where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Setting_Group_CD_EndsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		m_DataQuery.AddCriteria("Setting_Group_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' Add a Setting_Group_CD equals case insensitive where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Setting_Group_CD_EqualsNoCase(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		m_DataQuery.AddCriteria("Setting_Group_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Add a Setting_Group_CD where condition
	''' </summary>
	''' <remarks>
	'''	QueryOptions Possible values" C = Contain, E = Equals, SW = Starts with, EW = Ends with
	''' </remarks>
	Public Sub SetWhere_Setting_Group_CD(value As String, QueryOption As String)
		' Option codes as for Ref_Setting_CD. Nothing or empty selects plain Equals.
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		If QueryOption = "C" Then 'This is another way of defining Contain same as EndsWith, StartsWith
			m_DataQuery.AddCriteria("Setting_Group_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Setting_Group_CD", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Setting_Group_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Setting_Group_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			' ENC matches SetWhere_Setting_Group_CD_EqualsNoCase.
			m_DataQuery.AddCriteria("Setting_Group_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Adds Setting_Group_CD within list of values
	''' </summary>
	''' <param name="values"></param>
	''' <remarks></remarks>
	Public Sub SetWhere_Setting_Group_CD_IN_List(ByVal values As List(Of String))
		' values must not be Nothing, or Count throws.
		If values.Count <= 0 Then Exit Sub

		Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
		criteria.colname = "Setting_Group_CD"
		criteria.op = GalriVik.DataqueryOps.InQuery
		criteria.StaticInValues = values
	End Sub

	''' <summary>
	''' Adds a Setting_Group_CD is null clause
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Setting_Group_CD_IsNull()
		m_DataQuery.AddCriteria("Setting_Group_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds a Setting_Group_CD is not null clause
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Setting_Group_CD_IsNotNull()
		m_DataQuery.AddCriteria("Setting_Group_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Add a Ref_Settings_Type_CD where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Ref_Settings_Type_CD_Equals(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		' Blank input adds nothing, and the untrimmed value is matched.
		m_DataQuery.AddCriteria("Ref_Settings_Type_CD", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Add a Ref_Settings_Type_CD LIKE where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Ref_Settings_Type_CD_Contains(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		m_DataQuery.AddCriteria("Ref_Settings_Type_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' Add a Ref_Settings_Type_CD startwith LIKE where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Ref_Settings_Type_CD_StartsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		m_DataQuery.AddCriteria("Ref_Settings_Type_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' Add a Ref_Settings_Type_CD endswith LIKE where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Ref_Settings_Type_CD_EndsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		m_DataQuery.AddCriteria("Ref_Settings_Type_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' Add a Ref_Settings_Type_CD equals case insensitive where condition
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Ref_Settings_Type_CD_EqualsNoCase(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		m_DataQuery.AddCriteria("Ref_Settings_Type_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Add a Ref_Settings_Type_CD where condition
	''' </summary>
	''' <remarks>
	'''	QueryOptions Possible values" C = Contain, E = Equals, SW = Starts with, EW = Ends with
	''' </remarks>
	Public Sub SetWhere_Ref_Settings_Type_CD(value As String, QueryOption As String)
		' Option codes as for Ref_Setting_CD. An unknown code adds nothing.
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Exit Sub
		If QueryOption = "C" Then 'This is another way of defining Contain same as EndsWith, StartsWith
			m_DataQuery.AddCriteria("Ref_Settings_Type_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Ref_Settings_Type_CD", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Ref_Settings_Type_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Ref_Settings_Type_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			' ENC matches SetWhere_Ref_Settings_Type_CD_EqualsNoCase.
			m_DataQuery.AddCriteria("Ref_Settings_Type_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Adds Ref_Settings_Type_CD within list of values
	''' </summary>
	''' <param name="values"></param>
	''' <remarks></remarks>
	Public Sub SetWhere_Ref_Settings_Type_CD_IN_List(ByVal values As List(Of String))
		' values must not be Nothing. An empty list adds nothing.
		If values.Count <= 0 Then Exit Sub

		Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
		criteria.colname = "Ref_Settings_Type_CD"
		criteria.op = GalriVik.DataqueryOps.InQuery
		criteria.StaticInValues = values
	End Sub

	''' <summary>
	''' Adds a Ref_Settings_Type_CD is null clause
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Ref_Settings_Type_CD_IsNull()
		m_DataQuery.AddCriteria("Ref_Settings_Type_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds a Ref_Settings_Type_CD is not null clause
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetWhere_Ref_Settings_Type_CD_IsNotNull()
		m_DataQuery.AddCriteria("Ref_Settings_Type_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
End Class
