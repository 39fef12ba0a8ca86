' Builds row filters for a query ordered by Sale_Dtl_ID. Each public method turns caller input,
' mostly text, into at most one criterion on the query object inherited from BaseQueryHelper. Most
' methods validate first and then call m_DataQuery.AddCriteria with a column name, a value, a type
' name ("Decimal", "String" or "DateTime") and an operator. Blank, missing or unusable input adds
' nothing, so an empty search field simply drops out. The list methods and the change_dt range and
' truncation methods do not call AddCriteria; they take a criterion object from NewQueryCriteria
' and fill its fields in place. Calls can come in any order after construction, and each one adds
' to what earlier calls built on the same instance.
Imports GalriVik
''' <summary>
''' Declares no fields of its own. All filter state lives in members inherited from BaseQueryHelper,
''' so criteria added through one instance build up across calls, and this class does not check
''' whether a criterion was already added.
''' </summary>
Public Class PosSaleDtlQueryHelper
	Inherits BaseQueryHelper
	''' <summary>
	''' Sets the default ordering column before any criterion is added. Sale_Dtl_ID is the same
	''' column the Sale_Dtl_ID filters use, and it is a different column from POS_Sale_Dtl_ID.
	''' </summary>
	Public Sub New()
		Me.OrderBy = "Sale_Dtl_ID"
	End Sub
	''' <summary>
	''' Applies four guards in order: not Nothing, not blank after Trim, IsNumeric, and nonzero
	''' after CDbl. AndAlso stops at the first failure, so Trim never runs on Nothing and CDbl never
	''' sees non-numeric text. A zero value means no filter: "0" and "0.00" add nothing, while
	''' "12.50" passes and CDec turns it into Decimal 12.5 for an equality test.
	''' </summary>
	Public Sub SetWhere_Unit_Price_NR_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			' The value is converted with CDec, so the criterion holds a Decimal. A numeric string
			' outside Decimal's range, such as "1E30", passes IsNumeric and the CDbl test, but
			' CDec then throws OverflowException, which reaches the caller.
			m_DataQuery.AddCriteria("Unit_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Unlike the equality method, this one has no zero test, so "0" adds Unit_Price_NR greater
	''' than "0". The caller's string is passed to AddCriteria as is, with the type name "Decimal",
	''' and this method converts nothing.
	''' </summary>
	Public Sub SetWhere_Unit_Price_NR_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Unit_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' Reads values.Count without a null check, so values must not be Nothing. An empty list adds
	''' nothing. Otherwise the criterion from NewQueryCriteria gets the column, the InQuery operator
	''' and the list as its StaticInValues, and no separate AddCriteria call follows.
	''' </summary>
	Public Sub SetWhere_Unit_Price_NR_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Unit_Price_NR"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Takes no input and adds the criterion on every call. String.Empty fills the value argument,
	''' and the IsNull operator carries the test.
	''' </summary>
	Public Sub SetWhere_Unit_Price_NR_IsNull()
		m_DataQuery.AddCriteria("Unit_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Nothing here checks for conflicts, so calling both IsNull and IsNotNull on Unit_Price_NR
	''' adds both criteria.
	''' </summary>
	Public Sub SetWhere_Unit_Price_NR_IsNotNull()
		m_DataQuery.AddCriteria("Unit_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' String filters reject only Nothing and whitespace-only text. The untrimmed value is stored,
	''' so " Y" is compared with its leading space. No fifth argument is passed, which is the only
	''' difference from EqualsNoCase below.
	''' </summary>
	Public Sub SetWhere_errcrct_ny_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("errcrct_ny", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Passes True as the extra AddCriteria argument, as StartsWith, EndsWith and EqualsNoCase do.
	''' In this group, Equals is the method that leaves it out.
	''' </summary>
	Public Sub SetWhere_errcrct_ny_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("errcrct_ny", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	''' <summary>
	''' Same guard as Contains; only the operator changes, to StartsWith.
	''' </summary>
	Public Sub SetWhere_errcrct_ny_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("errcrct_ny", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	''' <summary>
	''' Same guard again, with the EndsWith operator and the True flag.
	''' </summary>
	Public Sub SetWhere_errcrct_ny_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("errcrct_ny", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' Uses the same _Equals operator as the Equals method; the trailing True argument is the only
	''' difference between the two calls.
	''' </summary>
	Public Sub SetWhere_errcrct_ny_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("errcrct_ny", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Maps a short option code to one of the comparisons above, testing the codes in order: C, E,
	''' SW, EW, ENC. The value guard runs first, so a blank value adds nothing whatever the option
	''' is. A code outside these, such as "X", matches no branch and adds nothing.
	''' </summary>
	Public Sub SetWhere_errcrct_ny(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			' With VB string comparison, a QueryOption of Nothing equals String.Empty, so it falls
			' through C and is caught by the E branch below.
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("errcrct_ny", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("errcrct_ny", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("errcrct_ny", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("errcrct_ny", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("errcrct_ny", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' values must be non-Nothing because Count is read first. The entries are handed over as
	''' strings with no trim or blank check, so an entry of "" stays in the list.
	''' </summary>
	Public Sub SetWhere_errcrct_ny_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "errcrct_ny"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' The value slot is filled with String.Empty; the operator alone defines the test.
	''' </summary>
	Public Sub SetWhere_errcrct_ny_IsNull()
		m_DataQuery.AddCriteria("errcrct_ny", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Adds a presence test on errcrct_ny with no input and no guard.
	''' </summary>
	Public Sub SetWhere_errcrct_ny_IsNotNull()
		m_DataQuery.AddCriteria("errcrct_ny", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Only Nothing or whitespace is rejected; any other text, including "%", is passed on
	''' unchanged as the Name_TX value.
	''' </summary>
	Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Adds a Contains criterion with the True flag; the text is not trimmed, so "  ann" keeps its
	''' two leading spaces inside the pattern value.
	''' </summary>
	Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	''' <summary>
	''' StartsWith with the same True flag the other pattern filters pass.
	''' </summary>
	Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	''' <summary>
	''' EndsWith counterpart of the StartsWith filter above.
	''' </summary>
	Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' Differs from the Name_TX Equals method only by the True argument.
	''' </summary>
	Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Worked case: value "ann" with option "C" adds a Contains criterion with True. With option ""
	''' or Nothing it adds a plain Equals. With option "ENC" it adds Equals with True. With option
	''' "c" it adds nothing.
	''' </summary>
	Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
	''' <summary>
	''' Empty lists are ignored. Names in the list are passed exactly as given, with no trimming, so
	''' "Ann" and "Ann " count as separate entries.
	''' </summary>
	Public Sub SetWhere_Name_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Name_TX"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Adds an IsNull test on Name_TX and takes no value.
	''' </summary>
	Public Sub SetWhere_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Same guards as the Unit_Price_NR equality filter. "0", "-0" and " 0 " are all dropped
	''' because CDbl gives zero, while "-3.25" is kept as Decimal -3.25. Negative old prices can
	''' therefore be matched by equality, but a zero old price cannot.
	''' </summary>
	Public Sub SetWhere_old_price_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("old_price", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Trim feeds only the blank check, so " 5" reaches AddCriteria with its leading space as the
	''' GreaterThan value.
	''' </summary>
	Public Sub SetWhere_old_price_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("old_price", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' Entries are not run through IsNumeric, so a list such as "1.00", "abc" is accepted as given
	''' for this Decimal column.
	''' </summary>
	Public Sub SetWhere_old_price_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "old_price"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Adds an IsNull test on old_price and takes no value.
	''' </summary>
	Public Sub SetWhere_old_price_IsNull()
		m_DataQuery.AddCriteria("old_price", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_old_price_IsNotNull()
		m_DataQuery.AddCriteria("old_price", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' A parent identifier of "0" adds no criterion, so equality cannot select rows whose parent
	''' value is zero. IsNull below tests for a missing parent.
	''' </summary>
	Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Parent_POS_Sale_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' "0" is accepted here, so GreaterThan("0") adds Parent_POS_Sale_Dtl_ID greater than zero, a
	''' test the equality method cannot express.
	''' </summary>
	Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Parent_POS_Sale_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' Builds an InQuery criterion for Parent_POS_Sale_Dtl_ID from the caller's strings; an empty
	''' list adds nothing.
	''' </summary>
	Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Parent_POS_Sale_Dtl_ID"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Tests Parent_POS_Sale_Dtl_ID for null; no input and no guard.
	''' </summary>
	Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_IsNull()
		m_DataQuery.AddCriteria("Parent_POS_Sale_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_IsNotNull()
		m_DataQuery.AddCriteria("Parent_POS_Sale_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Fractions pass: ".5" and "0.5" both clear IsNumeric and CDbl and become Decimal 0.5. Only
	''' input that converts to exactly zero is dropped.
	''' </summary>
	Public Sub SetWhere_pcnt_nr_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("pcnt_nr", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Fractional thresholds go through as text, so "12.5" adds pcnt_nr greater than "12.5" with
	''' type name "Decimal".
	''' </summary>
	Public Sub SetWhere_pcnt_nr_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("pcnt_nr", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' The pcnt_nr list is passed without numeric checks.
	''' </summary>
	Public Sub SetWhere_pcnt_nr_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "pcnt_nr"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on pcnt_nr.
	''' </summary>
	Public Sub SetWhere_pcnt_nr_IsNull()
		m_DataQuery.AddCriteria("pcnt_nr", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_pcnt_nr_IsNotNull()
		m_DataQuery.AddCriteria("pcnt_nr", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' This identifier-style column is treated as Decimal, so "1234" becomes Decimal 1234.
	''' IsNumeric and CDec follow the current culture, so a grouped value such as "1,234" is read by
	''' that culture's separators.
	''' </summary>
	Public Sub SetWhere_POS_Sale_Dtl_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("POS_Sale_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' GreaterThan on POS_Sale_Dtl_ID keeps the caller's text and accepts "0".
	''' </summary>
	Public Sub SetWhere_POS_Sale_Dtl_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("POS_Sale_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' An InQuery criterion on POS_Sale_Dtl_ID; values must not be Nothing.
	''' </summary>
	Public Sub SetWhere_POS_Sale_Dtl_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "POS_Sale_Dtl_ID"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on POS_Sale_Dtl_ID.
	''' </summary>
	Public Sub SetWhere_POS_Sale_Dtl_ID_IsNull()
		m_DataQuery.AddCriteria("POS_Sale_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_POS_Sale_Dtl_ID_IsNotNull()
		m_DataQuery.AddCriteria("POS_Sale_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' "007" clears every guard and CDec turns it into Decimal 7, so leading zeros do not reach the
	''' criterion.
	''' </summary>
	Public Sub SetWhere_POS_Sale_NR_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("POS_Sale_NR", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' No CDec call here, so "007" stays the text "007" in the GreaterThan criterion, unlike in the
	''' equality method above.
	''' </summary>
	Public Sub SetWhere_POS_Sale_NR_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("POS_Sale_NR", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' List filter for POS_Sale_NR, skipped when the list is empty.
	''' </summary>
	Public Sub SetWhere_POS_Sale_NR_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "POS_Sale_NR"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on POS_Sale_NR.
	''' </summary>
	Public Sub SetWhere_POS_Sale_NR_IsNull()
		m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_POS_Sale_NR_IsNotNull()
		m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' A zero quantity cannot be matched by equality. "-1" is kept as Decimal -1, so negative
	''' quantities can still be found.
	''' </summary>
	Public Sub SetWhere_Qty_Sold_NR_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Qty_Sold_NR", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Passing "-1" adds Qty_Sold_NR greater than "-1", which lets zero quantities through as well
	''' as positive ones.
	''' </summary>
	Public Sub SetWhere_Qty_Sold_NR_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Qty_Sold_NR", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' Builds the Qty_Sold_NR InQuery criterion directly from the list.
	''' </summary>
	Public Sub SetWhere_Qty_Sold_NR_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Qty_Sold_NR"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on Qty_Sold_NR.
	''' </summary>
	Public Sub SetWhere_Qty_Sold_NR_IsNull()
		m_DataQuery.AddCriteria("Qty_Sold_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Qty_Sold_NR_IsNotNull()
		m_DataQuery.AddCriteria("Qty_Sold_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Code values are stored as typed, so "A1 " keeps its trailing space in the equality
	''' criterion.
	''' </summary>
	Public Sub SetWhere_Ref_Sale_Dtl_CD_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Contains with the True flag on Ref_Sale_Dtl_CD.
	''' </summary>
	Public Sub SetWhere_Ref_Sale_Dtl_CD_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	''' <summary>
	''' StartsWith with the True flag on Ref_Sale_Dtl_CD.
	''' </summary>
	Public Sub SetWhere_Ref_Sale_Dtl_CD_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	''' <summary>
	''' EndsWith with the True flag on Ref_Sale_Dtl_CD.
	''' </summary>
	Public Sub SetWhere_Ref_Sale_Dtl_CD_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' Equality with the extra True argument on Ref_Sale_Dtl_CD.
	''' </summary>
	Public Sub SetWhere_Ref_Sale_Dtl_CD_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Worked case: value "A1" with option "SW" passes the guard, misses C and E, and adds
	''' StartsWith "A1" with True. With option "EW" it would add EndsWith instead.
	''' </summary>
	Public Sub SetWhere_Ref_Sale_Dtl_CD(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' Nothing here trims or removes duplicates from the list, so a repeated code stays repeated in
	''' StaticInValues.
	''' </summary>
	Public Sub SetWhere_Ref_Sale_Dtl_CD_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Ref_Sale_Dtl_CD"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on Ref_Sale_Dtl_CD.
	''' </summary>
	Public Sub SetWhere_Ref_Sale_Dtl_CD_IsNull()
		m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Ref_Sale_Dtl_CD_IsNotNull()
		m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Whitespace-only input such as three spaces is rejected, because Trim reduces it to empty
	''' before IsNullOrEmpty runs.
	''' </summary>
	Public Sub SetWhere_Scan_TX_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Contains on Scan_TX with the True flag.
	''' </summary>
	Public Sub SetWhere_Scan_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	''' <summary>
	''' StartsWith on Scan_TX with the True flag.
	''' </summary>
	Public Sub SetWhere_Scan_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	''' <summary>
	''' EndsWith on Scan_TX with the True flag.
	''' </summary>
	Public Sub SetWhere_Scan_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' Equality on Scan_TX with the True flag.
	''' </summary>
	Public Sub SetWhere_Scan_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Worked case: value "99" with option "EW" adds EndsWith "99" with True. A blank value adds
	''' nothing whatever the option, because the guard wraps every branch.
	''' </summary>
	Public Sub SetWhere_Scan_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' InQuery on Scan_TX from the caller's list; Nothing is not allowed.
	''' </summary>
	Public Sub SetWhere_Scan_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Scan_TX"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on Scan_TX.
	''' </summary>
	Public Sub SetWhere_Scan_TX_IsNull()
		m_DataQuery.AddCriteria("Scan_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Scan_TX_IsNotNull()
		m_DataQuery.AddCriteria("Scan_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Numeric-looking SKUs stay strings: "00123" is compared as text with its leading zeros,
	''' whereas a Decimal column's equality method would convert the input with CDec.
	''' </summary>
	Public Sub SetWhere_Sku_TX_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Contains on Sku_TX with the True flag.
	''' </summary>
	Public Sub SetWhere_Sku_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	''' <summary>
	''' StartsWith on Sku_TX with the True flag.
	''' </summary>
	Public Sub SetWhere_Sku_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	''' <summary>
	''' EndsWith on Sku_TX with the True flag.
	''' </summary>
	Public Sub SetWhere_Sku_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' Equality on Sku_TX with the True flag.
	''' </summary>
	Public Sub SetWhere_Sku_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' The E branch makes the same call as SetWhere_Sku_TX_Equals, and ENC the same as
	''' SetWhere_Sku_TX_EqualsNoCase, so the single-purpose methods and this dispatcher can be used
	''' interchangeably.
	''' </summary>
	Public Sub SetWhere_Sku_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' A list of SKUs for InQuery; empty lists add nothing.
	''' </summary>
	Public Sub SetWhere_Sku_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Sku_TX"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on Sku_TX.
	''' </summary>
	Public Sub SetWhere_Sku_TX_IsNull()
		m_DataQuery.AddCriteria("Sku_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Sku_TX_IsNotNull()
		m_DataQuery.AddCriteria("Sku_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' A Decimal column even though its name ends in id; "12.0" and "12" both become Decimal 12 for
	''' the equality test.
	''' </summary>
	Public Sub SetWhere_stuff_we_sell_id_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("stuff_we_sell_id", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' GreaterThan on stuff_we_sell_id keeps the caller's text unconverted.
	''' </summary>
	Public Sub SetWhere_stuff_we_sell_id_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("stuff_we_sell_id", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' InQuery on stuff_we_sell_id, skipped for an empty list.
	''' </summary>
	Public Sub SetWhere_stuff_we_sell_id_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "stuff_we_sell_id"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on stuff_we_sell_id.
	''' </summary>
	Public Sub SetWhere_stuff_we_sell_id_IsNull()
		m_DataQuery.AddCriteria("stuff_we_sell_id", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_stuff_we_sell_id_IsNotNull()
		m_DataQuery.AddCriteria("stuff_we_sell_id", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Short values such as "Y" pass the blank check. An empty string adds nothing, so IsNull is
	''' the method that matches a missing tax_ny.
	''' </summary>
	Public Sub SetWhere_tax_ny_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("tax_ny", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Contains on tax_ny with the True flag.
	''' </summary>
	Public Sub SetWhere_tax_ny_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("tax_ny", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	''' <summary>
	''' StartsWith on tax_ny with the True flag.
	''' </summary>
	Public Sub SetWhere_tax_ny_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("tax_ny", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	''' <summary>
	''' EndsWith on tax_ny with the True flag.
	''' </summary>
	Public Sub SetWhere_tax_ny_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("tax_ny", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' Equality on tax_ny with the True flag.
	''' </summary>
	Public Sub SetWhere_tax_ny_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("tax_ny", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' The value guard comes before the option checks, so tax_ny("", "C") and tax_ny(Nothing, "E")
	''' both add nothing.
	''' </summary>
	Public Sub SetWhere_tax_ny(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("tax_ny", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("tax_ny", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("tax_ny", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("tax_ny", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("tax_ny", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' InQuery on tax_ny from the given strings.
	''' </summary>
	Public Sub SetWhere_tax_ny_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "tax_ny"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on tax_ny.
	''' </summary>
	Public Sub SetWhere_tax_ny_IsNull()
		m_DataQuery.AddCriteria("tax_ny", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_tax_ny_IsNotNull()
		m_DataQuery.AddCriteria("tax_ny", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Scientific notation passes: "1E2" clears IsNumeric and CDbl and becomes Decimal 100 for the
	''' equality test.
	''' </summary>
	Public Sub SetWhere_amnt_nr_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("amnt_nr", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Negative thresholds are allowed, so "-0.01" adds amnt_nr greater than "-0.01", which admits
	''' zero amounts.
	''' </summary>
	Public Sub SetWhere_amnt_nr_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("amnt_nr", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' InQuery on amnt_nr; the entries are not checked as numbers.
	''' </summary>
	Public Sub SetWhere_amnt_nr_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "amnt_nr"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on amnt_nr.
	''' </summary>
	Public Sub SetWhere_amnt_nr_IsNull()
		m_DataQuery.AddCriteria("amnt_nr", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_amnt_nr_IsNotNull()
		m_DataQuery.AddCriteria("amnt_nr", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Sale_Dtl_ID is also the constructor's OrderBy column. Filtering on it leaves that ordering
	''' as it is, and "0" adds no equality criterion.
	''' </summary>
	Public Sub SetWhere_Sale_Dtl_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Sale_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Accepts "0", so "0" adds Sale_Dtl_ID greater than "0", while the equality method ignores the
	''' same input.
	''' </summary>
	Public Sub SetWhere_Sale_Dtl_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Sale_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' InQuery on Sale_Dtl_ID, with values required to be non-Nothing.
	''' </summary>
	Public Sub SetWhere_Sale_Dtl_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Sale_Dtl_ID"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on Sale_Dtl_ID.
	''' </summary>
	Public Sub SetWhere_Sale_Dtl_ID_IsNull()
		m_DataQuery.AddCriteria("Sale_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Sale_Dtl_ID_IsNotNull()
		m_DataQuery.AddCriteria("Sale_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Mixed-case text is passed as typed. Whether "abc" matches "ABC" depends on the operator and
	''' flag given to AddCriteria, not on any change made here.
	''' </summary>
	Public Sub SetWhere_Account_Tx_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Contains on Account_Tx with the True flag.
	''' </summary>
	Public Sub SetWhere_Account_Tx_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	''' <summary>
	''' StartsWith on Account_Tx with the True flag.
	''' </summary>
	Public Sub SetWhere_Account_Tx_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	''' <summary>
	''' EndsWith on Account_Tx with the True flag.
	''' </summary>
	Public Sub SetWhere_Account_Tx_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' Equality on Account_Tx with the True flag.
	''' </summary>
	Public Sub SetWhere_Account_Tx_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Worked case: value "abc" with option "C" adds Contains with True. Option "E" adds Equals
	''' without the flag. Option "ENC" adds Equals with the flag.
	''' </summary>
	Public Sub SetWhere_Account_Tx(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' InQuery on Account_Tx from the caller's list.
	''' </summary>
	Public Sub SetWhere_Account_Tx_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Account_Tx"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on Account_Tx.
	''' </summary>
	Public Sub SetWhere_Account_Tx_IsNull()
		m_DataQuery.AddCriteria("Account_Tx", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Account_Tx_IsNotNull()
		m_DataQuery.AddCriteria("Account_Tx", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Values are not limited to any set here; "Maybe" passes just as "Y" does.
	''' </summary>
	Public Sub SetWhere_POS_Discountable_YN_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Contains on POS_Discountable_YN with the True flag.
	''' </summary>
	Public Sub SetWhere_POS_Discountable_YN_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	''' <summary>
	''' StartsWith on POS_Discountable_YN with the True flag.
	''' </summary>
	Public Sub SetWhere_POS_Discountable_YN_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	''' <summary>
	''' EndsWith on POS_Discountable_YN with the True flag.
	''' </summary>
	Public Sub SetWhere_POS_Discountable_YN_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' Equality on POS_Discountable_YN with the True flag.
	''' </summary>
	Public Sub SetWhere_POS_Discountable_YN_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Dispatches on the option code. A code that matches no branch, such as "N", adds nothing, and
	''' no error is raised.
	''' </summary>
	Public Sub SetWhere_POS_Discountable_YN(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' InQuery on POS_Discountable_YN; an empty list adds nothing.
	''' </summary>
	Public Sub SetWhere_POS_Discountable_YN_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "POS_Discountable_YN"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on POS_Discountable_YN.
	''' </summary>
	Public Sub SetWhere_POS_Discountable_YN_IsNull()
		m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_POS_Discountable_YN_IsNotNull()
		m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Any non-blank text is accepted for Food_Stamps_YN and stored untrimmed.
	''' </summary>
	Public Sub SetWhere_Food_Stamps_YN_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Contains on Food_Stamps_YN with the True flag.
	''' </summary>
	Public Sub SetWhere_Food_Stamps_YN_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	''' <summary>
	''' StartsWith on Food_Stamps_YN with the True flag.
	''' </summary>
	Public Sub SetWhere_Food_Stamps_YN_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	''' <summary>
	''' EndsWith on Food_Stamps_YN with the True flag.
	''' </summary>
	Public Sub SetWhere_Food_Stamps_YN_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' Equality on Food_Stamps_YN with the True flag.
	''' </summary>
	Public Sub SetWhere_Food_Stamps_YN_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Same option mapping as the other string dispatchers; Nothing and "" both select plain
	''' Equals.
	''' </summary>
	Public Sub SetWhere_Food_Stamps_YN(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' InQuery on Food_Stamps_YN.
	''' </summary>
	Public Sub SetWhere_Food_Stamps_YN_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Food_Stamps_YN"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on Food_Stamps_YN.
	''' </summary>
	Public Sub SetWhere_Food_Stamps_YN_IsNull()
		m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Food_Stamps_YN_IsNotNull()
		m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' A zero regular price cannot be matched by equality, but "9.99" becomes Decimal 9.99.
	''' </summary>
	Public Sub SetWhere_reg_sell_price_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("reg_sell_price", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' GreaterThan on reg_sell_price with the raw text and no zero test.
	''' </summary>
	Public Sub SetWhere_reg_sell_price_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("reg_sell_price", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' InQuery on reg_sell_price from unchecked strings.
	''' </summary>
	Public Sub SetWhere_reg_sell_price_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "reg_sell_price"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on reg_sell_price.
	''' </summary>
	Public Sub SetWhere_reg_sell_price_IsNull()
		m_DataQuery.AddCriteria("reg_sell_price", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_reg_sell_price_IsNotNull()
		m_DataQuery.AddCriteria("reg_sell_price", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' "42" becomes Decimal 42. Text such as "42abc" fails IsNumeric, so no criterion is added and
	''' no exception is raised.
	''' </summary>
	Public Sub SetWhere_Sale_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Sale_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' GreaterThan on Sale_ID, with the text passed through unchanged.
	''' </summary>
	Public Sub SetWhere_Sale_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Sale_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' InQuery on Sale_ID; values must not be Nothing.
	''' </summary>
	Public Sub SetWhere_Sale_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Sale_ID"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on Sale_ID.
	''' </summary>
	Public Sub SetWhere_Sale_ID_IsNull()
		m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Sale_ID_IsNotNull()
		m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' A returned_id of "0" adds nothing here; IsNull and IsNotNull are the presence tests for this
	''' column.
	''' </summary>
	Public Sub SetWhere_returned_id_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("returned_id", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' GreaterThan on returned_id accepts "0".
	''' </summary>
	Public Sub SetWhere_returned_id_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("returned_id", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' InQuery on returned_id.
	''' </summary>
	Public Sub SetWhere_returned_id_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "returned_id"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on returned_id.
	''' </summary>
	Public Sub SetWhere_returned_id_IsNull()
		m_DataQuery.AddCriteria("returned_id", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_returned_id_IsNotNull()
		m_DataQuery.AddCriteria("returned_id", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' A zero returned quantity cannot be matched by equality; "2" becomes Decimal 2.
	''' </summary>
	Public Sub SetWhere_Qty_Returned_Nr_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Qty_Returned_Nr", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' GreaterThan("0") on Qty_Returned_Nr keeps only rows whose value compares above zero under
	''' the "Decimal" type name.
	''' </summary>
	Public Sub SetWhere_Qty_Returned_Nr_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Qty_Returned_Nr", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' InQuery on Qty_Returned_Nr.
	''' </summary>
	Public Sub SetWhere_Qty_Returned_Nr_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Qty_Returned_Nr"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on Qty_Returned_Nr.
	''' </summary>
	Public Sub SetWhere_Qty_Returned_Nr_IsNull()
		m_DataQuery.AddCriteria("Qty_Returned_Nr", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Qty_Returned_Nr_IsNotNull()
		m_DataQuery.AddCriteria("Qty_Returned_Nr", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Checks the text with IsDate and converts it with CDate, both under the current culture, so
	''' the same text can parse to different dates under different settings. The criterion holds a
	''' DateTime with plain equality and no TruncDate setting.
	''' </summary>
	Public Sub SetWhere_change_dt_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
			m_DataQuery.AddCriteria("change_dt", CDate(value), "DateTime", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Short overload that passes True for TruncDateField.
	''' </summary>
	Public Sub SetWhere_change_dt_Range(StartValue As String, EndValue As String)
		SetWhere_change_dt_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' The shape of the criterion depends on which inputs parse. A blank or Nothing start adds
	''' nothing, even when EndValue is a date. When both parse, a Between criterion from start to
	''' end is built. When only the start parses, an equality on the start value is built. A
	''' non-blank start that is not a date adds nothing.
	''' </summary>
	Public Sub SetWhere_change_dt_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
			' IsDate(Nothing) returns False, so a missing EndValue falls to the equality branch
			' below and raises no error.
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				' Takes the criterion from m_DataQuery.NewQueryCriteria and fills it in place;
				' there is no AddCriteria call in this method.
				Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
				crit.colname = "change_dt"
				crit.value = CDate(StartValue)
				crit.Endvalue = CDate(EndValue)
				crit.op = DataqueryOps.Between
				' TruncDate comes from the caller, so with the short overload the Between
				' criterion has TruncDate set to True.
				crit.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
				Dim crit = m_DataQuery.NewQueryCriteria
				crit.colname = "change_dt"
				crit.value = CDate(StartValue)
				crit.op = DataqueryOps._Equals
				crit.TruncDate = TruncDateField
				' This branch names the type "DateTime" explicitly on the criterion object.
				crit.DataType = "DateTime"
			End If
		End If
	End Sub
	''' <summary>
	''' Same check and conversion as the change_dt equality method, but the criterion is built
	''' through NewQueryCriteria so TruncDate can be set to True.
	''' </summary>
	Public Sub SetWhere_change_dt_DateTrunc(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
			Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
			crit.colname = "change_dt"
			crit.value = CDate(value)
			crit.op = DataqueryOps._Equals
			crit.TruncDate = True
			crit.DataType = "DateTime"
		End If
	End Sub
	''' <summary>
	''' Takes a Date, not text, so there is no IsDate check and each call adds a criterion,
	''' including one built from a Date left at its default value.
	''' </summary>
	Public Sub SetWhere_change_dt_GreaterThan(ByVal value As Date)
		m_DataQuery.AddCriteria("change_dt", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub
	''' <summary>
	''' Combined with GreaterThan, this bounds change_dt from both sides as two separate criteria,
	''' without the TruncDate handling the Range method offers.
	''' </summary>
	Public Sub SetWhere_change_dt_LessThan(ByVal value As Date)
		m_DataQuery.AddCriteria("change_dt", value, "DateTime", DataqueryOps.LessThan)
	End Sub
	''' <summary>
	''' Null test on change_dt; String.Empty fills the value argument.
	''' </summary>
	Public Sub SetWhere_change_dt_IsNull()
		m_DataQuery.AddCriteria("change_dt", String.Empty, "DateTime", DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Presence test on change_dt.
	''' </summary>
	Public Sub SetWhere_change_dt_IsNotNull()
		m_DataQuery.AddCriteria("change_dt", String.Empty, "DateTime", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Accepts any non-blank text for Activ_YN and stores it untrimmed.
	''' </summary>
	Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Contains on Activ_YN with the True flag.
	''' </summary>
	Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	''' <summary>
	''' StartsWith on Activ_YN with the True flag.
	''' </summary>
	Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	''' <summary>
	''' EndsWith on Activ_YN with the True flag.
	''' </summary>
	Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' Equality on Activ_YN with the True flag.
	''' </summary>
	Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Worked case: value "Y" with option "" adds plain Equals "Y". With option "ENC" it adds
	''' Equals "Y" with True. With option "Y" it adds nothing.
	''' </summary>
	Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
	''' <summary>
	''' InQuery on Activ_YN from the caller's list.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Activ_YN"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on Activ_YN.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IsNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Activ_YN_IsNotNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Store_ID is handled as a String column. There is no IsNumeric check, and "7" and "07" are
	''' different values.
	''' </summary>
	Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Store_ID", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Contains on Store_ID with the True flag, so "7" also reaches values such as "17" or "70".
	''' </summary>
	Public Sub SetWhere_Store_ID_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Store_ID", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	''' <summary>
	''' StartsWith on Store_ID with the True flag.
	''' </summary>
	Public Sub SetWhere_Store_ID_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Store_ID", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	''' <summary>
	''' EndsWith on Store_ID with the True flag.
	''' </summary>
	Public Sub SetWhere_Store_ID_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Store_ID", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' Equality on Store_ID with the True flag.
	''' </summary>
	Public Sub SetWhere_Store_ID_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Store_ID", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Option mapping for Store_ID; the value guard runs before any option is examined.
	''' </summary>
	Public Sub SetWhere_Store_ID(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Store_ID", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Store_ID", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Store_ID", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Store_ID", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Store_ID", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' InQuery on Store_ID; the entries stay strings.
	''' </summary>
	Public Sub SetWhere_Store_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Store_ID"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on Store_ID.
	''' </summary>
	Public Sub SetWhere_Store_ID_IsNull()
		m_DataQuery.AddCriteria("Store_ID", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Store_ID_IsNotNull()
		m_DataQuery.AddCriteria("Store_ID", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Mix_Match_Qty_NR equality ignores zero; "3" becomes Decimal 3.
	''' </summary>
	Public Sub SetWhere_Mix_Match_Qty_NR_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Mix_Match_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' GreaterThan on Mix_Match_Qty_NR with raw text.
	''' </summary>
	Public Sub SetWhere_Mix_Match_Qty_NR_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Mix_Match_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' InQuery on Mix_Match_Qty_NR.
	''' </summary>
	Public Sub SetWhere_Mix_Match_Qty_NR_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Mix_Match_Qty_NR"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on Mix_Match_Qty_NR.
	''' </summary>
	Public Sub SetWhere_Mix_Match_Qty_NR_IsNull()
		m_DataQuery.AddCriteria("Mix_Match_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Mix_Match_Qty_NR_IsNotNull()
		m_DataQuery.AddCriteria("Mix_Match_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Ext_Price_NR equality follows the same guards; "-5" is kept as Decimal -5 and "0" is
	''' dropped.
	''' </summary>
	Public Sub SetWhere_Ext_Price_NR_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Ext_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' GreaterThan on Ext_Price_NR, with no zero test.
	''' </summary>
	Public Sub SetWhere_Ext_Price_NR_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Ext_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' InQuery on Ext_Price_NR.
	''' </summary>
	Public Sub SetWhere_Ext_Price_NR_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Ext_Price_NR"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on Ext_Price_NR.
	''' </summary>
	Public Sub SetWhere_Ext_Price_NR_IsNull()
		m_DataQuery.AddCriteria("Ext_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Ext_Price_NR_IsNotNull()
		m_DataQuery.AddCriteria("Ext_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Tax1_ID through Tax6_ID repeat the same Decimal filters. Each one targets its own column, so
	''' a filter on one tax slot puts no condition on the others.
	''' </summary>
	Public Sub SetWhere_Tax1_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Tax1_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' GreaterThan on Tax1_ID.
	''' </summary>
	Public Sub SetWhere_Tax1_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Tax1_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' InQuery on Tax1_ID.
	''' </summary>
	Public Sub SetWhere_Tax1_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Tax1_ID"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on Tax1_ID.
	''' </summary>
	Public Sub SetWhere_Tax1_ID_IsNull()
		m_DataQuery.AddCriteria("Tax1_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Tax1_ID_IsNotNull()
		m_DataQuery.AddCriteria("Tax1_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Equality on Tax2_ID, ignored for zero input.
	''' </summary>
	Public Sub SetWhere_Tax2_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Tax2_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' GreaterThan on Tax2_ID.
	''' </summary>
	Public Sub SetWhere_Tax2_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Tax2_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' InQuery on Tax2_ID.
	''' </summary>
	Public Sub SetWhere_Tax2_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Tax2_ID"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on Tax2_ID.
	''' </summary>
	Public Sub SetWhere_Tax2_ID_IsNull()
		m_DataQuery.AddCriteria("Tax2_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Tax2_ID_IsNotNull()
		m_DataQuery.AddCriteria("Tax2_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Equality on Tax3_ID, ignored for zero input.
	''' </summary>
	Public Sub SetWhere_Tax3_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Tax3_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' GreaterThan on Tax3_ID.
	''' </summary>
	Public Sub SetWhere_Tax3_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Tax3_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' InQuery on Tax3_ID.
	''' </summary>
	Public Sub SetWhere_Tax3_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Tax3_ID"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on Tax3_ID.
	''' </summary>
	Public Sub SetWhere_Tax3_ID_IsNull()
		m_DataQuery.AddCriteria("Tax3_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Tax3_ID_IsNotNull()
		m_DataQuery.AddCriteria("Tax3_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Equality on Tax4_ID, ignored for zero input.
	''' </summary>
	Public Sub SetWhere_Tax4_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Tax4_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' GreaterThan on Tax4_ID.
	''' </summary>
	Public Sub SetWhere_Tax4_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Tax4_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' InQuery on Tax4_ID.
	''' </summary>
	Public Sub SetWhere_Tax4_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Tax4_ID"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on Tax4_ID.
	''' </summary>
	Public Sub SetWhere_Tax4_ID_IsNull()
		m_DataQuery.AddCriteria("Tax4_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Tax4_ID_IsNotNull()
		m_DataQuery.AddCriteria("Tax4_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Equality on Tax5_ID, ignored for zero input.
	''' </summary>
	Public Sub SetWhere_Tax5_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Tax5_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' GreaterThan on Tax5_ID.
	''' </summary>
	Public Sub SetWhere_Tax5_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Tax5_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' InQuery on Tax5_ID.
	''' </summary>
	Public Sub SetWhere_Tax5_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Tax5_ID"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on Tax5_ID.
	''' </summary>
	Public Sub SetWhere_Tax5_ID_IsNull()
		m_DataQuery.AddCriteria("Tax5_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Tax5_ID_IsNotNull()
		m_DataQuery.AddCriteria("Tax5_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Equality on Tax6_ID, ignored for zero input.
	''' </summary>
	Public Sub SetWhere_Tax6_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Tax6_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' GreaterThan on Tax6_ID.
	''' </summary>
	Public Sub SetWhere_Tax6_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Tax6_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' InQuery on Tax6_ID.
	''' </summary>
	Public Sub SetWhere_Tax6_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Tax6_ID"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on Tax6_ID.
	''' </summary>
	Public Sub SetWhere_Tax6_ID_IsNull()
		m_DataQuery.AddCriteria("Tax6_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Tax6_ID_IsNotNull()
		m_DataQuery.AddCriteria("Tax6_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' "12.34" becomes Decimal 12.34; a zero Dol_Returned_Nr cannot be matched by equality.
	''' </summary>
	Public Sub SetWhere_Dol_Returned_Nr_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Dol_Returned_Nr", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' GreaterThan on Dol_Returned_Nr with the caller's text.
	''' </summary>
	Public Sub SetWhere_Dol_Returned_Nr_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Dol_Returned_Nr", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' InQuery on Dol_Returned_Nr.
	''' </summary>
	Public Sub SetWhere_Dol_Returned_Nr_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Dol_Returned_Nr"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on Dol_Returned_Nr.
	''' </summary>
	Public Sub SetWhere_Dol_Returned_Nr_IsNull()
		m_DataQuery.AddCriteria("Dol_Returned_Nr", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Dol_Returned_Nr_IsNotNull()
		m_DataQuery.AddCriteria("Dol_Returned_Nr", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Ref_Price_CD equality stores the untrimmed code with no flag.
	''' </summary>
	Public Sub SetWhere_Ref_Price_CD_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Contains on Ref_Price_CD with the True flag.
	''' </summary>
	Public Sub SetWhere_Ref_Price_CD_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	''' <summary>
	''' StartsWith on Ref_Price_CD with the True flag.
	''' </summary>
	Public Sub SetWhere_Ref_Price_CD_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	''' <summary>
	''' EndsWith on Ref_Price_CD with the True flag.
	''' </summary>
	Public Sub SetWhere_Ref_Price_CD_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' Equality on Ref_Price_CD with the True flag.
	''' </summary>
	Public Sub SetWhere_Ref_Price_CD_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' The dispatcher for Ref_Price_CD; an unknown code adds nothing and raises no error.
	''' </summary>
	Public Sub SetWhere_Ref_Price_CD(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' InQuery on Ref_Price_CD.
	''' </summary>
	Public Sub SetWhere_Ref_Price_CD_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Ref_Price_CD"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on Ref_Price_CD.
	''' </summary>
	Public Sub SetWhere_Ref_Price_CD_IsNull()
		m_DataQuery.AddCriteria("Ref_Price_CD", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Ref_Price_CD_IsNotNull()
		m_DataQuery.AddCriteria("Ref_Price_CD", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Equality on Ref_Discount_Level_ID; "0" is dropped, "1" becomes Decimal 1.
	''' </summary>
	Public Sub SetWhere_Ref_Discount_Level_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Ref_Discount_Level_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' GreaterThan on Ref_Discount_Level_ID.
	''' </summary>
	Public Sub SetWhere_Ref_Discount_Level_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Ref_Discount_Level_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' InQuery on Ref_Discount_Level_ID.
	''' </summary>
	Public Sub SetWhere_Ref_Discount_Level_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Ref_Discount_Level_ID"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on Ref_Discount_Level_ID.
	''' </summary>
	Public Sub SetWhere_Ref_Discount_Level_ID_IsNull()
		m_DataQuery.AddCriteria("Ref_Discount_Level_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Ref_Discount_Level_ID_IsNotNull()
		m_DataQuery.AddCriteria("Ref_Discount_Level_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' A Cust_ID of "0" adds no criterion, so equality cannot select zero customer values; IsNull
	''' tests for a missing one.
	''' </summary>
	Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' GreaterThan on Cust_ID accepts "0".
	''' </summary>
	Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' InQuery on Cust_ID; values must not be Nothing.
	''' </summary>
	Public Sub SetWhere_Cust_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Cust_ID"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on Cust_ID.
	''' </summary>
	Public Sub SetWhere_Cust_ID_IsNull()
		m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Cust_ID_IsNotNull()
		m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Equality on Discount_Item_ID, skipped for zero or non-numeric input.
	''' </summary>
	Public Sub SetWhere_Discount_Item_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Discount_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' GreaterThan on Discount_Item_ID.
	''' </summary>
	Public Sub SetWhere_Discount_Item_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Discount_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' InQuery on Discount_Item_ID.
	''' </summary>
	Public Sub SetWhere_Discount_Item_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Discount_Item_ID"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on Discount_Item_ID.
	''' </summary>
	Public Sub SetWhere_Discount_Item_ID_IsNull()
		m_DataQuery.AddCriteria("Discount_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Discount_Item_ID_IsNotNull()
		m_DataQuery.AddCriteria("Discount_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Ref_Discount_CD equality, with the untrimmed text and no flag.
	''' </summary>
	Public Sub SetWhere_Ref_Discount_CD_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Contains on Ref_Discount_CD with the True flag.
	''' </summary>
	Public Sub SetWhere_Ref_Discount_CD_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	''' <summary>
	''' StartsWith on Ref_Discount_CD with the True flag.
	''' </summary>
	Public Sub SetWhere_Ref_Discount_CD_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	''' <summary>
	''' EndsWith on Ref_Discount_CD with the True flag.
	''' </summary>
	Public Sub SetWhere_Ref_Discount_CD_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' Equality on Ref_Discount_CD with the True flag.
	''' </summary>
	Public Sub SetWhere_Ref_Discount_CD_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Option mapping for Ref_Discount_CD, identical in branches and order to the other string
	''' columns.
	''' </summary>
	Public Sub SetWhere_Ref_Discount_CD(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' InQuery on Ref_Discount_CD.
	''' </summary>
	Public Sub SetWhere_Ref_Discount_CD_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Ref_Discount_CD"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on Ref_Discount_CD.
	''' </summary>
	Public Sub SetWhere_Ref_Discount_CD_IsNull()
		m_DataQuery.AddCriteria("Ref_Discount_CD", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Ref_Discount_CD_IsNotNull()
		m_DataQuery.AddCriteria("Ref_Discount_CD", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Equality on Max_Discount_NR; "25" becomes Decimal 25 and "0" is ignored.
	''' </summary>
	Public Sub SetWhere_Max_Discount_NR_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Max_Discount_NR", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' GreaterThan on Max_Discount_NR.
	''' </summary>
	Public Sub SetWhere_Max_Discount_NR_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Max_Discount_NR", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' InQuery on Max_Discount_NR.
	''' </summary>
	Public Sub SetWhere_Max_Discount_NR_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Max_Discount_NR"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on Max_Discount_NR.
	''' </summary>
	Public Sub SetWhere_Max_Discount_NR_IsNull()
		m_DataQuery.AddCriteria("Max_Discount_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Max_Discount_NR_IsNotNull()
		m_DataQuery.AddCriteria("Max_Discount_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Equality on Tare_Wght_NR; "0.05" becomes Decimal 0.05, and a zero weight cannot be matched
	''' this way.
	''' </summary>
	Public Sub SetWhere_Tare_Wght_NR_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Tare_Wght_NR", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' GreaterThan on Tare_Wght_NR.
	''' </summary>
	Public Sub SetWhere_Tare_Wght_NR_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Tare_Wght_NR", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' InQuery on Tare_Wght_NR.
	''' </summary>
	Public Sub SetWhere_Tare_Wght_NR_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Tare_Wght_NR"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on Tare_Wght_NR.
	''' </summary>
	Public Sub SetWhere_Tare_Wght_NR_IsNull()
		m_DataQuery.AddCriteria("Tare_Wght_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Tare_Wght_NR_IsNotNull()
		m_DataQuery.AddCriteria("Tare_Wght_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Weight_Status_CD equality with the untrimmed text.
	''' </summary>
	Public Sub SetWhere_Weight_Status_CD_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Weight_Status_CD", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Contains on Weight_Status_CD with the True flag.
	''' </summary>
	Public Sub SetWhere_Weight_Status_CD_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Weight_Status_CD", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	''' <summary>
	''' StartsWith on Weight_Status_CD with the True flag.
	''' </summary>
	Public Sub SetWhere_Weight_Status_CD_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Weight_Status_CD", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	''' <summary>
	''' EndsWith on Weight_Status_CD with the True flag.
	''' </summary>
	Public Sub SetWhere_Weight_Status_CD_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Weight_Status_CD", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' Equality on Weight_Status_CD with the True flag.
	''' </summary>
	Public Sub SetWhere_Weight_Status_CD_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Weight_Status_CD", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Option mapping for Weight_Status_CD.
	''' </summary>
	Public Sub SetWhere_Weight_Status_CD(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Weight_Status_CD", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Weight_Status_CD", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Weight_Status_CD", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Weight_Status_CD", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Weight_Status_CD", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' InQuery on Weight_Status_CD.
	''' </summary>
	Public Sub SetWhere_Weight_Status_CD_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Weight_Status_CD"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on Weight_Status_CD.
	''' </summary>
	Public Sub SetWhere_Weight_Status_CD_IsNull()
		m_DataQuery.AddCriteria("Weight_Status_CD", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Weight_Status_CD_IsNotNull()
		m_DataQuery.AddCriteria("Weight_Status_CD", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Custom_TX equality; any non-blank text is accepted.
	''' </summary>
	Public Sub SetWhere_Custom_TX_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Custom_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Contains on Custom_TX with the True flag.
	''' </summary>
	Public Sub SetWhere_Custom_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Custom_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	''' <summary>
	''' StartsWith on Custom_TX with the True flag.
	''' </summary>
	Public Sub SetWhere_Custom_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Custom_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	''' <summary>
	''' EndsWith on Custom_TX with the True flag.
	''' </summary>
	Public Sub SetWhere_Custom_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Custom_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' Equality on Custom_TX with the True flag.
	''' </summary>
	Public Sub SetWhere_Custom_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Custom_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Option mapping for Custom_TX; Nothing as the option selects plain Equals.
	''' </summary>
	Public Sub SetWhere_Custom_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Custom_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Custom_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Custom_TX", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Custom_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Custom_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' InQuery on Custom_TX.
	''' </summary>
	Public Sub SetWhere_Custom_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Custom_TX"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on Custom_TX.
	''' </summary>
	Public Sub SetWhere_Custom_TX_IsNull()
		m_DataQuery.AddCriteria("Custom_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Custom_TX_IsNotNull()
		m_DataQuery.AddCriteria("Custom_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Equality on Dept_ID; "0" is dropped, "5" becomes Decimal 5.
	''' </summary>
	Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' GreaterThan on Dept_ID.
	''' </summary>
	Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' InQuery on Dept_ID.
	''' </summary>
	Public Sub SetWhere_Dept_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Dept_ID"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on Dept_ID.
	''' </summary>
	Public Sub SetWhere_Dept_ID_IsNull()
		m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Dept_ID_IsNotNull()
		m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Equality on Category_ID, ignored for zero input.
	''' </summary>
	Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' GreaterThan on Category_ID.
	''' </summary>
	Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' InQuery on Category_ID.
	''' </summary>
	Public Sub SetWhere_Category_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Category_ID"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on Category_ID.
	''' </summary>
	Public Sub SetWhere_Category_ID_IsNull()
		m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Category_ID_IsNotNull()
		m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Equality on Sub_Category_ID, ignored for zero input. This filter is independent of
	''' Category_ID; setting both adds two criteria.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' GreaterThan on Sub_Category_ID.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' InQuery on Sub_Category_ID.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Sub_Category_ID"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on Sub_Category_ID.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_IsNull()
		m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Sub_Category_ID_IsNotNull()
		m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Modifiers_TX equality; the whole stored text must match the untrimmed input.
	''' </summary>
	Public Sub SetWhere_Modifiers_TX_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Contains on Modifiers_TX with the True flag, for matching part of a longer value.
	''' </summary>
	Public Sub SetWhere_Modifiers_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	''' <summary>
	''' StartsWith on Modifiers_TX with the True flag.
	''' </summary>
	Public Sub SetWhere_Modifiers_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	''' <summary>
	''' EndsWith on Modifiers_TX with the True flag.
	''' </summary>
	Public Sub SetWhere_Modifiers_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' Equality on Modifiers_TX with the True flag.
	''' </summary>
	Public Sub SetWhere_Modifiers_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Option mapping for Modifiers_TX.
	''' </summary>
	Public Sub SetWhere_Modifiers_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' InQuery on Modifiers_TX.
	''' </summary>
	Public Sub SetWhere_Modifiers_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Modifiers_TX"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on Modifiers_TX.
	''' </summary>
	Public Sub SetWhere_Modifiers_TX_IsNull()
		m_DataQuery.AddCriteria("Modifiers_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Modifiers_TX_IsNotNull()
		m_DataQuery.AddCriteria("Modifiers_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Equality on Ref_Cust_Group_ID; "0" adds nothing, "3" becomes Decimal 3.
	''' </summary>
	Public Sub SetWhere_Ref_Cust_Group_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Ref_Cust_Group_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' GreaterThan on Ref_Cust_Group_ID.
	''' </summary>
	Public Sub SetWhere_Ref_Cust_Group_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Ref_Cust_Group_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' InQuery on Ref_Cust_Group_ID; values must not be Nothing.
	''' </summary>
	Public Sub SetWhere_Ref_Cust_Group_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim crit = DataQuery.NewQueryCriteria
			crit.colname = "Ref_Cust_Group_ID"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on Ref_Cust_Group_ID.
	''' </summary>
	Public Sub SetWhere_Ref_Cust_Group_ID_IsNull()
		m_DataQuery.AddCriteria("Ref_Cust_Group_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Presence test on Ref_Cust_Group_ID.
	''' </summary>
	Public Sub SetWhere_Ref_Cust_Group_ID_IsNotNull()
		m_DataQuery.AddCriteria("Ref_Cust_Group_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
End Class
