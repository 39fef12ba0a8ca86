''' <summary>
''' Builds filter criteria for a query over deposit accounting rows by appending one condition per
''' call to the inherited m_DataQuery. Each condition names a column, a value, a type tag of
''' "Decimal" or "String", and a GalriVik.DataqueryOps operator. Calls accumulate on that shared
''' query object, so a caller invokes several SetWhere methods before the query is run elsewhere;
''' nothing here clears or reads back earlier criteria. Numeric columns get Equals, GreaterThan,
''' IN-list and null tests. Text columns also get Contains, StartsWith, EndsWith, a no-case Equals
''' and a dispatcher keyed by a short option code. Most value-taking methods skip null, empty or
''' whitespace-only input, so an unset argument leaves the query unchanged.
''' </summary>
Public Class V_AccountingRegBalDepositsQueryHelper
    Inherits GalriVik.BaseQueryHelper


#Region "Where Filters"

	#Region "Where Filters for - Debit_Accounting_Account_ID"

	''' <summary>
	''' Adds an equality test on Debit_Accounting_Account_ID only when the text is non-blank,
	''' numeric and not zero, so zero behaves as "no filter". For example, "42" passes IsNumeric and
	''' CDbl gives 42, so CDec gives 42 and a condition is added. "0" and "0.00" both give CDbl 0
	''' and add nothing, and "abc" fails IsNumeric and adds nothing.
	''' </summary>
	Public Sub SetWhere_Debit_Accounting_Account_ID_Equals(ByVal value As String)
		' AndAlso short-circuits from left to right. value.Trim() is reached only after the
		' Nothing test, and CDbl runs only after IsNumeric has accepted the text. Reordering these
		' tests would let Trim throw on null or CDbl throw on non-numeric input.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			' The value is sent as a Decimal produced by CDec, matching the "Decimal" tag. The
			' GreaterThan method below passes the raw string instead.
			m_DataQuery.AddCriteria("Debit_Accounting_Account_ID" _
								, CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Unlike Equals, there is no zero check here, so "0" adds a "greater than 0" condition. The
	''' original string, untrimmed and unconverted, is handed to AddCriteria with the "Decimal" tag.
	''' </summary>
	Public Sub SetWhere_Debit_Accounting_Account_ID_GreaterThan(ByVal value As String)
		' Only null, blank and non-numeric text are rejected. A negative value such as "-3" passes
		' and is added as written.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Debit_Accounting_Account_ID" _
								, value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' Builds an IN criterion on Debit_Accounting_Account_ID from the caller's strings. An empty
	''' list leaves the query as it was, and a Nothing list throws at values.Count because there is
	''' no null guard.
	''' </summary>
	Public Sub SetWhere_Debit_Accounting_Account_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			' The criterion comes from DataQuery.NewQueryCriteria() rather than
			' m_DataQuery.AddCriteria, and it is filled field by field instead of through an
			' argument list.
			Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
			crit.colname = "Debit_Accounting_Account_ID"
			crit.op = GalriVik.DataqueryOps.InQuery
			' The strings are used as given, with no IsNumeric check or Decimal conversion, even
			' though the other filters for this column tag it as Decimal.
			crit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Takes no argument. String.Empty fills the value slot because a null test compares against
	''' nothing, and the "Decimal" tag matches the column's other filters.
	''' </summary>
	Public Sub SetWhere_Debit_Accounting_Account_ID_IsNull()
		m_DataQuery.AddCriteria("Debit_Accounting_Account_ID" _
							, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Same shape as IsNull but with the IsNotNull operator. Each call appends a further condition,
	''' and nothing stops the same test from being added twice.
	''' </summary>
	Public Sub SetWhere_Debit_Accounting_Account_ID_IsNotNull()
		m_DataQuery.AddCriteria("Debit_Accounting_Account_ID" _
							, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	#End Region

	#Region "Where Filters for - Credit_Accounting_Account_ID"

	''' <summary>
	''' Uses the same guard as the debit account Equals. Only non-blank numeric text whose value is
	''' not zero adds a Decimal equality, so "7" adds 7 and "0" or "   " adds nothing.
	''' </summary>
	Public Sub SetWhere_Credit_Accounting_Account_ID_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Credit_Accounting_Account_ID" _
								, CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Accepts zero and negative values. The string reaches AddCriteria exactly as passed,
	''' including any surrounding spaces, since the trim applies only to the blank check.
	''' </summary>
	Public Sub SetWhere_Credit_Accounting_Account_ID_GreaterThan(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Credit_Accounting_Account_ID" _
								, value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' An empty list adds nothing. The list itself is not checked for Nothing, so a null argument
	''' throws before any criterion is built.
	''' </summary>
	Public Sub SetWhere_Credit_Accounting_Account_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
			' The column name must match the one the Decimal filters above use, or the IN test
			' would apply to a different column.
			crit.colname = "Credit_Accounting_Account_ID"
			crit.op = GalriVik.DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Selects on a missing Credit_Accounting_Account_ID, with the same empty placeholder value and
	''' Decimal tag as the other null tests.
	''' </summary>
	Public Sub SetWhere_Credit_Accounting_Account_ID_IsNull()
		m_DataQuery.AddCriteria("Credit_Accounting_Account_ID" _
							, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' This is the counterpart of the null test above and takes no input.
	''' </summary>
	Public Sub SetWhere_Credit_Accounting_Account_ID_IsNotNull()
		m_DataQuery.AddCriteria("Credit_Accounting_Account_ID" _
							, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	#End Region

	#Region "Where Filters for - Amnt_NR"

	''' <summary>
	''' Because zero means "no filter" here, a zero amount cannot be matched through this method;
	''' "0" or "0.0" adds nothing. Fractional text such as "12.50" passes every check, and CDec
	''' keeps it as the Decimal 12.50.
	''' </summary>
	Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
		' CDbl is used only for the zero test. The value actually stored comes from CDec, so a
		' double rounding in the test does not affect the compared amount.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Amnt_NR" _
								, CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Passing "0" here does add a condition. Amounts above zero can therefore be selected even
	''' though Equals ignores zero.
	''' </summary>
	Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Amnt_NR" _
								, value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' Amount strings such as "10" and "10.00" are passed through as two separate entries, with no
	''' numeric check or normalisation in this method.
	''' </summary>
	Public Sub SetWhere_Amnt_NR_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
			crit.colname = "Amnt_NR"
			crit.op = GalriVik.DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Selects rows whose Amnt_NR has no value. This differs from a zero amount, which Equals
	''' cannot target.
	''' </summary>
	Public Sub SetWhere_Amnt_NR_IsNull()
		m_DataQuery.AddCriteria("Amnt_NR" _
							, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Takes no argument; String.Empty is only a placeholder in the value position.
	''' </summary>
	Public Sub SetWhere_Amnt_NR_IsNotNull()
		m_DataQuery.AddCriteria("Amnt_NR" _
							, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	#End Region

	#Region "Where Filters for - Accounting_Batch_ID"

	''' <summary>
	''' Batch ids follow the same rule as the account ids: blank, non-numeric or zero text adds no
	''' condition. For example, "105" adds an equality on 105.
	''' </summary>
	Public Sub SetWhere_Accounting_Batch_ID_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Accounting_Batch_ID" _
								, CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' No zero check is made here, so "0" adds "Accounting_Batch_ID greater than 0". The text is
	''' not converted before it is passed on.
	''' </summary>
	Public Sub SetWhere_Accounting_Batch_ID_GreaterThan(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Accounting_Batch_ID" _
								, value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' Entries are not validated individually, so a list holding "abc" still produces a criterion.
	''' </summary>
	Public Sub SetWhere_Accounting_Batch_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
			crit.colname = "Accounting_Batch_ID"
			crit.op = GalriVik.DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Uses the Decimal tag like the other batch id filters, with an empty value because none is
	''' compared.
	''' </summary>
	Public Sub SetWhere_Accounting_Batch_ID_IsNull()
		m_DataQuery.AddCriteria("Accounting_Batch_ID" _
							, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Appends a not-null test on the batch id, with no guard since there is no input.
	''' </summary>
	Public Sub SetWhere_Accounting_Batch_ID_IsNotNull()
		m_DataQuery.AddCriteria("Accounting_Batch_ID" _
							, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	#End Region

	#Region "Where Filters for - Imported_YN"


	#Region "Where Filters for - Imported_YN - EQ"
	''' <summary>
	''' Text Equals rejects only null, empty or all-space input. The trim is used only for that
	''' check, so " Y" is added with its leading space. No fifth argument is passed, which is the
	''' only difference from EqualsNoCase below.
	''' </summary>
	Public Sub SetWhere_Imported_YN_Equals(ByVal value As String)
		' Text filters have no IsNumeric or zero check, so "0" is a valid value for any string
		' column.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Imported_YN" _
								, value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Imported_YN - Contains"
	''' <summary>
	''' Contains passes True as the fifth argument, as do StartsWith, EndsWith and EqualsNoCase.
	''' Only the plain Equals forms and the null tests omit it.
	''' </summary>
	Public Sub SetWhere_Imported_YN_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Imported_YN" _
								, value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Imported_YN - StartsWith"
	''' <summary>
	''' Same guard as Contains; only the operator differs.
	''' </summary>
	Public Sub SetWhere_Imported_YN_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Imported_YN" _
								, value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Imported_YN - EndsWith"
	''' <summary>
	''' Applies the EndsWith operator with the same trailing True argument as the other pattern
	''' filters.
	''' </summary>
	Public Sub SetWhere_Imported_YN_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Imported_YN" _
								, value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Imported_YN - NoCase"
	''' <summary>
	''' Uses the same _Equals operator as SetWhere_Imported_YN_Equals but adds the trailing True.
	''' That argument is the only thing that distinguishes the two methods.
	''' </summary>
	Public Sub SetWhere_Imported_YN_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Imported_YN" _
								, value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Imported_YN - Options"
	''' <summary>
	''' Specifies the value for the query criteria on the field Imported_YN.
	''' </summary>
	''' <param name="value">
	''' The value to be used as part of the criteria.
	''' </param>
	''' <param name="QueryOption">
	''' Controls how the setting would be used while querying for data.
	''' Can be any one of:
	''' C (for Contains),
	''' E or String.Empty (for Equals),
	''' SW (for StartsWith),
	''' EW (for Ends With),
	''' ENC (for Equals with No Case).
	''' </param>
	Public Sub SetWhere_Imported_YN(ByVal value As String, _
										 ByVal QueryOption As String)
		' The value guard runs before the option is examined, so a blank value adds nothing
		' whatever QueryOption holds.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			' Options are tested in order and the first match wins. A code that matches no branch
			' adds no condition and raises no error.
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Imported_YN" _
								, value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				' An empty QueryOption is caught here, and so is Nothing, because VB's = on
				' strings treats Nothing as equal to "". Either one gets the plain Equals without
				' the True flag.
				m_DataQuery.AddCriteria("Imported_YN" _
								, value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				' "SW" maps to the same call as SetWhere_Imported_YN_StartsWith.
				m_DataQuery.AddCriteria("Imported_YN" _
								, value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Imported_YN" _
								, value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' Only "ENC" arrives at this branch, because an empty option has already been
				' taken by the "E" branch above.
				m_DataQuery.AddCriteria("Imported_YN" _
								, value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	#End Region

	''' <summary>
	''' There is no blank check on individual entries, so an empty string inside the list is passed
	''' on as one of the IN values.
	''' </summary>
	Public Sub SetWhere_Imported_YN_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
			crit.colname = "Imported_YN"
			crit.op = GalriVik.DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Null tests on text columns differ from the numeric ones only in their "String" tag.
	''' </summary>
	Public Sub SetWhere_Imported_YN_IsNull()
		m_DataQuery.AddCriteria("Imported_YN" _
							, String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Appends a not-null test on Imported_YN; repeated calls append repeated conditions.
	''' </summary>
	Public Sub SetWhere_Imported_YN_IsNotNull()
		m_DataQuery.AddCriteria("Imported_YN" _
							, String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	#End Region

	#Region "Where Filters for - Credit_Account_TX"


	#Region "Where Filters for - Credit_Account_TX - EQ"
	''' <summary>
	''' Adds a plain equality on Credit_Account_TX when the value is non-blank. Account text is
	''' compared as a string, so "0100" and "100" are different values.
	''' </summary>
	Public Sub SetWhere_Credit_Account_TX_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Credit_Account_TX" _
								, value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Credit_Account_TX - Contains"
	''' <summary>
	''' Non-blank text is added with the Contains operator and the True flag. For example, "100"
	''' targets any Credit_Account_TX containing those characters.
	''' </summary>
	Public Sub SetWhere_Credit_Account_TX_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Credit_Account_TX" _
								, value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Credit_Account_TX - StartsWith"
	''' <summary>
	''' Uses StartsWith, which suits prefix searches on account text such as "4".
	''' </summary>
	Public Sub SetWhere_Credit_Account_TX_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Credit_Account_TX" _
								, value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Credit_Account_TX - EndsWith"
	''' <summary>
	''' Behaves like StartsWith but anchors the match at the end of the text.
	''' </summary>
	Public Sub SetWhere_Credit_Account_TX_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Credit_Account_TX" _
								, value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Credit_Account_TX - NoCase"
	''' <summary>
	''' Uses the same operator as Credit_Account_TX_Equals plus the True flag, the pairing that
	''' SetWhere_Credit_Account_TX also uses for "ENC".
	''' </summary>
	Public Sub SetWhere_Credit_Account_TX_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Credit_Account_TX" _
								, value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Credit_Account_TX - Options"
	''' <summary>
	''' Specifies the value for the query criteria on the field Credit_Account_TX.
	''' </summary>
	''' <param name="value">
	''' The value to be used as part of the criteria.
	''' </param>
	''' <param name="QueryOption">
	''' Controls how the setting would be used while querying for data.
	''' Can be any one of:
	''' C (for Contains),
	''' E or String.Empty (for Equals),
	''' SW (for StartsWith),
	''' EW (for Ends With),
	''' ENC (for Equals with No Case).
	''' </param>
	Public Sub SetWhere_Credit_Account_TX(ByVal value As String, _
										 ByVal QueryOption As String)
		' Whitespace-only input such as "  " stops here, before any option code is checked.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			' Codes are matched as exact strings, so a value such as "Contains" or "C " is not
			' recognised and adds nothing.
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Credit_Account_TX" _
								, value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				' This branch is the default for an empty or Nothing option.
				m_DataQuery.AddCriteria("Credit_Account_TX" _
								, value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Credit_Account_TX" _
								, value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Credit_Account_TX" _
								, value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Credit_Account_TX" _
								, value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	#End Region

	''' <summary>
	''' An empty list leaves the query unchanged. The entries are compared as strings, and the list
	''' is not checked for Nothing.
	''' </summary>
	Public Sub SetWhere_Credit_Account_TX_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
			crit.colname = "Credit_Account_TX"
			crit.op = GalriVik.DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Selects rows with no Credit_Account_TX and takes no input.
	''' </summary>
	Public Sub SetWhere_Credit_Account_TX_IsNull()
		m_DataQuery.AddCriteria("Credit_Account_TX" _
							, String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Counterpart of the null test above; it needs no value and performs no guard.
	''' </summary>
	Public Sub SetWhere_Credit_Account_TX_IsNotNull()
		m_DataQuery.AddCriteria("Credit_Account_TX" _
							, String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	#End Region

	#Region "Where Filters for - Credit_Name_TX"


	#Region "Where Filters for - Credit_Name_TX - EQ"
	''' <summary>
	''' Accepts any non-blank name. The value keeps whatever spaces surround it, because only the
	''' check uses Trim.
	''' </summary>
	Public Sub SetWhere_Credit_Name_TX_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Credit_Name_TX" _
								, value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Credit_Name_TX - Contains"
	''' <summary>
	''' Adds Contains with the True flag, so a fragment of a credit-side name is enough to match.
	''' </summary>
	Public Sub SetWhere_Credit_Name_TX_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Credit_Name_TX" _
								, value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Credit_Name_TX - StartsWith"
	''' <summary>
	''' Same guard and flag as Contains, with the StartsWith operator.
	''' </summary>
	Public Sub SetWhere_Credit_Name_TX_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Credit_Name_TX" _
								, value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Credit_Name_TX - EndsWith"
	''' <summary>
	''' Matches the end of Credit_Name_TX, passing the same trailing True.
	''' </summary>
	Public Sub SetWhere_Credit_Name_TX_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Credit_Name_TX" _
								, value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Credit_Name_TX - NoCase"
	''' <summary>
	''' Differs from SetWhere_Credit_Name_TX_Equals only by the trailing True argument.
	''' </summary>
	Public Sub SetWhere_Credit_Name_TX_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Credit_Name_TX" _
								, value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Credit_Name_TX - Options"
	''' <summary>
	''' Specifies the value for the query criteria on the field Credit_Name_TX.
	''' </summary>
	''' <param name="value">
	''' The value to be used as part of the criteria.
	''' </param>
	''' <param name="QueryOption">
	''' Controls how the setting would be used while querying for data.
	''' Can be any one of:
	''' C (for Contains),
	''' E or String.Empty (for Equals),
	''' SW (for StartsWith),
	''' EW (for Ends With),
	''' ENC (for Equals with No Case).
	''' </param>
	Public Sub SetWhere_Credit_Name_TX(ByVal value As String, _
										 ByVal QueryOption As String)
		' Tests the value first, then dispatches on QueryOption. With a value of "Smith" and
		' option "SW", a StartsWith condition is added; with option "X", nothing is added.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Credit_Name_TX" _
								, value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				' Both "E" and an empty option end up here.
				m_DataQuery.AddCriteria("Credit_Name_TX" _
								, value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Credit_Name_TX" _
								, value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Credit_Name_TX" _
								, value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' Reached for "ENC" alone, since the empty option stops at the "E" branch.
				m_DataQuery.AddCriteria("Credit_Name_TX" _
								, value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	#End Region

	''' <summary>
	''' Names are placed into StaticInValues exactly as given. There is no trim or blank filtering
	''' of individual entries.
	''' </summary>
	Public Sub SetWhere_Credit_Name_TX_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
			crit.colname = "Credit_Name_TX"
			crit.op = GalriVik.DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Uses the "String" tag and an empty placeholder value.
	''' </summary>
	Public Sub SetWhere_Credit_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Credit_Name_TX" _
							, String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Credit_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Credit_Name_TX" _
							, String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	#End Region

	#Region "Where Filters for - Debit_Account_TX"


	#Region "Where Filters for - Debit_Account_TX - EQ"
	''' <summary>
	''' Adds an equality on Debit_Account_TX when the text is not blank. For a text column, zero is
	''' an ordinary value and is not skipped.
	''' </summary>
	Public Sub SetWhere_Debit_Account_TX_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Debit_Account_TX" _
								, value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Debit_Account_TX - Contains"
	''' <summary>
	''' Contains on the debit account text, passing the trailing True like the other pattern
	''' filters.
	''' </summary>
	Public Sub SetWhere_Debit_Account_TX_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Debit_Account_TX" _
								, value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Debit_Account_TX - StartsWith"
	''' <summary>
	''' Only the operator differs from the Contains method above.
	''' </summary>
	Public Sub SetWhere_Debit_Account_TX_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Debit_Account_TX" _
								, value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Debit_Account_TX - EndsWith"
	''' <summary>
	''' Matches Debit_Account_TX by its ending, for example an account suffix.
	''' </summary>
	Public Sub SetWhere_Debit_Account_TX_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Debit_Account_TX" _
								, value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Debit_Account_TX - NoCase"
	''' <summary>
	''' Uses the _Equals operator with True, the same call the dispatcher makes for "ENC".
	''' </summary>
	Public Sub SetWhere_Debit_Account_TX_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Debit_Account_TX" _
								, value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Debit_Account_TX - Options"
	''' <summary>
	''' Specifies the value for the query criteria on the field Debit_Account_TX.
	''' </summary>
	''' <param name="value">
	''' The value to be used as part of the criteria.
	''' </param>
	''' <param name="QueryOption">
	''' Controls how the setting would be used while querying for data.
	''' Can be any one of:
	''' C (for Contains),
	''' E or String.Empty (for Equals),
	''' SW (for StartsWith),
	''' EW (for Ends With),
	''' ENC (for Equals with No Case).
	''' </param>
	Public Sub SetWhere_Debit_Account_TX(ByVal value As String, _
										 ByVal QueryOption As String)
		' If value is Nothing, the AndAlso chain stops before Trim, so the method returns without
		' touching the query.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			' "C" selects Contains. The remaining branches run only when the earlier codes did not
			' match.
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Debit_Account_TX" _
								, value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				' Equals without the True flag, used for "E", "" and Nothing.
				m_DataQuery.AddCriteria("Debit_Account_TX" _
								, value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Debit_Account_TX" _
								, value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Debit_Account_TX" _
								, value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Debit_Account_TX" _
								, value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	#End Region

	''' <summary>
	''' An empty list adds nothing; a Nothing list throws at Count.
	''' </summary>
	Public Sub SetWhere_Debit_Account_TX_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
			crit.colname = "Debit_Account_TX"
			crit.op = GalriVik.DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Takes no argument and appends an IsNull condition on Debit_Account_TX.
	''' </summary>
	Public Sub SetWhere_Debit_Account_TX_IsNull()
		m_DataQuery.AddCriteria("Debit_Account_TX" _
							, String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Debit_Account_TX_IsNotNull()
		m_DataQuery.AddCriteria("Debit_Account_TX" _
							, String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	#End Region

	#Region "Where Filters for - Debit_Name_TX"


	#Region "Where Filters for - Debit_Name_TX - EQ"
	''' <summary>
	''' Non-blank Debit_Name_TX text becomes an _Equals condition without the trailing flag.
	''' </summary>
	Public Sub SetWhere_Debit_Name_TX_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Debit_Name_TX" _
								, value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Debit_Name_TX - Contains"
	''' <summary>
	''' Adds Contains with True on the debit-side name.
	''' </summary>
	Public Sub SetWhere_Debit_Name_TX_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Debit_Name_TX" _
								, value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Debit_Name_TX - StartsWith"
	''' <summary>
	''' Uses StartsWith on Debit_Name_TX.
	''' </summary>
	Public Sub SetWhere_Debit_Name_TX_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Debit_Name_TX" _
								, value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Debit_Name_TX - EndsWith"
	''' <summary>
	''' Uses EndsWith on Debit_Name_TX.
	''' </summary>
	Public Sub SetWhere_Debit_Name_TX_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Debit_Name_TX" _
								, value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Debit_Name_TX - NoCase"
	''' <summary>
	''' Equals with the True flag; otherwise identical to SetWhere_Debit_Name_TX_Equals.
	''' </summary>
	Public Sub SetWhere_Debit_Name_TX_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Debit_Name_TX" _
								, value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Debit_Name_TX - Options"
	''' <summary>
	''' Specifies the value for the query criteria on the field Debit_Name_TX.
	''' </summary>
	''' <param name="value">
	''' The value to be used as part of the criteria.
	''' </param>
	''' <param name="QueryOption">
	''' Controls how the setting would be used while querying for data.
	''' Can be any one of:
	''' C (for Contains),
	''' E or String.Empty (for Equals),
	''' SW (for StartsWith),
	''' EW (for Ends With),
	''' ENC (for Equals with No Case).
	''' </param>
	Public Sub SetWhere_Debit_Name_TX(ByVal value As String, _
										 ByVal QueryOption As String)
		' A blank value makes the option irrelevant, because neither branch is tried.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			' At most one condition is added per call, because the branches form a single
			' If/ElseIf chain.
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Debit_Name_TX" _
								, value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Debit_Name_TX" _
								, value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Debit_Name_TX" _
								, value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Debit_Name_TX" _
								, value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Debit_Name_TX" _
								, value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	#End Region

	''' <summary>
	''' Builds the IN criterion only when the list has at least one entry.
	''' </summary>
	Public Sub SetWhere_Debit_Name_TX_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
			crit.colname = "Debit_Name_TX"
			crit.op = GalriVik.DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Null test on the debit name, with the String tag.
	''' </summary>
	Public Sub SetWhere_Debit_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Debit_Name_TX" _
							, String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Debit_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Debit_Name_TX" _
							, String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	#End Region

	#Region "Where Filters for - Debit_Accounting_Dept_ID"

	''' <summary>
	''' Department ids use the numeric guard: "3" adds the Decimal 3, while "0" and non-numeric text
	''' such as "D3" add nothing.
	''' </summary>
	Public Sub SetWhere_Debit_Accounting_Dept_ID_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID" _
								, CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' "0" is accepted here and adds a "greater than 0" condition, which Equals would have ignored.
	''' </summary>
	Public Sub SetWhere_Debit_Accounting_Dept_ID_GreaterThan(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID" _
								, value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' Entries are used as strings with no numeric validation, although this is a Decimal column in
	''' the other filters.
	''' </summary>
	Public Sub SetWhere_Debit_Accounting_Dept_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
			crit.colname = "Debit_Accounting_Dept_ID"
			crit.op = GalriVik.DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' The Decimal tag is kept for consistency, even though no value is compared.
	''' </summary>
	Public Sub SetWhere_Debit_Accounting_Dept_ID_IsNull()
		m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID" _
							, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Debit_Accounting_Dept_ID_IsNotNull()
		m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID" _
							, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	#End Region

	#Region "Where Filters for - Credit_Accounting_Dept_ID"

	''' <summary>
	''' The credit-side department follows the same rule: non-blank, numeric and non-zero text is
	''' converted with CDec and added.
	''' </summary>
	Public Sub SetWhere_Credit_Accounting_Dept_ID_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID" _
								, CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' The text is passed unconverted. Whitespace around a number, such as " 5", passes the checks
	''' and reaches AddCriteria as written.
	''' </summary>
	Public Sub SetWhere_Credit_Accounting_Dept_ID_GreaterThan(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID" _
								, value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' An empty list adds no criterion; a Nothing list throws.
	''' </summary>
	Public Sub SetWhere_Credit_Accounting_Dept_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
			crit.colname = "Credit_Accounting_Dept_ID"
			crit.op = GalriVik.DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Takes no argument; it appends a null test on Credit_Accounting_Dept_ID.
	''' </summary>
	Public Sub SetWhere_Credit_Accounting_Dept_ID_IsNull()
		m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID" _
							, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Credit_Accounting_Dept_ID_IsNotNull()
		m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID" _
							, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	#End Region

	#Region "Where Filters for - Accounting_Desc_TX"


	#Region "Where Filters for - Accounting_Desc_TX - EQ"
	''' <summary>
	''' Descriptions are matched whole and as given. A description of "  Deposit" keeps its leading
	''' spaces in the comparison value.
	''' </summary>
	Public Sub SetWhere_Accounting_Desc_TX_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Accounting_Desc_TX" _
								, value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Accounting_Desc_TX - Contains"
	''' <summary>
	''' Contains is usually the most useful description filter, since it matches any fragment, and
	''' it passes True like the other pattern methods.
	''' </summary>
	Public Sub SetWhere_Accounting_Desc_TX_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Accounting_Desc_TX" _
								, value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Accounting_Desc_TX - StartsWith"
	''' <summary>
	''' Uses the StartsWith operator on the description text.
	''' </summary>
	Public Sub SetWhere_Accounting_Desc_TX_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Accounting_Desc_TX" _
								, value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Accounting_Desc_TX - EndsWith"
	''' <summary>
	''' Uses the EndsWith operator on the description text.
	''' </summary>
	Public Sub SetWhere_Accounting_Desc_TX_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Accounting_Desc_TX" _
								, value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Accounting_Desc_TX - NoCase"
	''' <summary>
	''' Adds the flagged _Equals condition, the one the dispatcher uses for "ENC".
	''' </summary>
	Public Sub SetWhere_Accounting_Desc_TX_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Accounting_Desc_TX" _
								, value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Accounting_Desc_TX - Options"
	''' <summary>
	''' Specifies the value for the query criteria on the field Accounting_Desc_TX.
	''' </summary>
	''' <param name="value">
	''' The value to be used as part of the criteria.
	''' </param>
	''' <param name="QueryOption">
	''' Controls how the setting would be used while querying for data.
	''' Can be any one of:
	''' C (for Contains),
	''' E or String.Empty (for Equals),
	''' SW (for StartsWith),
	''' EW (for Ends With),
	''' ENC (for Equals with No Case).
	''' </param>
	Public Sub SetWhere_Accounting_Desc_TX(ByVal value As String, _
										 ByVal QueryOption As String)
		' Checks the value first, then maps the option code to one of five AddCriteria calls.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			' "C", "E" or "", "SW", "EW" and "ENC" are the only codes that add anything.
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Accounting_Desc_TX" _
								, value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Accounting_Desc_TX" _
								, value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Accounting_Desc_TX" _
								, value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Accounting_Desc_TX" _
								, value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Accounting_Desc_TX" _
								, value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	#End Region

	''' <summary>
	''' Each string in the list becomes an IN value as given.
	''' </summary>
	Public Sub SetWhere_Accounting_Desc_TX_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
			crit.colname = "Accounting_Desc_TX"
			crit.op = GalriVik.DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Selects rows without a description.
	''' </summary>
	Public Sub SetWhere_Accounting_Desc_TX_IsNull()
		m_DataQuery.AddCriteria("Accounting_Desc_TX" _
							, String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Accounting_Desc_TX_IsNotNull()
		m_DataQuery.AddCriteria("Accounting_Desc_TX" _
							, String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	#End Region

	#Region "Where Filters for - Vendor_ID"

	''' <summary>
	''' Vendor ids use the numeric guard, so passing "0" means no vendor filter rather than vendor
	''' 0.
	''' </summary>
	Public Sub SetWhere_Vendor_ID_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Vendor_ID" _
								, CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' No zero check is made, so "0" is passed on as a lower bound.
	''' </summary>
	Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Vendor_ID" _
								, value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' List entries are not checked for being numeric.
	''' </summary>
	Public Sub SetWhere_Vendor_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
			crit.colname = "Vendor_ID"
			crit.op = GalriVik.DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Matches deposits whose Vendor_ID is not set.
	''' </summary>
	Public Sub SetWhere_Vendor_ID_IsNull()
		m_DataQuery.AddCriteria("Vendor_ID" _
							, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Vendor_ID_IsNotNull()
		m_DataQuery.AddCriteria("Vendor_ID" _
							, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	#End Region

	#Region "Where Filters for - Vendor_Name_TX"


	#Region "Where Filters for - Vendor_Name_TX - EQ"
	''' <summary>
	''' Non-blank vendor names become a plain equality condition.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Vendor_Name_TX" _
								, value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Vendor_Name_TX - Contains"
	''' <summary>
	''' Matches any Vendor_Name_TX containing the text, with the trailing True.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Vendor_Name_TX" _
								, value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Vendor_Name_TX - StartsWith"
	''' <summary>
	''' Prefix match on the vendor name.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Vendor_Name_TX" _
								, value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Vendor_Name_TX - EndsWith"
	''' <summary>
	''' Suffix match on the vendor name.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Vendor_Name_TX" _
								, value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Vendor_Name_TX - NoCase"
	''' <summary>
	''' The same operator as Equals, with the True flag added.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Vendor_Name_TX" _
								, value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Vendor_Name_TX - Options"
	''' <summary>
	''' Specifies the value for the query criteria on the field Vendor_Name_TX.
	''' </summary>
	''' <param name="value">
	''' The value to be used as part of the criteria.
	''' </param>
	''' <param name="QueryOption">
	''' Controls how the setting would be used while querying for data.
	''' Can be any one of:
	''' C (for Contains),
	''' E or String.Empty (for Equals),
	''' SW (for StartsWith),
	''' EW (for Ends With),
	''' ENC (for Equals with No Case).
	''' </param>
	Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, _
										 ByVal QueryOption As String)
		' A blank name adds nothing, regardless of the option code.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Vendor_Name_TX" _
								, value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				' Both "E" and an empty option use the unflagged Equals.
				m_DataQuery.AddCriteria("Vendor_Name_TX" _
								, value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Vendor_Name_TX" _
								, value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Vendor_Name_TX" _
								, value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Vendor_Name_TX" _
								, value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	#End Region

	''' <summary>
	''' An empty list adds nothing; a Nothing list throws at values.Count.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
			crit.colname = "Vendor_Name_TX"
			crit.op = GalriVik.DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Takes no argument and uses the "String" tag.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Vendor_Name_TX" _
							, String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Vendor_Name_TX" _
							, String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	#End Region

	#Region "Where Filters for - Accounting_Link_ID"


	#Region "Where Filters for - Accounting_Link_ID - EQ"
	''' <summary>
	''' Despite its ID suffix, this column is filtered as text. "0" is a valid value here and adds a
	''' condition, unlike the numeric Equals methods, and "00012" is compared as that exact string
	''' rather than as 12.
	''' </summary>
	Public Sub SetWhere_Accounting_Link_ID_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Accounting_Link_ID" _
								, value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Accounting_Link_ID - Contains"
	''' <summary>
	''' Because the link id is text, partial matches with Contains are possible. The numeric id
	''' columns have no such option.
	''' </summary>
	Public Sub SetWhere_Accounting_Link_ID_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Accounting_Link_ID" _
								, value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Accounting_Link_ID - StartsWith"
	''' <summary>
	''' StartsWith on the link id text, passing the True flag.
	''' </summary>
	Public Sub SetWhere_Accounting_Link_ID_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Accounting_Link_ID" _
								, value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Accounting_Link_ID - EndsWith"
	''' <summary>
	''' EndsWith on the link id text.
	''' </summary>
	Public Sub SetWhere_Accounting_Link_ID_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Accounting_Link_ID" _
								, value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Accounting_Link_ID - NoCase"
	''' <summary>
	''' Equals with the True flag on the link id.
	''' </summary>
	Public Sub SetWhere_Accounting_Link_ID_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Accounting_Link_ID" _
								, value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Accounting_Link_ID - Options"
	''' <summary>
	''' Specifies the value for the query criteria on the field Accounting_Link_ID.
	''' </summary>
	''' <param name="value">
	''' The value to be used as part of the criteria.
	''' </param>
	''' <param name="QueryOption">
	''' Controls how the setting would be used while querying for data.
	''' Can be any one of:
	''' C (for Contains),
	''' E or String.Empty (for Equals),
	''' SW (for StartsWith),
	''' EW (for Ends With),
	''' ENC (for Equals with No Case).
	''' </param>
	Public Sub SetWhere_Accounting_Link_ID(ByVal value As String, _
										 ByVal QueryOption As String)
		' Link ids pass through the text guard only. Nothing checks that the value is numeric.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Accounting_Link_ID" _
								, value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				' Plain Equals for "E", "" or Nothing.
				m_DataQuery.AddCriteria("Accounting_Link_ID" _
								, value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Accounting_Link_ID" _
								, value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Accounting_Link_ID" _
								, value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Accounting_Link_ID" _
								, value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	#End Region

	''' <summary>
	''' The list entries are compared as strings, matching the text treatment in this region.
	''' </summary>
	Public Sub SetWhere_Accounting_Link_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
			crit.colname = "Accounting_Link_ID"
			crit.op = GalriVik.DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Null test on the link id, tagged "String" rather than "Decimal".
	''' </summary>
	Public Sub SetWhere_Accounting_Link_ID_IsNull()
		m_DataQuery.AddCriteria("Accounting_Link_ID" _
							, String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Accounting_Link_ID_IsNotNull()
		m_DataQuery.AddCriteria("Accounting_Link_ID" _
							, String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	#End Region

	#Region "Where Filters for - Name_TX"


	#Region "Where Filters for - Name_TX - EQ"
	''' <summary>
	''' Name_TX takes the plain equality only when the text is not blank.
	''' </summary>
	Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Name_TX" _
								, value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Name_TX - Contains"
	''' <summary>
	''' Contains with True on Name_TX.
	''' </summary>
	Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Name_TX" _
								, value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Name_TX - StartsWith"
	''' <summary>
	''' StartsWith on Name_TX.
	''' </summary>
	Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Name_TX" _
								, value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Name_TX - EndsWith"
	''' <summary>
	''' EndsWith on Name_TX.
	''' </summary>
	Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Name_TX" _
								, value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Name_TX - NoCase"
	''' <summary>
	''' The _Equals call with the True flag.
	''' </summary>
	Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Name_TX" _
								, value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	#End Region

		#Region "Where Filters for - Name_TX - Options"
	''' <summary>
	''' Specifies the value for the query criteria on the field Name_TX.
	''' </summary>
	''' <param name="value">
	''' The value to be used as part of the criteria.
	''' </param>
	''' <param name="QueryOption">
	''' Controls how the setting would be used while querying for data.
	''' Can be any one of:
	''' C (for Contains),
	''' E or String.Empty (for Equals),
	''' SW (for StartsWith),
	''' EW (for Ends With),
	''' ENC (for Equals with No Case).
	''' </param>
	Public Sub SetWhere_Name_TX(ByVal value As String, _
										 ByVal QueryOption As String)
		' Only non-blank values proceed to the option dispatch.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Name_TX" _
								, value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				' Reached for "E", an empty string or Nothing.
				m_DataQuery.AddCriteria("Name_TX" _
								, value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Name_TX" _
								, value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Name_TX" _
								, value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Name_TX" _
								, value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	#End Region

	''' <summary>
	''' Adds nothing for an empty list.
	''' </summary>
	Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
			crit.colname = "Name_TX"
			crit.op = GalriVik.DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Null test on Name_TX, with an empty placeholder value.
	''' </summary>
	Public Sub SetWhere_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Name_TX" _
							, String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Name_TX" _
							, String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	#End Region

	#Region "Where Filters for - Reg_Bal_Batch_ID"

	''' <summary>
	''' Reg_Bal_Batch_ID uses the same numeric guard as the other id columns. "250" adds the Decimal
	''' 250, and "0" adds nothing.
	''' </summary>
	Public Sub SetWhere_Reg_Bal_Batch_ID_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Reg_Bal_Batch_ID" _
								, CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Zero and negative text are accepted, and the value is passed unconverted.
	''' </summary>
	Public Sub SetWhere_Reg_Bal_Batch_ID_GreaterThan(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Reg_Bal_Batch_ID" _
								, value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' The entries go into StaticInValues without numeric checks.
	''' </summary>
	Public Sub SetWhere_Reg_Bal_Batch_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
			crit.colname = "Reg_Bal_Batch_ID"
			crit.op = GalriVik.DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Appends a null test on Reg_Bal_Batch_ID, with the Decimal tag and an empty value.
	''' </summary>
	Public Sub SetWhere_Reg_Bal_Batch_ID_IsNull()
		m_DataQuery.AddCriteria("Reg_Bal_Batch_ID" _
							, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Not-null counterpart of the test above; it takes no input.
	''' </summary>
	Public Sub SetWhere_Reg_Bal_Batch_ID_IsNotNull()
		m_DataQuery.AddCriteria("Reg_Bal_Batch_ID" _
							, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	#End Region


#End Region

End Class
