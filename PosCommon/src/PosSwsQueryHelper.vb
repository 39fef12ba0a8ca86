' Collects filter conditions for one query over the listed columns and sets the default ordering
' to the STUFF_WE_SELL_Id column. Most setters check their argument and, if it passes, hand one
' condition to m_DataQuery.AddCriteria. The list, range and truncated-date setters instead fill in
' a criteria object obtained from NewQueryCriteria. All calls on one instance work on the same
' inherited query state and may come in any order, and nothing here removes a condition once
' added. Text or numeric string input that is blank or fails parsing is skipped without an error,
' so raw form fields can be passed straight through.
Imports System
Imports GalriVik
''' <summary>
''' Relies on BaseQueryHelper for m_DataQuery, DataQuery and OrderBy, none of which is declared in
''' this class.
''' </summary>
Public Class PosSwsQueryHelper
	Inherits BaseQueryHelper


	''' <summary>
	''' Runs the base constructor before assigning OrderBy, so the sort column set here wins over
	''' anything the base sets; a caller can still overwrite it after construction.
	''' </summary>
	Public Sub New()
		MyBase.New()
		' Ordering uses the column name as text, so it must match the same spelling the criteria
		' setters below use for that column.
		Me.OrderBy = "STUFF_WE_SELL_Id"

	End Sub

	''' <summary>
	''' Whitespace-only input such as three spaces fails the Trim test and adds nothing, but a value
	''' that passes is handed to AddCriteria untrimmed, so " ABC " keeps its spaces.
	''' </summary>
	Public Sub SetWhere_SKU_TX_Equals(value as String)
		' The IsNot Nothing test must come first: AndAlso short-circuits, so Value.Trim() is never
		' called on Nothing and no NullReferenceException can arise here.
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			' No fifth argument is passed, which is the only thing that separates this call from
			' the one in SetWhere_SKU_TX_EqualsNoCase.
			m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Same null-and-blank guard as the equality setter; the Contains operator goes out with True
	''' as the fifth argument, the flag that every pattern-style setter in this class passes.
	''' </summary>
	Public Sub SetWhere_SKU_TX_Contains(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("SKU_TX", value, "String", Dataqueryops.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Prefix form; "AB" passes the guard and becomes StartsWith "AB" with the trailing True, while
	''' Nothing or "" adds nothing.
	''' </summary>
	Public Sub SetWhere_SKU_TX_StartsWith(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("SKU_TX", value, "String", Dataqueryops.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Suffix form with the same guard and the same trailing True as the prefix and substring
	''' setters.
	''' </summary>
	Public Sub SetWhere_SKU_TX_EndsWith(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("SKU_TX", value, "String", Dataqueryops.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Uses the very same _Equals operator as SetWhere_SKU_TX_Equals; the trailing True is the
	''' whole difference between the two calls.
	''' </summary>
	Public Sub SetWhere_SKU_TX_EqualsNoCase(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("SKU_TX", value, "String", Dataqueryops._Equals, True)
		End If
	End Sub


	''' <summary>
	''' Maps a short option code to one of the five single-value forms above: "C" substring, "E"
	''' plain equality, "SW" prefix, "EW" suffix, "ENC" equality with the trailing True. Any other
	''' code, such as "X", adds nothing.
	''' </summary>
	Public Sub SetWhere_SKU_TX(value As String, QueryOption as String)
		' A blank value ends the method before QueryOption is looked at, so a code alone never
		' adds a condition.
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
		' Branches are tried top to bottom and the first match wins; a Nothing code compares equal
		' to String.Empty in VB string comparison, so it falls to the plain-equality branch below.
		If queryOption = "C" Then
			m_DataQuery.AddCriteria("SKU_TX",Value, "String", Dataqueryops.Contains  ,True)
		ElseIf queryOption = "E" or queryOption = String.empty Then
			' Reached for "E" and for an empty or Nothing code, which makes plain equality the
			' behaviour when a caller passes no code.
			m_DataQuery.AddCriteria("SKU_TX",value, "String", Dataqueryops._Equals)
		ElseIf queryOption = "SW" Then
			' With value "AB" and code "SW" this adds StartsWith "AB" with the trailing True.
			m_DataQuery.AddCriteria("SKU_TX",value, "String", Dataqueryops.STartsWith ,True)
		ElseIf queryOption = "EW" Then
			m_DataQuery.AddCriteria("SKU_TX",value, "String", Dataqueryops.EndsWith ,True)
		ElseIf queryOption = "ENC" or queryOption = String.empty Then
			' The "ENC" code passes the same _Equals operator as "E", with True appended.
			m_DataQuery.AddCriteria("SKU_TX",value, "String", Dataqueryops._Equals  ,True)
		End If
		End If
	End Sub


	''' <summary>
	''' An empty list adds nothing; a Nothing list is not checked and throws NullReferenceException
	''' at values.Count. Entries are neither trimmed nor tested for blanks, unlike the single-value
	''' setters.
	''' </summary>
	Public Sub SetWhere_SKU_TX_IN_List(values As List(Of String))
		Dim criteria As GalriVik.DataQueryCriteria
		If values.Count > 0 Then
			' The criteria comes from DataQuery.NewQueryCriteria instead of AddCriteria and is
			' then filled in field by field; no DataType is set on it.
			criteria = DataQuery.NewQueryCriteria()
			criteria.colname = "SKU_TX"
			criteria.Op = Dataqueryops.InQuery
			' The caller's list object is assigned as it stands; this line makes no copy of it.
			criteria.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Takes no input and adds the condition on every call; String.Empty only fills the value
	''' argument, and the "String" tag matches the other SKU_TX setters.
	''' </summary>
	Public Sub SetWhere_SKU_TX_IsNull()
		m_DataQuery.AddCriteria("SKU_TX", String.empty, "String", Dataqueryops.IsNull)
	End Sub

	''' <summary>
	''' Counterpart of the null test; calling both on one instance adds both conditions, since
	''' neither setter checks for the other.
	''' </summary>
	Public Sub SetWhere_SKU_TX_IsNotNull()
		m_DataQuery.AddCriteria("SKU_TX", String.empty, "String", Dataqueryops.IsNotNull)
	End Sub


	''' <summary>
	''' Treats zero as no filter: "0" or "0.00" passes IsNumeric but fails Value &lt;&gt; 0, so
	''' nothing is added, while "17" becomes cDec 17 with the "Decimal" tag.
	''' </summary>
	Public Sub SetWhere_STUFF_WE_SELL_Id_Equals(value as String)
		' AndAlso evaluates left to right, so IsNumeric has already rejected text such as "abc"
		' before the implicit string-to-number conversion in Value <> 0 runs; that conversion
		' would otherwise throw InvalidCastException.
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  AndAlso IsNumeric(Value) AndAlso Value <> 0 Then
			m_DataQuery.AddCriteria("STUFF_WE_SELL_Id", cDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Unlike the equality setter, zero is allowed here, so "0" adds a greater-than-zero condition.
	''' </summary>
	Public Sub SetWhere_STUFF_WE_SELL_Id_GreaterThan(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) AndAlso IsNumeric(Value) Then
			' The original string is passed rather than a cDec result, with "Decimal" as the type
			' tag beside it.
			m_DataQuery.AddCriteria("STUFF_WE_SELL_Id", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' List entries stay strings and are not run through IsNumeric, so text such as "abc" in the
	''' list is not filtered out here.
	''' </summary>
	Public Sub SetWhere_STUFF_WE_SELL_Id_IN_List(values As List(Of String))
		Dim criteria As GalriVik.DataQueryCriteria
		If values.Count > 0 Then
			criteria = DataQuery.NewQueryCriteria()
			criteria.colname = "STUFF_WE_SELL_Id"
			criteria.Op = Dataqueryops.InQuery
			criteria.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Adds the null test on every call; the "Decimal" tag keeps it consistent with the other
	''' STUFF_WE_SELL_Id setters.
	''' </summary>
	Public Sub SetWhere_STUFF_WE_SELL_Id_IsNull()
		m_DataQuery.AddCriteria("STUFF_WE_SELL_Id", String.empty, "Decimal", Dataqueryops.IsNull)
	End Sub

	''' <summary>
	''' No input and no guard, so each call adds one more not-null condition.
	''' </summary>
	Public Sub SetWhere_STUFF_WE_SELL_Id_IsNotNull()
		m_DataQuery.AddCriteria("STUFF_WE_SELL_Id", String.empty, "Decimal", Dataqueryops.IsNotNull)
	End Sub


	''' <summary>
	''' A value of two spaces is skipped, while "Milk" is passed untouched with no trailing flag,
	''' the plain equality form for NAME_TX.
	''' </summary>
	Public Sub SetWhere_NAME_TX_Equals(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("NAME_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Substring test with the trailing True; " x " keeps its spaces because Trim is used only for
	''' the blank check.
	''' </summary>
	Public Sub SetWhere_NAME_TX_Contains(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("NAME_TX", value, "String", Dataqueryops.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Prefix form for NAME_TX with the same guard and flag as the substring setter.
	''' </summary>
	Public Sub SetWhere_NAME_TX_StartsWith(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("NAME_TX", value, "String", Dataqueryops.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Suffix form; null or whitespace-only input adds nothing.
	''' </summary>
	Public Sub SetWhere_NAME_TX_EndsWith(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("NAME_TX", value, "String", Dataqueryops.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Differs from SetWhere_NAME_TX_Equals only by the True passed after _Equals.
	''' </summary>
	Public Sub SetWhere_NAME_TX_EqualsNoCase(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("NAME_TX", value, "String", Dataqueryops._Equals, True)
		End If
	End Sub


	''' <summary>
	''' Code dispatcher for NAME_TX: value "ab" with code "SW" adds StartsWith "ab" with True, code
	''' "" adds plain _Equals, and an unknown code such as "Q" adds nothing.
	''' </summary>
	Public Sub SetWhere_NAME_TX(value As String, QueryOption as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
		' "C" is checked first; the order matters only for which branch an empty code reaches.
		If queryOption = "C" Then
			m_DataQuery.AddCriteria("NAME_TX",Value, "String", Dataqueryops.Contains  ,True)
		ElseIf queryOption = "E" or queryOption = String.empty Then
			' Chosen for "E" and for an empty or Nothing code.
			m_DataQuery.AddCriteria("NAME_TX",value, "String", Dataqueryops._Equals)
		ElseIf queryOption = "SW" Then
			m_DataQuery.AddCriteria("NAME_TX",value, "String", Dataqueryops.STartsWith ,True)
		ElseIf queryOption = "EW" Then
			m_DataQuery.AddCriteria("NAME_TX",value, "String", Dataqueryops.EndsWith ,True)
		ElseIf queryOption = "ENC" or queryOption = String.empty Then
			m_DataQuery.AddCriteria("NAME_TX",value, "String", Dataqueryops._Equals  ,True)
		End If
		End If
	End Sub


	''' <summary>
	''' Empty list: nothing added. Non-empty list: one InQuery criteria holding every entry,
	''' duplicates included, since nothing here removes them.
	''' </summary>
	Public Sub SetWhere_NAME_TX_IN_List(values As List(Of String))
		Dim criteria As GalriVik.DataQueryCriteria
		If values.Count > 0 Then
			' Filled in after creation rather than passed to AddCriteria, so colname, Op and
			' StaticInValues are the only fields this method sets.
			criteria = DataQuery.NewQueryCriteria()
			criteria.colname = "NAME_TX"
			criteria.Op = Dataqueryops.InQuery
			criteria.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Needs no value, so it is added on every call, repeated calls included.
	''' </summary>
	Public Sub SetWhere_NAME_TX_IsNull()
		m_DataQuery.AddCriteria("NAME_TX", String.empty, "String", Dataqueryops.IsNull)
	End Sub

	''' <summary>
	''' Adds the not-null test for NAME_TX unconditionally.
	''' </summary>
	Public Sub SetWhere_NAME_TX_IsNotNull()
		m_DataQuery.AddCriteria("NAME_TX", String.empty, "String", Dataqueryops.IsNotNull)
	End Sub


	''' <summary>
	''' Equality for TAX_NY; Nothing and whitespace-only input are both treated as absent and add
	''' nothing.
	''' </summary>
	Public Sub SetWhere_TAX_NY_Equals(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("TAX_NY", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Substring test with the trailing True; the value keeps any surrounding spaces.
	''' </summary>
	Public Sub SetWhere_TAX_NY_Contains(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("TAX_NY", value, "String", Dataqueryops.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Prefix form with the same guard; input "N" passes and is sent as is.
	''' </summary>
	Public Sub SetWhere_TAX_NY_StartsWith(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("TAX_NY", value, "String", Dataqueryops.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Suffix form for TAX_NY with the shared guard and trailing True.
	''' </summary>
	Public Sub SetWhere_TAX_NY_EndsWith(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("TAX_NY", value, "String", Dataqueryops.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Same operator as the plain TAX_NY equality setter, with True appended as the fifth argument.
	''' </summary>
	Public Sub SetWhere_TAX_NY_EqualsNoCase(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("TAX_NY", value, "String", Dataqueryops._Equals, True)
		End If
	End Sub


	''' <summary>
	''' For TAX_NY the blank-value check runs before the code is examined, so ("", "C") adds nothing
	''' at all.
	''' </summary>
	Public Sub SetWhere_TAX_NY(value As String, QueryOption as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
		' With ("N", "C") this branch adds a substring test for "N" with True.
		If queryOption = "C" Then
			m_DataQuery.AddCriteria("TAX_NY",Value, "String", Dataqueryops.Contains  ,True)
		ElseIf queryOption = "E" or queryOption = String.empty Then
			' Plain equality without the flag, reached by "E" or an empty or Nothing code.
			m_DataQuery.AddCriteria("TAX_NY",value, "String", Dataqueryops._Equals)
		ElseIf queryOption = "SW" Then
			m_DataQuery.AddCriteria("TAX_NY",value, "String", Dataqueryops.STartsWith ,True)
		ElseIf queryOption = "EW" Then
			m_DataQuery.AddCriteria("TAX_NY",value, "String", Dataqueryops.EndsWith ,True)
		ElseIf queryOption = "ENC" or queryOption = String.empty Then
			' The "ENC" code lands here, giving the flagged equality.
			m_DataQuery.AddCriteria("TAX_NY",value, "String", Dataqueryops._Equals  ,True)
		End If
		End If
	End Sub


	''' <summary>
	''' A Nothing list is not guarded against and throws at values.Count; a list with zero entries
	''' adds nothing.
	''' </summary>
	Public Sub SetWhere_TAX_NY_IN_List(values As List(Of String))
		Dim criteria As GalriVik.DataQueryCriteria
		If values.Count > 0 Then
			criteria = DataQuery.NewQueryCriteria()
			' Column name is set as text and must match the spelling used by the other TAX_NY
			' setters.
			criteria.colname = "TAX_NY"
			criteria.Op = Dataqueryops.InQuery
			criteria.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Always adds; no argument means there is nothing to validate.
	''' </summary>
	Public Sub SetWhere_TAX_NY_IsNull()
		m_DataQuery.AddCriteria("TAX_NY", String.empty, "String", Dataqueryops.IsNull)
	End Sub

	''' <summary>
	''' Always adds the not-null test for TAX_NY.
	''' </summary>
	Public Sub SetWhere_TAX_NY_IsNotNull()
		m_DataQuery.AddCriteria("TAX_NY", String.empty, "String", Dataqueryops.IsNotNull)
	End Sub


	''' <summary>
	''' Equality for activ_yn; a value is only skipped when it is Nothing or all whitespace.
	''' </summary>
	Public Sub SetWhere_activ_yn_Equals(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Substring form with the trailing True for activ_yn.
	''' </summary>
	Public Sub SetWhere_activ_yn_Contains(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("activ_yn", value, "String", Dataqueryops.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Prefix form; the value is sent untrimmed once it passes the blank check.
	''' </summary>
	Public Sub SetWhere_activ_yn_StartsWith(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("activ_yn", value, "String", Dataqueryops.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Suffix form with the shared guard.
	''' </summary>
	Public Sub SetWhere_activ_yn_EndsWith(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("activ_yn", value, "String", Dataqueryops.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Flagged equality; the same _Equals operator as the plain setter, with True appended.
	''' </summary>
	Public Sub SetWhere_activ_yn_EqualsNoCase(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("activ_yn", value, "String", Dataqueryops._Equals, True)
		End If
	End Sub


	''' <summary>
	''' Dispatcher for activ_yn with the same code table: "C", "E" or empty, "SW", "EW", "ENC";
	''' other codes add nothing.
	''' </summary>
	Public Sub SetWhere_activ_yn(value As String, QueryOption as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
		If queryOption = "C" Then
			m_DataQuery.AddCriteria("activ_yn",Value, "String", Dataqueryops.Contains  ,True)
		ElseIf queryOption = "E" or queryOption = String.empty Then
			' Default branch for an empty or Nothing code as well as "E".
			m_DataQuery.AddCriteria("activ_yn",value, "String", Dataqueryops._Equals)
		ElseIf queryOption = "SW" Then
			m_DataQuery.AddCriteria("activ_yn",value, "String", Dataqueryops.STartsWith ,True)
		ElseIf queryOption = "EW" Then
			m_DataQuery.AddCriteria("activ_yn",value, "String", Dataqueryops.EndsWith ,True)
		ElseIf queryOption = "ENC" or queryOption = String.empty Then
			' Only the flag distinguishes this "ENC" result from the "E" result above.
			m_DataQuery.AddCriteria("activ_yn",value, "String", Dataqueryops._Equals  ,True)
		End If
		End If
	End Sub


	''' <summary>
	''' One InQuery criteria per call; calling this twice creates two separate criteria rather than
	''' merging the lists.
	''' </summary>
	Public Sub SetWhere_activ_yn_IN_List(values As List(Of String))
		Dim criteria As GalriVik.DataQueryCriteria
		If values.Count > 0 Then
			criteria = DataQuery.NewQueryCriteria()
			criteria.colname = "activ_yn"
			criteria.Op = Dataqueryops.InQuery
			' The list passed in becomes StaticInValues directly, with no filtering of blank
			' entries.
			criteria.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Adds the null test for activ_yn on every call.
	''' </summary>
	Public Sub SetWhere_activ_yn_IsNull()
		m_DataQuery.AddCriteria("activ_yn", String.empty, "String", Dataqueryops.IsNull)
	End Sub

	''' <summary>
	''' Adds the not-null test for activ_yn on every call.
	''' </summary>
	Public Sub SetWhere_activ_yn_IsNotNull()
		m_DataQuery.AddCriteria("activ_yn", String.empty, "String", Dataqueryops.IsNotNull)
	End Sub


	''' <summary>
	''' Equality on prompt_for_price_yn; blank input adds nothing, so an empty form field leaves the
	''' column unfiltered.
	''' </summary>
	Public Sub SetWhere_prompt_for_price_yn_Equals(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("prompt_for_price_yn", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Substring form with the trailing True.
	''' </summary>
	Public Sub SetWhere_prompt_for_price_yn_Contains(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("prompt_for_price_yn", value, "String", Dataqueryops.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Prefix form with the trailing True.
	''' </summary>
	Public Sub SetWhere_prompt_for_price_yn_StartsWith(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("prompt_for_price_yn", value, "String", Dataqueryops.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Suffix form with the trailing True.
	''' </summary>
	Public Sub SetWhere_prompt_for_price_yn_EndsWith(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("prompt_for_price_yn", value, "String", Dataqueryops.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Flagged equality for prompt_for_price_yn; same operator as the plain form.
	''' </summary>
	Public Sub SetWhere_prompt_for_price_yn_EqualsNoCase(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("prompt_for_price_yn", value, "String", Dataqueryops._Equals, True)
		End If
	End Sub


	''' <summary>
	''' Dispatcher for prompt_for_price_yn; with ("Y", "EW") it adds EndsWith "Y" with True, and
	''' with ("Y", "Z") it adds nothing.
	''' </summary>
	Public Sub SetWhere_prompt_for_price_yn(value As String, QueryOption as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
		If queryOption = "C" Then
			m_DataQuery.AddCriteria("prompt_for_price_yn",Value, "String", Dataqueryops.Contains  ,True)
		ElseIf queryOption = "E" or queryOption = String.empty Then
			' Plain equality, taken for "E" and for a missing code.
			m_DataQuery.AddCriteria("prompt_for_price_yn",value, "String", Dataqueryops._Equals)
		ElseIf queryOption = "SW" Then
			m_DataQuery.AddCriteria("prompt_for_price_yn",value, "String", Dataqueryops.STartsWith ,True)
		ElseIf queryOption = "EW" Then
			m_DataQuery.AddCriteria("prompt_for_price_yn",value, "String", Dataqueryops.EndsWith ,True)
		ElseIf queryOption = "ENC" or queryOption = String.empty Then
			' Flagged equality for the "ENC" code.
			m_DataQuery.AddCriteria("prompt_for_price_yn",value, "String", Dataqueryops._Equals  ,True)
		End If
		End If
	End Sub


	''' <summary>
	''' Empty list means no condition; values are kept as strings with no type tag set.
	''' </summary>
	Public Sub SetWhere_prompt_for_price_yn_IN_List(values As List(Of String))
		Dim criteria As GalriVik.DataQueryCriteria
		If values.Count > 0 Then
			criteria = DataQuery.NewQueryCriteria()
			criteria.colname = "prompt_for_price_yn"
			criteria.Op = Dataqueryops.InQuery
			criteria.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' No guard; each call adds one null test for prompt_for_price_yn.
	''' </summary>
	Public Sub SetWhere_prompt_for_price_yn_IsNull()
		m_DataQuery.AddCriteria("prompt_for_price_yn", String.empty, "String", Dataqueryops.IsNull)
	End Sub

	''' <summary>
	''' No guard; each call adds one not-null test.
	''' </summary>
	Public Sub SetWhere_prompt_for_price_yn_IsNotNull()
		m_DataQuery.AddCriteria("prompt_for_price_yn", String.empty, "String", Dataqueryops.IsNotNull)
	End Sub


	''' <summary>
	''' Equality on pos_discountable_yn with the usual null-or-whitespace skip.
	''' </summary>
	Public Sub SetWhere_pos_discountable_yn_Equals(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("pos_discountable_yn", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Substring form, trailing True.
	''' </summary>
	Public Sub SetWhere_pos_discountable_yn_Contains(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("pos_discountable_yn", value, "String", Dataqueryops.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Prefix form, trailing True.
	''' </summary>
	Public Sub SetWhere_pos_discountable_yn_StartsWith(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("pos_discountable_yn", value, "String", Dataqueryops.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Suffix form, trailing True.
	''' </summary>
	Public Sub SetWhere_pos_discountable_yn_EndsWith(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("pos_discountable_yn", value, "String", Dataqueryops.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Flagged equality; only the trailing True differs from SetWhere_pos_discountable_yn_Equals.
	''' </summary>
	Public Sub SetWhere_pos_discountable_yn_EqualsNoCase(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("pos_discountable_yn", value, "String", Dataqueryops._Equals, True)
		End If
	End Sub


	''' <summary>
	''' Dispatcher for pos_discountable_yn; a blank value short-circuits before any code comparison.
	''' </summary>
	Public Sub SetWhere_pos_discountable_yn(value As String, QueryOption as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
		' Codes are compared as exact strings, so "C " with a trailing space matches no branch and
		' adds nothing.
		If queryOption = "C" Then
			m_DataQuery.AddCriteria("pos_discountable_yn",Value, "String", Dataqueryops.Contains  ,True)
		ElseIf queryOption = "E" or queryOption = String.empty Then
			' Reached for "E", empty or Nothing codes.
			m_DataQuery.AddCriteria("pos_discountable_yn",value, "String", Dataqueryops._Equals)
		ElseIf queryOption = "SW" Then
			m_DataQuery.AddCriteria("pos_discountable_yn",value, "String", Dataqueryops.STartsWith ,True)
		ElseIf queryOption = "EW" Then
			m_DataQuery.AddCriteria("pos_discountable_yn",value, "String", Dataqueryops.EndsWith ,True)
		ElseIf queryOption = "ENC" or queryOption = String.empty Then
			' Reached for "ENC".
			m_DataQuery.AddCriteria("pos_discountable_yn",value, "String", Dataqueryops._Equals  ,True)
		End If
		End If
	End Sub


	''' <summary>
	''' Throws on a Nothing list at values.Count; adds nothing for an empty one.
	''' </summary>
	Public Sub SetWhere_pos_discountable_yn_IN_List(values As List(Of String))
		Dim criteria As GalriVik.DataQueryCriteria
		If values.Count > 0 Then
			criteria = DataQuery.NewQueryCriteria()
			criteria.colname = "pos_discountable_yn"
			criteria.Op = Dataqueryops.InQuery
			criteria.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test for pos_discountable_yn, added unconditionally.
	''' </summary>
	Public Sub SetWhere_pos_discountable_yn_IsNull()
		m_DataQuery.AddCriteria("pos_discountable_yn", String.empty, "String", Dataqueryops.IsNull)
	End Sub

	''' <summary>
	''' Not-null test for pos_discountable_yn, added unconditionally.
	''' </summary>
	Public Sub SetWhere_pos_discountable_yn_IsNotNull()
		m_DataQuery.AddCriteria("pos_discountable_yn", String.empty, "String", Dataqueryops.IsNotNull)
	End Sub


	''' <summary>
	''' Equality for variable_weight_yn; Nothing, "" and "   " all add nothing.
	''' </summary>
	Public Sub SetWhere_variable_weight_yn_Equals(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("variable_weight_yn", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Substring form with the trailing True.
	''' </summary>
	Public Sub SetWhere_variable_weight_yn_Contains(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("variable_weight_yn", value, "String", Dataqueryops.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Prefix form with the trailing True.
	''' </summary>
	Public Sub SetWhere_variable_weight_yn_StartsWith(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("variable_weight_yn", value, "String", Dataqueryops.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Suffix form with the trailing True.
	''' </summary>
	Public Sub SetWhere_variable_weight_yn_EndsWith(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("variable_weight_yn", value, "String", Dataqueryops.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Flagged equality using the same _Equals operator.
	''' </summary>
	Public Sub SetWhere_variable_weight_yn_EqualsNoCase(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("variable_weight_yn", value, "String", Dataqueryops._Equals, True)
		End If
	End Sub


	''' <summary>
	''' Same five-code table as the other text dispatchers, applied to variable_weight_yn.
	''' </summary>
	Public Sub SetWhere_variable_weight_yn(value As String, QueryOption as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
		If queryOption = "C" Then
			m_DataQuery.AddCriteria("variable_weight_yn",Value, "String", Dataqueryops.Contains  ,True)
		ElseIf queryOption = "E" or queryOption = String.empty Then
			' Default branch when the code is "E", empty or Nothing.
			m_DataQuery.AddCriteria("variable_weight_yn",value, "String", Dataqueryops._Equals)
		ElseIf queryOption = "SW" Then
			m_DataQuery.AddCriteria("variable_weight_yn",value, "String", Dataqueryops.STartsWith ,True)
		ElseIf queryOption = "EW" Then
			m_DataQuery.AddCriteria("variable_weight_yn",value, "String", Dataqueryops.EndsWith ,True)
		ElseIf queryOption = "ENC" or queryOption = String.empty Then
			' "ENC" branch, the flagged equality.
			m_DataQuery.AddCriteria("variable_weight_yn",value, "String", Dataqueryops._Equals  ,True)
		End If
		End If
	End Sub


	''' <summary>
	''' Entries go in unvalidated; an entry of "" stays in the list handed to the criteria.
	''' </summary>
	Public Sub SetWhere_variable_weight_yn_IN_List(values As List(Of String))
		Dim criteria As GalriVik.DataQueryCriteria
		If values.Count > 0 Then
			criteria = DataQuery.NewQueryCriteria()
			criteria.colname = "variable_weight_yn"
			criteria.Op = Dataqueryops.InQuery
			criteria.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Adds the null test for variable_weight_yn every time.
	''' </summary>
	Public Sub SetWhere_variable_weight_yn_IsNull()
		m_DataQuery.AddCriteria("variable_weight_yn", String.empty, "String", Dataqueryops.IsNull)
	End Sub

	''' <summary>
	''' Adds the not-null test for variable_weight_yn every time.
	''' </summary>
	Public Sub SetWhere_variable_weight_yn_IsNotNull()
		m_DataQuery.AddCriteria("variable_weight_yn", String.empty, "String", Dataqueryops.IsNotNull)
	End Sub


	''' <summary>
	''' Equality for food_stamps_yn; the guard only tests for Nothing or whitespace, so any other
	''' text is accepted.
	''' </summary>
	Public Sub SetWhere_food_stamps_yn_Equals(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("food_stamps_yn", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Substring form with the trailing True.
	''' </summary>
	Public Sub SetWhere_food_stamps_yn_Contains(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("food_stamps_yn", value, "String", Dataqueryops.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Prefix form with the trailing True.
	''' </summary>
	Public Sub SetWhere_food_stamps_yn_StartsWith(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("food_stamps_yn", value, "String", Dataqueryops.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Suffix form with the trailing True.
	''' </summary>
	Public Sub SetWhere_food_stamps_yn_EndsWith(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("food_stamps_yn", value, "String", Dataqueryops.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Flagged equality for food_stamps_yn.
	''' </summary>
	Public Sub SetWhere_food_stamps_yn_EqualsNoCase(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("food_stamps_yn", value, "String", Dataqueryops._Equals, True)
		End If
	End Sub


	''' <summary>
	''' Dispatcher for food_stamps_yn; ("N", "E") and ("N", "") both produce the same plain
	''' equality.
	''' </summary>
	Public Sub SetWhere_food_stamps_yn(value As String, QueryOption as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
		If queryOption = "C" Then
			m_DataQuery.AddCriteria("food_stamps_yn",Value, "String", Dataqueryops.Contains  ,True)
		ElseIf queryOption = "E" or queryOption = String.empty Then
			' Plain equality for "E" or a missing code.
			m_DataQuery.AddCriteria("food_stamps_yn",value, "String", Dataqueryops._Equals)
		ElseIf queryOption = "SW" Then
			m_DataQuery.AddCriteria("food_stamps_yn",value, "String", Dataqueryops.STartsWith ,True)
		ElseIf queryOption = "EW" Then
			m_DataQuery.AddCriteria("food_stamps_yn",value, "String", Dataqueryops.EndsWith ,True)
		ElseIf queryOption = "ENC" or queryOption = String.empty Then
			' Flagged equality for "ENC".
			m_DataQuery.AddCriteria("food_stamps_yn",value, "String", Dataqueryops._Equals  ,True)
		End If
		End If
	End Sub


	''' <summary>
	''' Empty list adds nothing; Nothing throws at values.Count.
	''' </summary>
	Public Sub SetWhere_food_stamps_yn_IN_List(values As List(Of String))
		Dim criteria As GalriVik.DataQueryCriteria
		If values.Count > 0 Then
			criteria = DataQuery.NewQueryCriteria()
			criteria.colname = "food_stamps_yn"
			criteria.Op = Dataqueryops.InQuery
			criteria.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test, no input, always added.
	''' </summary>
	Public Sub SetWhere_food_stamps_yn_IsNull()
		m_DataQuery.AddCriteria("food_stamps_yn", String.empty, "String", Dataqueryops.IsNull)
	End Sub

	''' <summary>
	''' Not-null test, no input, always added.
	''' </summary>
	Public Sub SetWhere_food_stamps_yn_IsNotNull()
		m_DataQuery.AddCriteria("food_stamps_yn", String.empty, "String", Dataqueryops.IsNotNull)
	End Sub


	''' <summary>
	''' IsDate and cDate follow the current culture's date rules, so the same text can parse
	''' differently under different regional settings; text that does not parse adds nothing.
	''' </summary>
	Public Sub SetWhere_change_dt_Equals(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  AndAlso IsDate(Value) Then
			' The Date from cDate keeps any time of day the text carried, and no truncation flag
			' is set here, unlike SetWhere_change_dt_DateTrunc.
			m_DataQuery.AddCriteria("change_dt", cDate(value), "DateTime", DataqueryOps._Equals)
		End If
	End Sub


	''' <summary>
	''' The two-argument form forwards with TruncDateField True, so by default the criteria is
	''' marked for date truncation.
	''' </summary>
	Public Sub SetWhere_change_dt_Range(StartValue as String, EndValue As String)
		SetWhere_change_dt_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' Only StartValue is checked for blank. If both ends parse, a Between criteria is built; if
	''' only the start parses, a single _Equals criteria on the start; if the start does not parse,
	''' nothing is added even when the end is valid.
	''' </summary>
	Public Sub SetWhere_change_dt_Range(StartValue as String, EndValue As String, TruncDateField As Boolean)
		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim())  Then
			' IsDate returns False for Nothing and for blank text, so a valid start with a missing
			' end falls to the single-date branch below.
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				' The criteria comes from m_DataQuery.NewQueryCriteria and is filled in field by
				' field rather than passed through AddCriteria.
				Dim criteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
				criteria.colname = "change_dt"
				criteria.value = cDate(StartValue)
				' No check orders the two ends, so a start later than the end is passed to Between
				' exactly as given.
				criteria.Endvalue = cDate(endvalue)
				criteria.Op = DataqueryOps.Between
				' The caller's flag is copied onto the criteria in both branches.
				criteria.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
				' Fallback when only the start parses, turning the range into a one-value match.
				Dim criteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
				criteria.colname = "change_dt"
				criteria.value = cDate(StartValue)
				criteria.Op = DataqueryOps._Equals
				criteria.TruncDate = TruncDateField
				' DataType is set to "DateTime" in this branch; the Between branch above sets no
				' DataType.
				criteria.DataType = "DateTime"
			End If
		End If


	End Sub

	''' <summary>
	''' Builds the same single-date criteria as the range fallback, but TruncDate is always True
	''' regardless of caller; unparseable or blank text adds nothing.
	''' </summary>
	Public Sub SetWhere_change_dt_DateTrunc(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  AndAlso IsDate(Value) Then
			Dim criteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
			criteria.colname = "change_dt"
			criteria.value = cDate(value)
			criteria.Op = DataqueryOps._Equals
			' Fixed to True, so there is no overload here for an untruncated match;
			' SetWhere_change_dt_Equals covers that form.
			criteria.TruncDate = True
			criteria.DataType = "DateTime"
		End If
	End Sub

	''' <summary>
	''' Takes a Date, so no parsing or blank check is needed; passing Nothing yields the default
	''' Date value, which is then used as the bound.
	''' </summary>
	Public Sub SetWhere_change_dt_GreaterThan(value as Date)
		m_DataQuery.AddCriteria("change_dt", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' Independent of the greater-than setter: calling both adds two separate conditions, and
	''' neither checks that the bounds leave any dates between them.
	''' </summary>
	Public Sub SetWhere_change_dt_LessThan(value as Date)
		m_DataQuery.AddCriteria("change_dt", value, "DateTime", DataqueryOps.LessThan)
	End Sub

	''' <summary>
	''' Null test for change_dt, added on every call with the "DateTime" tag.
	''' </summary>
	Public Sub SetWhere_change_dt_IsNull()
		m_DataQuery.AddCriteria("change_dt", String.empty, "DateTime", Dataqueryops.IsNull)
	End Sub

	''' <summary>
	''' Not-null test for change_dt, added on every call.
	''' </summary>
	Public Sub SetWhere_change_dt_IsNotNull()
		m_DataQuery.AddCriteria("change_dt", String.empty, "DateTime", Dataqueryops.IsNotNull)
	End Sub


	''' <summary>
	''' Zero means no filter: "0" adds nothing, "12" becomes cDec 12; IsNumeric runs before the
	''' comparison with 0 so that text such as "x" never reaches the conversion.
	''' </summary>
	Public Sub SetWhere_Deposit_ID_Equals(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  AndAlso IsNumeric(Value) AndAlso Value <> 0 Then
			m_DataQuery.AddCriteria("Deposit_ID", cDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Zero is accepted, so "0" adds Deposit_ID greater than zero; the raw string is passed with
	''' the "Decimal" tag.
	''' </summary>
	Public Sub SetWhere_Deposit_ID_GreaterThan(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) AndAlso IsNumeric(Value) Then
			m_DataQuery.AddCriteria("Deposit_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' Entries are not checked with IsNumeric; an empty list adds nothing and a Nothing list
	''' throws.
	''' </summary>
	Public Sub SetWhere_Deposit_ID_IN_List(values As List(Of String))
		Dim criteria As GalriVik.DataQueryCriteria
		If values.Count > 0 Then
			criteria = DataQuery.NewQueryCriteria()
			criteria.colname = "Deposit_ID"
			criteria.Op = Dataqueryops.InQuery
			criteria.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test for Deposit_ID, always added.
	''' </summary>
	Public Sub SetWhere_Deposit_ID_IsNull()
		m_DataQuery.AddCriteria("Deposit_ID", String.empty, "Decimal", Dataqueryops.IsNull)
	End Sub

	''' <summary>
	''' Not-null test for Deposit_ID, always added.
	''' </summary>
	Public Sub SetWhere_Deposit_ID_IsNotNull()
		m_DataQuery.AddCriteria("Deposit_ID", String.empty, "Decimal", Dataqueryops.IsNotNull)
	End Sub


	''' <summary>
	''' Equality on Tax_ID1 with zero excluded; "3.0" passes IsNumeric and becomes cDec 3.0.
	''' </summary>
	Public Sub SetWhere_Tax_ID1_Equals(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  AndAlso IsNumeric(Value) AndAlso Value <> 0 Then
			m_DataQuery.AddCriteria("Tax_ID1", cDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Greater-than on Tax_ID1 with no zero exclusion and no cDec conversion.
	''' </summary>
	Public Sub SetWhere_Tax_ID1_GreaterThan(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) AndAlso IsNumeric(Value) Then
			m_DataQuery.AddCriteria("Tax_ID1", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' InQuery list for Tax_ID1; values stay strings.
	''' </summary>
	Public Sub SetWhere_Tax_ID1_IN_List(values As List(Of String))
		Dim criteria As GalriVik.DataQueryCriteria
		If values.Count > 0 Then
			criteria = DataQuery.NewQueryCriteria()
			criteria.colname = "Tax_ID1"
			criteria.Op = Dataqueryops.InQuery
			criteria.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test for Tax_ID1, unconditional.
	''' </summary>
	Public Sub SetWhere_Tax_ID1_IsNull()
		m_DataQuery.AddCriteria("Tax_ID1", String.empty, "Decimal", Dataqueryops.IsNull)
	End Sub

	''' <summary>
	''' Not-null test for Tax_ID1, unconditional.
	''' </summary>
	Public Sub SetWhere_Tax_ID1_IsNotNull()
		m_DataQuery.AddCriteria("Tax_ID1", String.empty, "Decimal", Dataqueryops.IsNotNull)
	End Sub


	''' <summary>
	''' Same rules as the Tax_ID1 setter: blank, non-numeric or zero input adds nothing.
	''' </summary>
	Public Sub SetWhere_Tax_ID2_Equals(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  AndAlso IsNumeric(Value) AndAlso Value <> 0 Then
			m_DataQuery.AddCriteria("Tax_ID2", cDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Greater-than for Tax_ID2; "0" is a valid bound here.
	''' </summary>
	Public Sub SetWhere_Tax_ID2_GreaterThan(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) AndAlso IsNumeric(Value) Then
			m_DataQuery.AddCriteria("Tax_ID2", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' List filter for Tax_ID2; throws on Nothing, skips on empty.
	''' </summary>
	Public Sub SetWhere_Tax_ID2_IN_List(values As List(Of String))
		Dim criteria As GalriVik.DataQueryCriteria
		If values.Count > 0 Then
			criteria = DataQuery.NewQueryCriteria()
			criteria.colname = "Tax_ID2"
			criteria.Op = Dataqueryops.InQuery
			criteria.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test for Tax_ID2.
	''' </summary>
	Public Sub SetWhere_Tax_ID2_IsNull()
		m_DataQuery.AddCriteria("Tax_ID2", String.empty, "Decimal", Dataqueryops.IsNull)
	End Sub

	''' <summary>
	''' Not-null test for Tax_ID2.
	''' </summary>
	Public Sub SetWhere_Tax_ID2_IsNotNull()
		m_DataQuery.AddCriteria("Tax_ID2", String.empty, "Decimal", Dataqueryops.IsNotNull)
	End Sub


	''' <summary>
	''' Equality for Tax_ID3 with zero treated as absent, so no match on zero can be built through
	''' this setter.
	''' </summary>
	Public Sub SetWhere_Tax_ID3_Equals(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  AndAlso IsNumeric(Value) AndAlso Value <> 0 Then
			m_DataQuery.AddCriteria("Tax_ID3", cDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Greater-than for Tax_ID3, passing the string as given.
	''' </summary>
	Public Sub SetWhere_Tax_ID3_GreaterThan(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) AndAlso IsNumeric(Value) Then
			m_DataQuery.AddCriteria("Tax_ID3", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' List filter for Tax_ID3 with no per-entry validation.
	''' </summary>
	Public Sub SetWhere_Tax_ID3_IN_List(values As List(Of String))
		Dim criteria As GalriVik.DataQueryCriteria
		If values.Count > 0 Then
			criteria = DataQuery.NewQueryCriteria()
			criteria.colname = "Tax_ID3"
			criteria.Op = Dataqueryops.InQuery
			criteria.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test for Tax_ID3.
	''' </summary>
	Public Sub SetWhere_Tax_ID3_IsNull()
		m_DataQuery.AddCriteria("Tax_ID3", String.empty, "Decimal", Dataqueryops.IsNull)
	End Sub

	''' <summary>
	''' Not-null test for Tax_ID3.
	''' </summary>
	Public Sub SetWhere_Tax_ID3_IsNotNull()
		m_DataQuery.AddCriteria("Tax_ID3", String.empty, "Decimal", Dataqueryops.IsNotNull)
	End Sub


	''' <summary>
	''' Equality for Tax_ID4; "-5" is numeric and nonzero, so it is added as cDec -5.
	''' </summary>
	Public Sub SetWhere_Tax_ID4_Equals(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  AndAlso IsNumeric(Value) AndAlso Value <> 0 Then
			m_DataQuery.AddCriteria("Tax_ID4", cDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Greater-than for Tax_ID4 with no zero exclusion.
	''' </summary>
	Public Sub SetWhere_Tax_ID4_GreaterThan(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) AndAlso IsNumeric(Value) Then
			m_DataQuery.AddCriteria("Tax_ID4", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' List filter for Tax_ID4.
	''' </summary>
	Public Sub SetWhere_Tax_ID4_IN_List(values As List(Of String))
		Dim criteria As GalriVik.DataQueryCriteria
		If values.Count > 0 Then
			criteria = DataQuery.NewQueryCriteria()
			criteria.colname = "Tax_ID4"
			criteria.Op = Dataqueryops.InQuery
			criteria.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test for Tax_ID4.
	''' </summary>
	Public Sub SetWhere_Tax_ID4_IsNull()
		m_DataQuery.AddCriteria("Tax_ID4", String.empty, "Decimal", Dataqueryops.IsNull)
	End Sub

	''' <summary>
	''' Not-null test for Tax_ID4.
	''' </summary>
	Public Sub SetWhere_Tax_ID4_IsNotNull()
		m_DataQuery.AddCriteria("Tax_ID4", String.empty, "Decimal", Dataqueryops.IsNotNull)
	End Sub


	''' <summary>
	''' Equality for Tax_ID5 with the same nonzero-numeric guard.
	''' </summary>
	Public Sub SetWhere_Tax_ID5_Equals(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  AndAlso IsNumeric(Value) AndAlso Value <> 0 Then
			m_DataQuery.AddCriteria("Tax_ID5", cDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Greater-than for Tax_ID5.
	''' </summary>
	Public Sub SetWhere_Tax_ID5_GreaterThan(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) AndAlso IsNumeric(Value) Then
			m_DataQuery.AddCriteria("Tax_ID5", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' List filter for Tax_ID5; one criteria per call.
	''' </summary>
	Public Sub SetWhere_Tax_ID5_IN_List(values As List(Of String))
		Dim criteria As GalriVik.DataQueryCriteria
		If values.Count > 0 Then
			criteria = DataQuery.NewQueryCriteria()
			criteria.colname = "Tax_ID5"
			criteria.Op = Dataqueryops.InQuery
			criteria.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test for Tax_ID5.
	''' </summary>
	Public Sub SetWhere_Tax_ID5_IsNull()
		m_DataQuery.AddCriteria("Tax_ID5", String.empty, "Decimal", Dataqueryops.IsNull)
	End Sub

	''' <summary>
	''' Not-null test for Tax_ID5.
	''' </summary>
	Public Sub SetWhere_Tax_ID5_IsNotNull()
		m_DataQuery.AddCriteria("Tax_ID5", String.empty, "Decimal", Dataqueryops.IsNotNull)
	End Sub


	''' <summary>
	''' Equality for Tax_ID6; "0.000" counts as zero and adds nothing.
	''' </summary>
	Public Sub SetWhere_Tax_ID6_Equals(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  AndAlso IsNumeric(Value) AndAlso Value <> 0 Then
			m_DataQuery.AddCriteria("Tax_ID6", cDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Greater-than for Tax_ID6.
	''' </summary>
	Public Sub SetWhere_Tax_ID6_GreaterThan(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) AndAlso IsNumeric(Value) Then
			m_DataQuery.AddCriteria("Tax_ID6", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' List filter for Tax_ID6.
	''' </summary>
	Public Sub SetWhere_Tax_ID6_IN_List(values As List(Of String))
		Dim criteria As GalriVik.DataQueryCriteria
		If values.Count > 0 Then
			criteria = DataQuery.NewQueryCriteria()
			criteria.colname = "Tax_ID6"
			criteria.Op = Dataqueryops.InQuery
			criteria.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test for Tax_ID6.
	''' </summary>
	Public Sub SetWhere_Tax_ID6_IsNull()
		m_DataQuery.AddCriteria("Tax_ID6", String.empty, "Decimal", Dataqueryops.IsNull)
	End Sub

	''' <summary>
	''' Not-null test for Tax_ID6.
	''' </summary>
	Public Sub SetWhere_Tax_ID6_IsNotNull()
		m_DataQuery.AddCriteria("Tax_ID6", String.empty, "Decimal", Dataqueryops.IsNotNull)
	End Sub


	''' <summary>
	''' Text equality for CalculateQtyFromPrice_YN with the null-or-whitespace skip and no trailing
	''' flag.
	''' </summary>
	Public Sub SetWhere_CalculateQtyFromPrice_YN_Equals(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Substring form with the trailing True.
	''' </summary>
	Public Sub SetWhere_CalculateQtyFromPrice_YN_Contains(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", Dataqueryops.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Prefix form with the trailing True.
	''' </summary>
	Public Sub SetWhere_CalculateQtyFromPrice_YN_StartsWith(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", Dataqueryops.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Suffix form with the trailing True.
	''' </summary>
	Public Sub SetWhere_CalculateQtyFromPrice_YN_EndsWith(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", Dataqueryops.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Flagged equality for CalculateQtyFromPrice_YN.
	''' </summary>
	Public Sub SetWhere_CalculateQtyFromPrice_YN_EqualsNoCase(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", Dataqueryops._Equals, True)
		End If
	End Sub


	''' <summary>
	''' Dispatcher for CalculateQtyFromPrice_YN using the shared code table; unknown codes add
	''' nothing.
	''' </summary>
	Public Sub SetWhere_CalculateQtyFromPrice_YN(value As String, QueryOption as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
		If queryOption = "C" Then
			m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN",Value, "String", Dataqueryops.Contains  ,True)
		ElseIf queryOption = "E" or queryOption = String.empty Then
			' Plain equality for "E" or a missing code.
			m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN",value, "String", Dataqueryops._Equals)
		ElseIf queryOption = "SW" Then
			m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN",value, "String", Dataqueryops.STartsWith ,True)
		ElseIf queryOption = "EW" Then
			m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN",value, "String", Dataqueryops.EndsWith ,True)
		ElseIf queryOption = "ENC" or queryOption = String.empty Then
			' Flagged equality for "ENC".
			m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN",value, "String", Dataqueryops._Equals  ,True)
		End If
		End If
	End Sub


	''' <summary>
	''' List filter; empty list skipped, Nothing list throws.
	''' </summary>
	Public Sub SetWhere_CalculateQtyFromPrice_YN_IN_List(values As List(Of String))
		Dim criteria As GalriVik.DataQueryCriteria
		If values.Count > 0 Then
			criteria = DataQuery.NewQueryCriteria()
			criteria.colname = "CalculateQtyFromPrice_YN"
			criteria.Op = Dataqueryops.InQuery
			criteria.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test, always added.
	''' </summary>
	Public Sub SetWhere_CalculateQtyFromPrice_YN_IsNull()
		m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", String.empty, "String", Dataqueryops.IsNull)
	End Sub

	''' <summary>
	''' Not-null test, always added.
	''' </summary>
	Public Sub SetWhere_CalculateQtyFromPrice_YN_IsNotNull()
		m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", String.empty, "String", Dataqueryops.IsNotNull)
	End Sub


	''' <summary>
	''' Equality for SendSpecialPrices_YN; blank input is skipped rather than matched as an empty
	''' string.
	''' </summary>
	Public Sub SetWhere_SendSpecialPrices_YN_Equals(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Substring form with the trailing True.
	''' </summary>
	Public Sub SetWhere_SendSpecialPrices_YN_Contains(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", Dataqueryops.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Prefix form with the trailing True.
	''' </summary>
	Public Sub SetWhere_SendSpecialPrices_YN_StartsWith(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", Dataqueryops.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Suffix form with the trailing True.
	''' </summary>
	Public Sub SetWhere_SendSpecialPrices_YN_EndsWith(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", Dataqueryops.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Flagged equality for SendSpecialPrices_YN.
	''' </summary>
	Public Sub SetWhere_SendSpecialPrices_YN_EqualsNoCase(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", Dataqueryops._Equals, True)
		End If
	End Sub


	''' <summary>
	''' Dispatcher for SendSpecialPrices_YN; ("Y", "ENC") gives flagged equality, ("Y", "E") the
	''' plain one.
	''' </summary>
	Public Sub SetWhere_SendSpecialPrices_YN(value As String, QueryOption as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
		If queryOption = "C" Then
			m_DataQuery.AddCriteria("SendSpecialPrices_YN",Value, "String", Dataqueryops.Contains  ,True)
		ElseIf queryOption = "E" or queryOption = String.empty Then
			' Plain branch, also taken when the code is empty or Nothing.
			m_DataQuery.AddCriteria("SendSpecialPrices_YN",value, "String", Dataqueryops._Equals)
		ElseIf queryOption = "SW" Then
			m_DataQuery.AddCriteria("SendSpecialPrices_YN",value, "String", Dataqueryops.STartsWith ,True)
		ElseIf queryOption = "EW" Then
			m_DataQuery.AddCriteria("SendSpecialPrices_YN",value, "String", Dataqueryops.EndsWith ,True)
		ElseIf queryOption = "ENC" or queryOption = String.empty Then
			' Flagged branch for "ENC".
			m_DataQuery.AddCriteria("SendSpecialPrices_YN",value, "String", Dataqueryops._Equals  ,True)
		End If
		End If
	End Sub


	''' <summary>
	''' List filter with entries passed unvalidated.
	''' </summary>
	Public Sub SetWhere_SendSpecialPrices_YN_IN_List(values As List(Of String))
		Dim criteria As GalriVik.DataQueryCriteria
		If values.Count > 0 Then
			criteria = DataQuery.NewQueryCriteria()
			criteria.colname = "SendSpecialPrices_YN"
			criteria.Op = Dataqueryops.InQuery
			criteria.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test for SendSpecialPrices_YN.
	''' </summary>
	Public Sub SetWhere_SendSpecialPrices_YN_IsNull()
		m_DataQuery.AddCriteria("SendSpecialPrices_YN", String.empty, "String", Dataqueryops.IsNull)
	End Sub

	''' <summary>
	''' Not-null test for SendSpecialPrices_YN.
	''' </summary>
	Public Sub SetWhere_SendSpecialPrices_YN_IsNotNull()
		m_DataQuery.AddCriteria("SendSpecialPrices_YN", String.empty, "String", Dataqueryops.IsNotNull)
	End Sub


	''' <summary>
	''' Equality for Wrapped_Tare_Wght_NR; a fractional value such as "0.25" is nonzero and becomes
	''' cDec 0.25, while "0" adds nothing.
	''' </summary>
	Public Sub SetWhere_Wrapped_Tare_Wght_NR_Equals(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  AndAlso IsNumeric(Value) AndAlso Value <> 0 Then
			m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", cDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Greater-than keeps zero as a valid bound, so "0" adds a greater-than-zero condition on
	''' Wrapped_Tare_Wght_NR.
	''' </summary>
	Public Sub SetWhere_Wrapped_Tare_Wght_NR_GreaterThan(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) AndAlso IsNumeric(Value) Then
			m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' List filter for Wrapped_Tare_Wght_NR with string entries.
	''' </summary>
	Public Sub SetWhere_Wrapped_Tare_Wght_NR_IN_List(values As List(Of String))
		Dim criteria As GalriVik.DataQueryCriteria
		If values.Count > 0 Then
			criteria = DataQuery.NewQueryCriteria()
			criteria.colname = "Wrapped_Tare_Wght_NR"
			criteria.Op = Dataqueryops.InQuery
			criteria.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test, always added.
	''' </summary>
	Public Sub SetWhere_Wrapped_Tare_Wght_NR_IsNull()
		m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", String.empty, "Decimal", Dataqueryops.IsNull)
	End Sub

	''' <summary>
	''' Not-null test, always added.
	''' </summary>
	Public Sub SetWhere_Wrapped_Tare_Wght_NR_IsNotNull()
		m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", String.empty, "Decimal", Dataqueryops.IsNotNull)
	End Sub


	''' <summary>
	''' Equality for Unwrapped_Tare_Wght_NR with zero excluded.
	''' </summary>
	Public Sub SetWhere_Unwrapped_Tare_Wght_NR_Equals(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  AndAlso IsNumeric(Value) AndAlso Value <> 0 Then
			m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", cDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Greater-than for Unwrapped_Tare_Wght_NR, passing the raw string.
	''' </summary>
	Public Sub SetWhere_Unwrapped_Tare_Wght_NR_GreaterThan(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) AndAlso IsNumeric(Value) Then
			m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' List filter for Unwrapped_Tare_Wght_NR.
	''' </summary>
	Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IN_List(values As List(Of String))
		Dim criteria As GalriVik.DataQueryCriteria
		If values.Count > 0 Then
			criteria = DataQuery.NewQueryCriteria()
			criteria.colname = "Unwrapped_Tare_Wght_NR"
			criteria.Op = Dataqueryops.InQuery
			criteria.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test, always added.
	''' </summary>
	Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IsNull()
		m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", String.empty, "Decimal", Dataqueryops.IsNull)
	End Sub

	''' <summary>
	''' Not-null test, always added.
	''' </summary>
	Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IsNotNull()
		m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", String.empty, "Decimal", Dataqueryops.IsNotNull)
	End Sub


	''' <summary>
	''' Text equality for Force_Tare_YN, skipping Nothing and whitespace-only input.
	''' </summary>
	Public Sub SetWhere_Force_Tare_YN_Equals(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Substring form with the trailing True.
	''' </summary>
	Public Sub SetWhere_Force_Tare_YN_Contains(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", Dataqueryops.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Prefix form with the trailing True.
	''' </summary>
	Public Sub SetWhere_Force_Tare_YN_StartsWith(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", Dataqueryops.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Suffix form with the trailing True.
	''' </summary>
	Public Sub SetWhere_Force_Tare_YN_EndsWith(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", Dataqueryops.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Flagged equality for Force_Tare_YN.
	''' </summary>
	Public Sub SetWhere_Force_Tare_YN_EqualsNoCase(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", Dataqueryops._Equals, True)
		End If
	End Sub


	''' <summary>
	''' Dispatcher for Force_Tare_YN with the shared code table.
	''' </summary>
	Public Sub SetWhere_Force_Tare_YN(value As String, QueryOption as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
		If queryOption = "C" Then
			m_DataQuery.AddCriteria("Force_Tare_YN",Value, "String", Dataqueryops.Contains  ,True)
		ElseIf queryOption = "E" or queryOption = String.empty Then
			' Plain equality for "E" or a missing code.
			m_DataQuery.AddCriteria("Force_Tare_YN",value, "String", Dataqueryops._Equals)
		ElseIf queryOption = "SW" Then
			m_DataQuery.AddCriteria("Force_Tare_YN",value, "String", Dataqueryops.STartsWith ,True)
		ElseIf queryOption = "EW" Then
			m_DataQuery.AddCriteria("Force_Tare_YN",value, "String", Dataqueryops.EndsWith ,True)
		ElseIf queryOption = "ENC" or queryOption = String.empty Then
			' Flagged equality for "ENC".
			m_DataQuery.AddCriteria("Force_Tare_YN",value, "String", Dataqueryops._Equals  ,True)
		End If
		End If
	End Sub


	''' <summary>
	''' List filter for Force_Tare_YN; throws on Nothing, skips on empty.
	''' </summary>
	Public Sub SetWhere_Force_Tare_YN_IN_List(values As List(Of String))
		Dim criteria As GalriVik.DataQueryCriteria
		If values.Count > 0 Then
			criteria = DataQuery.NewQueryCriteria()
			criteria.colname = "Force_Tare_YN"
			criteria.Op = Dataqueryops.InQuery
			criteria.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test, always added.
	''' </summary>
	Public Sub SetWhere_Force_Tare_YN_IsNull()
		m_DataQuery.AddCriteria("Force_Tare_YN", String.empty, "String", Dataqueryops.IsNull)
	End Sub

	''' <summary>
	''' Not-null test, always added.
	''' </summary>
	Public Sub SetWhere_Force_Tare_YN_IsNotNull()
		m_DataQuery.AddCriteria("Force_Tare_YN", String.empty, "String", Dataqueryops.IsNotNull)
	End Sub


	''' <summary>
	''' Text equality for Prompt_For_Description_YN with the usual blank skip.
	''' </summary>
	Public Sub SetWhere_Prompt_For_Description_YN_Equals(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Substring form with the trailing True.
	''' </summary>
	Public Sub SetWhere_Prompt_For_Description_YN_Contains(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", Dataqueryops.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Prefix form with the trailing True.
	''' </summary>
	Public Sub SetWhere_Prompt_For_Description_YN_StartsWith(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", Dataqueryops.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Suffix form with the trailing True.
	''' </summary>
	Public Sub SetWhere_Prompt_For_Description_YN_EndsWith(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", Dataqueryops.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Flagged equality for Prompt_For_Description_YN.
	''' </summary>
	Public Sub SetWhere_Prompt_For_Description_YN_EqualsNoCase(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", Dataqueryops._Equals, True)
		End If
	End Sub


	''' <summary>
	''' Dispatcher for Prompt_For_Description_YN; a blank value adds nothing regardless of the code.
	''' </summary>
	Public Sub SetWhere_Prompt_For_Description_YN(value As String, QueryOption as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
		If queryOption = "C" Then
			m_DataQuery.AddCriteria("Prompt_For_Description_YN",Value, "String", Dataqueryops.Contains  ,True)
		ElseIf queryOption = "E" or queryOption = String.empty Then
			' Plain branch for "E" or a missing code.
			m_DataQuery.AddCriteria("Prompt_For_Description_YN",value, "String", Dataqueryops._Equals)
		ElseIf queryOption = "SW" Then
			m_DataQuery.AddCriteria("Prompt_For_Description_YN",value, "String", Dataqueryops.STartsWith ,True)
		ElseIf queryOption = "EW" Then
			m_DataQuery.AddCriteria("Prompt_For_Description_YN",value, "String", Dataqueryops.EndsWith ,True)
		ElseIf queryOption = "ENC" or queryOption = String.empty Then
			' Flagged branch for "ENC".
			m_DataQuery.AddCriteria("Prompt_For_Description_YN",value, "String", Dataqueryops._Equals  ,True)
		End If
		End If
	End Sub


	''' <summary>
	''' List filter for Prompt_For_Description_YN.
	''' </summary>
	Public Sub SetWhere_Prompt_For_Description_YN_IN_List(values As List(Of String))
		Dim criteria As GalriVik.DataQueryCriteria
		If values.Count > 0 Then
			criteria = DataQuery.NewQueryCriteria()
			criteria.colname = "Prompt_For_Description_YN"
			criteria.Op = Dataqueryops.InQuery
			criteria.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test, always added.
	''' </summary>
	Public Sub SetWhere_Prompt_For_Description_YN_IsNull()
		m_DataQuery.AddCriteria("Prompt_For_Description_YN", String.empty, "String", Dataqueryops.IsNull)
	End Sub

	''' <summary>
	''' Not-null test, always added.
	''' </summary>
	Public Sub SetWhere_Prompt_For_Description_YN_IsNotNull()
		m_DataQuery.AddCriteria("Prompt_For_Description_YN", String.empty, "String", Dataqueryops.IsNotNull)
	End Sub


	''' <summary>
	''' Text equality for Fract_YN; the value is not upper-cased or trimmed before it is sent.
	''' </summary>
	Public Sub SetWhere_Fract_YN_Equals(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Substring form with the trailing True.
	''' </summary>
	Public Sub SetWhere_Fract_YN_Contains(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("Fract_YN", value, "String", Dataqueryops.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Prefix form with the trailing True.
	''' </summary>
	Public Sub SetWhere_Fract_YN_StartsWith(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("Fract_YN", value, "String", Dataqueryops.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Suffix form with the trailing True.
	''' </summary>
	Public Sub SetWhere_Fract_YN_EndsWith(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("Fract_YN", value, "String", Dataqueryops.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Flagged equality for Fract_YN.
	''' </summary>
	Public Sub SetWhere_Fract_YN_EqualsNoCase(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("Fract_YN", value, "String", Dataqueryops._Equals, True)
		End If
	End Sub


	''' <summary>
	''' Dispatcher for Fract_YN with the shared code table.
	''' </summary>
	Public Sub SetWhere_Fract_YN(value As String, QueryOption as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
		If queryOption = "C" Then
			m_DataQuery.AddCriteria("Fract_YN",Value, "String", Dataqueryops.Contains  ,True)
		ElseIf queryOption = "E" or queryOption = String.empty Then
			' Plain branch for "E" or a missing code.
			m_DataQuery.AddCriteria("Fract_YN",value, "String", Dataqueryops._Equals)
		ElseIf queryOption = "SW" Then
			m_DataQuery.AddCriteria("Fract_YN",value, "String", Dataqueryops.STartsWith ,True)
		ElseIf queryOption = "EW" Then
			m_DataQuery.AddCriteria("Fract_YN",value, "String", Dataqueryops.EndsWith ,True)
		ElseIf queryOption = "ENC" or queryOption = String.empty Then
			' Flagged branch for "ENC".
			m_DataQuery.AddCriteria("Fract_YN",value, "String", Dataqueryops._Equals  ,True)
		End If
		End If
	End Sub


	''' <summary>
	''' List filter for Fract_YN.
	''' </summary>
	Public Sub SetWhere_Fract_YN_IN_List(values As List(Of String))
		Dim criteria As GalriVik.DataQueryCriteria
		If values.Count > 0 Then
			criteria = DataQuery.NewQueryCriteria()
			criteria.colname = "Fract_YN"
			criteria.Op = Dataqueryops.InQuery
			criteria.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test, always added.
	''' </summary>
	Public Sub SetWhere_Fract_YN_IsNull()
		m_DataQuery.AddCriteria("Fract_YN", String.empty, "String", Dataqueryops.IsNull)
	End Sub

	''' <summary>
	''' Not-null test, always added.
	''' </summary>
	Public Sub SetWhere_Fract_YN_IsNotNull()
		m_DataQuery.AddCriteria("Fract_YN", String.empty, "String", Dataqueryops.IsNotNull)
	End Sub


	''' <summary>
	''' Text equality for Custom_TX; leading and trailing spaces in a passing value are kept.
	''' </summary>
	Public Sub SetWhere_Custom_TX_Equals(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("Custom_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Substring form, likely the most used for free text; it carries the trailing True like the
	''' other pattern forms.
	''' </summary>
	Public Sub SetWhere_Custom_TX_Contains(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("Custom_TX", value, "String", Dataqueryops.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Prefix form with the trailing True.
	''' </summary>
	Public Sub SetWhere_Custom_TX_StartsWith(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("Custom_TX", value, "String", Dataqueryops.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Suffix form with the trailing True.
	''' </summary>
	Public Sub SetWhere_Custom_TX_EndsWith(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("Custom_TX", value, "String", Dataqueryops.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Flagged equality for Custom_TX.
	''' </summary>
	Public Sub SetWhere_Custom_TX_EqualsNoCase(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("Custom_TX", value, "String", Dataqueryops._Equals, True)
		End If
	End Sub


	''' <summary>
	''' Dispatcher for Custom_TX; ("red", "C") adds a substring test for "red" with True.
	''' </summary>
	Public Sub SetWhere_Custom_TX(value As String, QueryOption as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
		If queryOption = "C" Then
			m_DataQuery.AddCriteria("Custom_TX",Value, "String", Dataqueryops.Contains  ,True)
		ElseIf queryOption = "E" or queryOption = String.empty Then
			' Plain branch for "E" or a missing code.
			m_DataQuery.AddCriteria("Custom_TX",value, "String", Dataqueryops._Equals)
		ElseIf queryOption = "SW" Then
			m_DataQuery.AddCriteria("Custom_TX",value, "String", Dataqueryops.STartsWith ,True)
		ElseIf queryOption = "EW" Then
			m_DataQuery.AddCriteria("Custom_TX",value, "String", Dataqueryops.EndsWith ,True)
		ElseIf queryOption = "ENC" or queryOption = String.empty Then
			' Flagged branch for "ENC".
			m_DataQuery.AddCriteria("Custom_TX",value, "String", Dataqueryops._Equals  ,True)
		End If
		End If
	End Sub


	''' <summary>
	''' List filter for Custom_TX; entries may repeat and are kept as given.
	''' </summary>
	Public Sub SetWhere_Custom_TX_IN_List(values As List(Of String))
		Dim criteria As GalriVik.DataQueryCriteria
		If values.Count > 0 Then
			criteria = DataQuery.NewQueryCriteria()
			criteria.colname = "Custom_TX"
			criteria.Op = Dataqueryops.InQuery
			criteria.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test, always added.
	''' </summary>
	Public Sub SetWhere_Custom_TX_IsNull()
		m_DataQuery.AddCriteria("Custom_TX", String.empty, "String", Dataqueryops.IsNull)
	End Sub

	''' <summary>
	''' Not-null test, always added.
	''' </summary>
	Public Sub SetWhere_Custom_TX_IsNotNull()
		m_DataQuery.AddCriteria("Custom_TX", String.empty, "String", Dataqueryops.IsNotNull)
	End Sub


	''' <summary>
	''' Equality for Store_ID; "0" is skipped, so this setter cannot select a zero Store_ID.
	''' </summary>
	Public Sub SetWhere_Store_ID_Equals(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  AndAlso IsNumeric(Value) AndAlso Value <> 0 Then
			m_DataQuery.AddCriteria("Store_ID", cDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Greater-than for Store_ID, with zero allowed and the string passed as is.
	''' </summary>
	Public Sub SetWhere_Store_ID_GreaterThan(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) AndAlso IsNumeric(Value) Then
			m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' List filter for Store_ID; entries are not checked for being numeric.
	''' </summary>
	Public Sub SetWhere_Store_ID_IN_List(values As List(Of String))
		Dim criteria As GalriVik.DataQueryCriteria
		If values.Count > 0 Then
			criteria = DataQuery.NewQueryCriteria()
			criteria.colname = "Store_ID"
			criteria.Op = Dataqueryops.InQuery
			criteria.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test for Store_ID.
	''' </summary>
	Public Sub SetWhere_Store_ID_IsNull()
		m_DataQuery.AddCriteria("Store_ID", String.empty, "Decimal", Dataqueryops.IsNull)
	End Sub

	''' <summary>
	''' Not-null test for Store_ID.
	''' </summary>
	Public Sub SetWhere_Store_ID_IsNotNull()
		m_DataQuery.AddCriteria("Store_ID", String.empty, "Decimal", Dataqueryops.IsNotNull)
	End Sub


	''' <summary>
	''' Equality for Dept_ID under the nonzero-numeric guard; "4" becomes cDec 4.
	''' </summary>
	Public Sub SetWhere_Dept_ID_Equals(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  AndAlso IsNumeric(Value) AndAlso Value <> 0 Then
			m_DataQuery.AddCriteria("Dept_ID", cDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Greater-than for Dept_ID.
	''' </summary>
	Public Sub SetWhere_Dept_ID_GreaterThan(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) AndAlso IsNumeric(Value) Then
			m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' List filter for Dept_ID.
	''' </summary>
	Public Sub SetWhere_Dept_ID_IN_List(values As List(Of String))
		Dim criteria As GalriVik.DataQueryCriteria
		If values.Count > 0 Then
			criteria = DataQuery.NewQueryCriteria()
			criteria.colname = "Dept_ID"
			criteria.Op = Dataqueryops.InQuery
			criteria.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test for Dept_ID.
	''' </summary>
	Public Sub SetWhere_Dept_ID_IsNull()
		m_DataQuery.AddCriteria("Dept_ID", String.empty, "Decimal", Dataqueryops.IsNull)
	End Sub

	''' <summary>
	''' Not-null test for Dept_ID.
	''' </summary>
	Public Sub SetWhere_Dept_ID_IsNotNull()
		m_DataQuery.AddCriteria("Dept_ID", String.empty, "Decimal", Dataqueryops.IsNotNull)
	End Sub


	''' <summary>
	''' Equality for Category_ID; blank, non-numeric and zero input add nothing.
	''' </summary>
	Public Sub SetWhere_Category_ID_Equals(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  AndAlso IsNumeric(Value) AndAlso Value <> 0 Then
			m_DataQuery.AddCriteria("Category_ID", cDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Greater-than for Category_ID.
	''' </summary>
	Public Sub SetWhere_Category_ID_GreaterThan(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) AndAlso IsNumeric(Value) Then
			m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' List filter for Category_ID.
	''' </summary>
	Public Sub SetWhere_Category_ID_IN_List(values As List(Of String))
		Dim criteria As GalriVik.DataQueryCriteria
		If values.Count > 0 Then
			criteria = DataQuery.NewQueryCriteria()
			criteria.colname = "Category_ID"
			criteria.Op = Dataqueryops.InQuery
			criteria.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test for Category_ID.
	''' </summary>
	Public Sub SetWhere_Category_ID_IsNull()
		m_DataQuery.AddCriteria("Category_ID", String.empty, "Decimal", Dataqueryops.IsNull)
	End Sub

	''' <summary>
	''' Not-null test for Category_ID.
	''' </summary>
	Public Sub SetWhere_Category_ID_IsNotNull()
		m_DataQuery.AddCriteria("Category_ID", String.empty, "Decimal", Dataqueryops.IsNotNull)
	End Sub


	''' <summary>
	''' Equality for Sub_Category_ID with the same zero-as-absent rule.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_Equals(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  AndAlso IsNumeric(Value) AndAlso Value <> 0 Then
			m_DataQuery.AddCriteria("Sub_Category_ID", cDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Greater-than for Sub_Category_ID.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_GreaterThan(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim()) AndAlso IsNumeric(Value) Then
			m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' List filter for Sub_Category_ID.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_IN_List(values As List(Of String))
		Dim criteria As GalriVik.DataQueryCriteria
		If values.Count > 0 Then
			criteria = DataQuery.NewQueryCriteria()
			criteria.colname = "Sub_Category_ID"
			criteria.Op = Dataqueryops.InQuery
			criteria.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test for Sub_Category_ID.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_IsNull()
		m_DataQuery.AddCriteria("Sub_Category_ID", String.empty, "Decimal", Dataqueryops.IsNull)
	End Sub

	''' <summary>
	''' Not-null test for Sub_Category_ID.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_IsNotNull()
		m_DataQuery.AddCriteria("Sub_Category_ID", String.empty, "Decimal", Dataqueryops.IsNotNull)
	End Sub


	''' <summary>
	''' Text equality for Ref_Item_CD; unlike the numeric columns there is no zero check, so "0" is
	''' a valid value here.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_Equals(value as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Substring form with the trailing True.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_Contains(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", Dataqueryops.Contains, True)
		End If
	End Sub

	''' <summary>
	''' Prefix form with the trailing True.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_StartsWith(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", Dataqueryops.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' Suffix form with the trailing True.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_EndsWith(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", Dataqueryops.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Flagged equality for Ref_Item_CD.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_EqualsNoCase(value As String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
			m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", Dataqueryops._Equals, True)
		End If
	End Sub


	''' <summary>
	''' Dispatcher for Ref_Item_CD with the shared code table; unknown codes add nothing.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD(value As String, QueryOption as String)
		If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(Value.Trim())  Then
		If queryOption = "C" Then
			m_DataQuery.AddCriteria("Ref_Item_CD",Value, "String", Dataqueryops.Contains  ,True)
		ElseIf queryOption = "E" or queryOption = String.empty Then
			' Plain branch for "E" or a missing code.
			m_DataQuery.AddCriteria("Ref_Item_CD",value, "String", Dataqueryops._Equals)
		ElseIf queryOption = "SW" Then
			m_DataQuery.AddCriteria("Ref_Item_CD",value, "String", Dataqueryops.STartsWith ,True)
		ElseIf queryOption = "EW" Then
			m_DataQuery.AddCriteria("Ref_Item_CD",value, "String", Dataqueryops.EndsWith ,True)
		ElseIf queryOption = "ENC" or queryOption = String.empty Then
			' Flagged branch for "ENC".
			m_DataQuery.AddCriteria("Ref_Item_CD",value, "String", Dataqueryops._Equals  ,True)
		End If
		End If
	End Sub


	''' <summary>
	''' List filter for Ref_Item_CD; empty list skipped, Nothing list throws at values.Count.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_IN_List(values As List(Of String))
		Dim criteria As GalriVik.DataQueryCriteria
		If values.Count > 0 Then
			criteria = DataQuery.NewQueryCriteria()
			criteria.colname = "Ref_Item_CD"
			criteria.Op = Dataqueryops.InQuery
			criteria.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test for Ref_Item_CD, always added.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_IsNull()
		m_DataQuery.AddCriteria("Ref_Item_CD", String.empty, "String", Dataqueryops.IsNull)
	End Sub

	''' <summary>
	''' Not-null test for Ref_Item_CD, always added.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_IsNotNull()
		m_DataQuery.AddCriteria("Ref_Item_CD", String.empty, "String", Dataqueryops.IsNotNull)
	End Sub

End Class 'PosSwsQueryHelper
