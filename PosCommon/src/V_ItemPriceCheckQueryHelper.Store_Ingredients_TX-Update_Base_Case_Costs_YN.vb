' Builds query filters by adding criteria to the shared m_DataQuery object, with one group of
' public methods for each column. Each group has fixed-operator setters, a dispatcher that picks
' the operator from a short option code, an IN-list setter, and null and not-null setters. Every
' column is passed to AddCriteria with the type name "String". The text setters quietly skip null
' or blank input, so a caller can forward raw input fields and only the filled-in ones become
' conditions. Nothing here reads back or clears criteria, so each call adds to whatever earlier
' calls already put on the query.
Partial Public Class V_ItemPriceCheckQueryHelper
	Inherits GalriVik.BaseQueryHelper


	''' <summary>
	''' Maps QueryOption to an operator: "C" gives Contains, "E" or empty gives _Equals without the
	''' trailing flag, "SW" gives StartsWith, "EW" gives EndsWith, and "ENC" gives _Equals with the
	''' trailing True flag. Any other code, such as "X", falls through every branch and adds no
	''' criterion, without raising an error.
	''' </summary>
	Public Sub SetWhere_Store_Ingredients_TX(ByVal value As String, ByVal QueryOption As String)
		' The Nothing test must come before value.Trim, because Trim would throw a
		' NullReferenceException on a null string.
		If value Is Nothing Then Return
		' Whitespace-only input counts as no filter: "   ".Trim gives "", so the method returns. A
		' value such as " ab " passes and is sent with its spaces intact, because the trimmed copy
		' is used only for this test.
		If String.IsNullOrEmpty(value.Trim) Then Return
		If QueryOption = "C" Then
			m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Restricts Store_Ingredients_TX to a fixed set of values by configuring an InQuery criterion
	''' instead of calling AddCriteria.
	''' </summary>
	Public Sub SetWhere_Store_Ingredients_TX_IN_List(ByVal values As List(Of String))
		' An empty list returns before any criterion is created. A Nothing list is not checked and
		' fails at .Count with a NullReferenceException.
		If values.Count <= 0 Then Return
		' The criterion comes from DataQuery.NewQueryCriteria and is then filled in place; unlike
		' the other setters, it is not passed through m_DataQuery.AddCriteria here.
		Dim criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria

		criteria.colname = "Store_Ingredients_TX"
		criteria.op = GalriVik.DataqueryOps.InQuery
		' The caller's list is attached as given, with no trimming and no removal of blank or
		' duplicate entries.
		criteria.StaticInValues = values
	End Sub

	''' <summary>
	''' Takes no input and has no guard, so each call invokes AddCriteria again; String.Empty only
	''' fills the value argument that the call's signature needs.
	''' </summary>
	Public Sub SetWhere_Store_Ingredients_TX_IsNull()
		m_DataQuery.AddCriteria("Store_Ingredients_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Nothing here stops a caller from also calling the IsNull setter for this column, in which
	''' case both criteria are added.
	''' </summary>
	Public Sub SetWhere_Store_Ingredients_TX_IsNotNull()
		m_DataQuery.AddCriteria("Store_Ingredients_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Exact match on Store_Name_TX. This setter omits the trailing True flag, which makes it the
	''' same call the dispatcher makes for "E" or an empty option.
	''' </summary>
	Public Sub SetWhere_Store_Name_TX_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Substring match with the trailing True flag; like the other text setters, it adds nothing
	''' for null or blank input.
	''' </summary>
	Public Sub SetWhere_Store_Name_TX_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' Prefix match, passed with the same trailing True flag as the Contains and EndsWith setters.
	''' </summary>
	Public Sub SetWhere_Store_Name_TX_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' Suffix match; a value of "  " is rejected by the blank check, so it can never become an
	''' "ends with spaces" filter.
	''' </summary>
	Public Sub SetWhere_Store_Name_TX_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' Uses the same operator as the Equals setter plus the trailing True flag, the same call the
	''' dispatcher makes for "ENC".
	''' </summary>
	Public Sub SetWhere_Store_Name_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Uses the same option-code mapping as the Store_Ingredients_TX dispatcher. For example,
	''' ("Main", "SW") adds a StartsWith criterion and ("Main", "") adds a plain _Equals criterion.
	''' ("Main", "sw") adds nothing, because under the default Option Compare Binary the codes are
	''' matched case-sensitively.
	''' </summary>
	Public Sub SetWhere_Store_Name_TX(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		If QueryOption = "C" Then
			m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Builds an InQuery criterion for Store_Name_TX from the list. An empty list is ignored, and a
	''' Nothing list throws at .Count.
	''' </summary>
	Public Sub SetWhere_Store_Name_TX_IN_List(ByVal values As List(Of String))
		If values.Count <= 0 Then Return
		Dim criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria

		criteria.colname = "Store_Name_TX"
		criteria.op = GalriVik.DataqueryOps.InQuery
		criteria.StaticInValues = values
	End Sub

	''' <summary>
	''' Adds a null test on Store_Name_TX with no input check; repeated calls add repeated criteria.
	''' </summary>
	Public Sub SetWhere_Store_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Store_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds a not-null test on Store_Name_TX, unconditionally on every call.
	''' </summary>
	Public Sub SetWhere_Store_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Store_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' No_Name_Overwrite_YN is still sent as a "String" column, so the value is passed to the query
	''' as text and is not converted to a Boolean.
	''' </summary>
	Public Sub SetWhere_No_Name_Overwrite_YN_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' A short value such as "Y" passes the blank check, because only empty or whitespace-only
	''' input is rejected.
	''' </summary>
	Public Sub SetWhere_No_Name_Overwrite_YN_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' Prefix match on No_Name_Overwrite_YN, with the same guards and trailing flag as the other
	''' partial-match setters.
	''' </summary>
	Public Sub SetWhere_No_Name_Overwrite_YN_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' Suffix match; the value is passed untrimmed, so surrounding spaces become part of the
	''' criterion.
	''' </summary>
	Public Sub SetWhere_No_Name_Overwrite_YN_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' Same as the Equals setter except for the trailing True flag.
	''' </summary>
	Public Sub SetWhere_No_Name_Overwrite_YN_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Same option dispatch as the other columns; for example, ("N", "C") adds a Contains
	''' criterion, and ("N", "ENC") adds _Equals with the trailing flag.
	''' </summary>
	Public Sub SetWhere_No_Name_Overwrite_YN(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		If QueryOption = "C" Then
			m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' InQuery setter for No_Name_Overwrite_YN; it returns on an empty list and throws on a Nothing
	''' list before any criterion exists.
	''' </summary>
	Public Sub SetWhere_No_Name_Overwrite_YN_IN_List(ByVal values As List(Of String))
		If values.Count <= 0 Then Return
		Dim criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria

		criteria.colname = "No_Name_Overwrite_YN"
		criteria.op = GalriVik.DataqueryOps.InQuery
		criteria.StaticInValues = values
	End Sub

	''' <summary>
	''' Null test on No_Name_Overwrite_YN; no argument, so there is no guard.
	''' </summary>
	Public Sub SetWhere_No_Name_Overwrite_YN_IsNull()
		m_DataQuery.AddCriteria("No_Name_Overwrite_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Not-null test on No_Name_Overwrite_YN; each call invokes AddCriteria again.
	''' </summary>
	Public Sub SetWhere_No_Name_Overwrite_YN_IsNotNull()
		m_DataQuery.AddCriteria("No_Name_Overwrite_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Exact match on No_Ingredients_Overwrite_YN without the trailing flag; null or blank input
	''' adds nothing.
	''' </summary>
	Public Sub SetWhere_No_Ingredients_Overwrite_YN_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Contains match; like every text setter, it passes the original string rather than
	''' value.Trim.
	''' </summary>
	Public Sub SetWhere_No_Ingredients_Overwrite_YN_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' Prefix match on No_Ingredients_Overwrite_YN with the trailing True flag.
	''' </summary>
	Public Sub SetWhere_No_Ingredients_Overwrite_YN_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' Suffix match on No_Ingredients_Overwrite_YN with the trailing True flag.
	''' </summary>
	Public Sub SetWhere_No_Ingredients_Overwrite_YN_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' Equality with the trailing True flag, the counterpart of the dispatcher's "ENC" code.
	''' </summary>
	Public Sub SetWhere_No_Ingredients_Overwrite_YN_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Uses the shared option mapping; an unrecognized code leaves the query unchanged, so a typo
	''' in QueryOption makes the filter silently disappear.
	''' </summary>
	Public Sub SetWhere_No_Ingredients_Overwrite_YN(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		If QueryOption = "C" Then
			m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	Public Sub SetWhere_No_Ingredients_Overwrite_YN_IN_List(ByVal values As List(Of String))
		' An empty list adds no criterion, which means "no restriction" rather than "match
		' nothing".
		If values.Count <= 0 Then Return
		Dim criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria

		criteria.colname = "No_Ingredients_Overwrite_YN"
		criteria.op = GalriVik.DataqueryOps.InQuery
		criteria.StaticInValues = values
	End Sub

	''' <summary>
	''' Null test on No_Ingredients_Overwrite_YN, added on every call.
	''' </summary>
	Public Sub SetWhere_No_Ingredients_Overwrite_YN_IsNull()
		m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Not-null test on No_Ingredients_Overwrite_YN, added on every call.
	''' </summary>
	Public Sub SetWhere_No_Ingredients_Overwrite_YN_IsNotNull()
		m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Exact match on Label_Format_TX; the value goes through untrimmed, so "A1 " and "A1" are
	''' different criteria.
	''' </summary>
	Public Sub SetWhere_Label_Format_TX_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Substring match on Label_Format_TX.
	''' </summary>
	Public Sub SetWhere_Label_Format_TX_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' Prefix match on Label_Format_TX.
	''' </summary>
	Public Sub SetWhere_Label_Format_TX_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' Suffix match on Label_Format_TX.
	''' </summary>
	Public Sub SetWhere_Label_Format_TX_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' Equality with the trailing True flag, as the dispatcher uses for "ENC".
	''' </summary>
	Public Sub SetWhere_Label_Format_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' For example, (" ", "C") returns at the blank check before the option is looked at, so even a
	''' valid code adds nothing when the value is blank.
	''' </summary>
	Public Sub SetWhere_Label_Format_TX(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		If QueryOption = "C" Then
			m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' InQuery setter for Label_Format_TX; blank strings inside the list are not filtered out,
	''' unlike single-value input.
	''' </summary>
	Public Sub SetWhere_Label_Format_TX_IN_List(ByVal values As List(Of String))
		If values.Count <= 0 Then Return
		Dim criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria

		criteria.colname = "Label_Format_TX"
		criteria.op = GalriVik.DataqueryOps.InQuery
		criteria.StaticInValues = values
	End Sub

	''' <summary>
	''' Null test on Label_Format_TX.
	''' </summary>
	Public Sub SetWhere_Label_Format_TX_IsNull()
		m_DataQuery.AddCriteria("Label_Format_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Not-null test on Label_Format_TX.
	''' </summary>
	Public Sub SetWhere_Label_Format_TX_IsNotNull()
		m_DataQuery.AddCriteria("Label_Format_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Exact match on Force_Tare_YN, sent as text with type name "String".
	''' </summary>
	Public Sub SetWhere_Force_Tare_YN_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Contains match on Force_Tare_YN.
	''' </summary>
	Public Sub SetWhere_Force_Tare_YN_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' Prefix match on Force_Tare_YN.
	''' </summary>
	Public Sub SetWhere_Force_Tare_YN_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' Suffix match on Force_Tare_YN.
	''' </summary>
	Public Sub SetWhere_Force_Tare_YN_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' Equality on Force_Tare_YN with the trailing True flag.
	''' </summary>
	Public Sub SetWhere_Force_Tare_YN_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Same dispatch table; ("Y", "E") and ("Y", Nothing) produce the same plain _Equals call.
	''' </summary>
	Public Sub SetWhere_Force_Tare_YN(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		If QueryOption = "C" Then
			m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' InQuery setter for Force_Tare_YN; it returns early on an empty list.
	''' </summary>
	Public Sub SetWhere_Force_Tare_YN_IN_List(ByVal values As List(Of String))
		If values.Count <= 0 Then Return
		Dim criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria

		criteria.colname = "Force_Tare_YN"
		criteria.op = GalriVik.DataqueryOps.InQuery
		criteria.StaticInValues = values
	End Sub

	''' <summary>
	''' Null test on Force_Tare_YN.
	''' </summary>
	Public Sub SetWhere_Force_Tare_YN_IsNull()
		m_DataQuery.AddCriteria("Force_Tare_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Not-null test on Force_Tare_YN.
	''' </summary>
	Public Sub SetWhere_Force_Tare_YN_IsNotNull()
		m_DataQuery.AddCriteria("Force_Tare_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Exact match on Product_Group_TX; null or whitespace-only values are ignored.
	''' </summary>
	Public Sub SetWhere_Product_Group_TX_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Substring match on Product_Group_TX.
	''' </summary>
	Public Sub SetWhere_Product_Group_TX_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' Prefix match on Product_Group_TX.
	''' </summary>
	Public Sub SetWhere_Product_Group_TX_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' Suffix match on Product_Group_TX.
	''' </summary>
	Public Sub SetWhere_Product_Group_TX_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' Equality on Product_Group_TX with the trailing True flag.
	''' </summary>
	Public Sub SetWhere_Product_Group_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Uses the shared option mapping; calling it twice with different codes adds two criteria on
	''' Product_Group_TX, because nothing replaces an earlier one.
	''' </summary>
	Public Sub SetWhere_Product_Group_TX(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		If QueryOption = "C" Then
			m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' InQuery setter for Product_Group_TX; the list object itself is assigned to StaticInValues.
	''' </summary>
	Public Sub SetWhere_Product_Group_TX_IN_List(ByVal values As List(Of String))
		If values.Count <= 0 Then Return
		Dim criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria

		criteria.colname = "Product_Group_TX"
		criteria.op = GalriVik.DataqueryOps.InQuery
		criteria.StaticInValues = values
	End Sub

	''' <summary>
	''' Null test on Product_Group_TX.
	''' </summary>
	Public Sub SetWhere_Product_Group_TX_IsNull()
		m_DataQuery.AddCriteria("Product_Group_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Not-null test on Product_Group_TX.
	''' </summary>
	Public Sub SetWhere_Product_Group_TX_IsNotNull()
		m_DataQuery.AddCriteria("Product_Group_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Exact match on Update_Base_Case_Costs_YN, sent as text.
	''' </summary>
	Public Sub SetWhere_Update_Base_Case_Costs_YN_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Contains match on Update_Base_Case_Costs_YN.
	''' </summary>
	Public Sub SetWhere_Update_Base_Case_Costs_YN_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' Prefix match on Update_Base_Case_Costs_YN.
	''' </summary>
	Public Sub SetWhere_Update_Base_Case_Costs_YN_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' Suffix match on Update_Base_Case_Costs_YN.
	''' </summary>
	Public Sub SetWhere_Update_Base_Case_Costs_YN_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' Equality on Update_Base_Case_Costs_YN with the trailing True flag.
	''' </summary>
	Public Sub SetWhere_Update_Base_Case_Costs_YN_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Same option dispatch as every other column here: "C", "E" or empty, "SW", "EW" and "ENC"
	''' each add one criterion, and anything else adds none.
	''' </summary>
	Public Sub SetWhere_Update_Base_Case_Costs_YN(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim) Then Return
		If QueryOption = "C" Then
			m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' InQuery setter for Update_Base_Case_Costs_YN; an empty list returns and a Nothing list
	''' throws at .Count.
	''' </summary>
	Public Sub SetWhere_Update_Base_Case_Costs_YN_IN_List(ByVal values As List(Of String))
		If values.Count <= 0 Then Return
		Dim criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria

		criteria.colname = "Update_Base_Case_Costs_YN"
		criteria.op = GalriVik.DataqueryOps.InQuery
		criteria.StaticInValues = values
	End Sub

	''' <summary>
	''' Null test on Update_Base_Case_Costs_YN, added unconditionally.
	''' </summary>
	Public Sub SetWhere_Update_Base_Case_Costs_YN_IsNull()
		m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Not-null test on Update_Base_Case_Costs_YN, added unconditionally.
	''' </summary>
	Public Sub SetWhere_Update_Base_Case_Costs_YN_IsNotNull()
		m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

End Class
