''' <summary>
''' Builds filter criteria for a query over purchase-order detail rows. Each public SetWhere_ method
''' targets one column name and one comparison, checks its string input, and then either calls
''' m_DataQuery.AddCriteria, inherited from GalriVik.BaseQueryHelper, or fills a
''' GalriVik.DataQueryCriteria object returned by NewQueryCriteria. Numeric columns are tagged
''' "Decimal", text columns "String", and Creat_DT and Mod_DT "DateTime". Input that is Nothing,
''' whitespace-only, or fails IsNumeric or IsDate adds nothing, so callers can pass raw form fields
''' and only the filled ones constrain the query. The helper keeps no state of its own: every
''' AddCriteria call works on the same inherited m_DataQuery, so successive calls accumulate there.
''' </summary>
Public Class PurchaseOrderDtlQueryHelper

	Inherits GalriVik.BaseQueryHelper
	''' <summary>
	''' Unlike SetWhere_PO_ID_IN_List, which hands the caller's list over as StaticInValues, this
	''' variant turns the entries into one comma-separated text of decimals and stores it in
	''' NamedSubQuery. A Nothing list throws NullReferenceException at values.Count, and an empty
	''' list does nothing.
	''' </summary>
	Public Sub SetWhere_PO_ID_IN_List2(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			' sb holds the joined text and stays empty until the first accepted entry, which is
			' how the separator test below knows whether a comma is needed.
			Dim sb As String = String.Empty
			For Each vv As String In values
				' Bad entries are skipped, not rejected, so {"12", " ", "abc", "7.50"} contributes
				' only 12 and 7.50. The Nothing test must come first because OrElse stops there;
				' calling vv.Trim on Nothing would throw.
				If vv Is Nothing OrElse String.IsNullOrEmpty(vv.Trim) OrElse Not IsNumeric(vv) Then
					Continue For
				End If
				' A comma and a space go before every accepted entry except the first. After "12"
				' has been written, the next accepted entry turns sb into "12, 7.50".
				If sb <> String.Empty Then
					sb &= ", "
				End If
				' CDec parses with the current culture, but the result is written with
				' InvariantCulture, so the text always uses a dot as the decimal separator.
				' Decimal keeps the input's scale, so "7.50" stays 7.50 and " 12 " becomes 12. An
				' entry such as "1E+30" passes IsNumeric but lies outside Decimal range, so it
				' throws OverflowException here.
				sb &= CDec(vv).ToString(System.Globalization.CultureInfo.InvariantCulture)
			Next
			' If every entry was skipped, the method leaves before asking for a criteria object,
			' so a list that holds only blanks or non-numbers leaves the query unchanged.
			If sb = String.Empty Then
				Exit Sub
			End If
			' The criteria comes from DataQuery.NewQueryCriteria and is only filled in through the
			' With block. No AddCriteria call is made here.
			Dim CRIT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			With CRIT
				.colname = "PO_ID"
				.op = GalriVik.DataqueryOps.InQuery
				' NamedSubQuery receives the joined text, for example "12, 7.50", rather than a
				' list. The operator is the same InQuery that the list-based IN methods set.
				.NamedSubQuery = sb
			End With
		End If
	End Sub

	''' <summary>
	''' Numeric equality filter on PO_Detail_ID. The value must be non-blank, pass IsNumeric and be
	''' non-zero. "0", "0.00" and "-0" are dropped the same way as blanks, so this method cannot
	''' filter for a zero PO_Detail_ID.
	''' </summary>
	Public Sub SetWhere_PO_Detail_ID_Equals(ByVal value As String)
		' Trim is used only for the emptiness test. The untrimmed string goes on to IsNumeric,
		' CDbl and CDec, which all accept surrounding spaces, so " 42 " becomes 42D.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			' AndAlso makes CDbl run only after IsNumeric has succeeded, so text such as "abc"
			' never reaches a conversion that would throw InvalidCastException.
			If (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
				' The value is passed as a Decimal; CDbl was used only for the zero test. "1E+30"
				' passes both checks but throws OverflowException in CDec, because it is beyond
				' Decimal range.
				m_DataQuery.AddCriteria("PO_Detail_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' Lower-bound filter on PO_Detail_ID. There is no zero check here, unlike the Equals method,
	''' so "0" is accepted and passed on as the bound.
	''' </summary>
	Public Sub SetWhere_PO_Detail_ID_GreaterThan(ByVal value As String)
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If (IsNumeric(value)) Then
				' The original string, neither trimmed nor converted, is handed to AddCriteria
				' with the "Decimal" tag, so " 100" arrives with its leading space. Any conversion
				' happens inside the query object, not here.
				m_DataQuery.AddCriteria("PO_Detail_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	''' <summary>
	''' Sets up an IN criteria on PO_Detail_ID from the caller's list. Entries are not checked here
	''' for blanks or numbers, unlike SetWhere_PO_ID_IN_List2.
	''' </summary>
	Public Sub SetWhere_PO_Detail_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' An empty list skips the whole block. A Nothing list throws NullReferenceException at
		' Count, since no null check comes first.
		If values.Count > 0 Then
			' As in every IN_List method, the criteria is obtained from DataQuery.NewQueryCriteria
			' and then configured; this method never calls AddCriteria.
			Dim CRIT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			With CRIT
				.colname = "PO_Detail_ID"
				.op = GalriVik.DataqueryOps.InQuery
				.StaticInValues = values
			End With
		End If
	End Sub

	''' <summary>
	''' Adds a null test on PO_Detail_ID. The method takes no input, so String.Empty is passed in
	''' the value position and the IsNull operator alone defines the condition.
	''' </summary>
	Public Sub SetWhere_PO_Detail_ID_IsNull()
		m_DataQuery.AddCriteria("PO_Detail_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Same shape as the IsNull method but with IsNotNull. Neither method checks what criteria
	''' already exist for the column before adding its own.
	''' </summary>
	Public Sub SetWhere_PO_Detail_ID_IsNotNull()
		m_DataQuery.AddCriteria("PO_Detail_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Same validation chain as SetWhere_PO_Detail_ID_Equals, applied to PO_ID: " 12 " becomes 12D,
	''' while "", "abc" and "0" add nothing.
	''' </summary>
	Public Sub SetWhere_PO_ID_Equals(ByVal value As String)
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			' The zero test happens on a Double, so "0.000" and "0E5" both count as zero and are
			' ignored.
			If (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
				m_DataQuery.AddCriteria("PO_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' For example, "100" is passed as the text "100" with the Decimal tag, while " " or "abc" add
	''' nothing. Negative values such as "-5" pass IsNumeric and are accepted.
	''' </summary>
	Public Sub SetWhere_PO_ID_GreaterThan(ByVal value As String)
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If (IsNumeric(value)) Then
				m_DataQuery.AddCriteria("PO_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	''' <summary>
	''' List-based IN on PO_ID. Compare SetWhere_PO_ID_IN_List2, which filters and normalises the
	''' entries and fills NamedSubQuery instead of StaticInValues.
	''' </summary>
	Public Sub SetWhere_PO_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			Dim CRIT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			With CRIT
				.colname = "PO_ID"
				.op = GalriVik.DataqueryOps.InQuery
				' The caller's list is assigned as it stands, so a list holding "abc" or blank
				' strings reaches the criteria without filtering.
				.StaticInValues = values
			End With
		End If
	End Sub

	''' <summary>
	''' Null test on PO_ID with no input. It is added whatever other filters were set on the query
	''' before it.
	''' </summary>
	Public Sub SetWhere_PO_ID_IsNull()
		m_DataQuery.AddCriteria("PO_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null counterpart for PO_ID, built the same way as the IsNull method.
	''' </summary>
	Public Sub SetWhere_PO_ID_IsNotNull()
		m_DataQuery.AddCriteria("PO_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Item_ID equality filter. Zero means no filter here: "0.0" makes CDbl return 0, and the call
	''' returns without adding anything.
	''' </summary>
	Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
				' CDec keeps the scale written by the caller, so "5.00" is passed as 5.00D rather
				' than 5D.
				m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' Item_ID lower bound. "0" is accepted here even though SetWhere_Item_ID_Equals ignores it.
	''' </summary>
	Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If (IsNumeric(value)) Then
				' The "Decimal" tag goes with the raw string, so callers must not expect trimming
				' or rounding from this helper.
				m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	''' <summary>
	''' IN criteria on Item_ID. The list is neither validated nor copied into text; it is assigned
	''' directly as StaticInValues.
	''' </summary>
	Public Sub SetWhere_Item_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' Only a non-empty list reaches the criteria factory; an empty list leaves the query
		' untouched.
		If values.Count > 0 Then
			Dim CRIT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			With CRIT
				.colname = "Item_ID"
				.op = GalriVik.DataqueryOps.InQuery
				.StaticInValues = values
			End With
		End If
	End Sub

	''' <summary>
	''' Item_ID null test; like every IsNull method it ignores the state of the query and simply
	''' adds.
	''' </summary>
	Public Sub SetWhere_Item_ID_IsNull()
		m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null test on Item_ID, the mirror of the method above.
	''' </summary>
	Public Sub SetWhere_Item_ID_IsNotNull()
		m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' This query is case sensitive
	''' </summary>
	Public Sub SetWhere_Vendor_PartNo_TX_Equals(ByVal value As String)
		' Text filters check only that the value is not Nothing and not whitespace-only. The value
		' itself is passed untrimmed, so " ABC" and "ABC" are different arguments. AddCriteria is
		' called here without the trailing True that EqualsNoCase passes.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Vendor_PartNo_TX", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Vendor_PartNo_TX_Contains(ByVal value As String)
		' Contains passes the trailing True flag, the same flag EqualsNoCase uses, while the plain
		' Equals leaves it out.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Vendor_PartNo_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Vendor_PartNo_TX_StartsWith(ByVal value As String)
		' No wildcard characters are added here; the StartsWith operator is what tells the query
		' object which kind of match is wanted.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Vendor_PartNo_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Vendor_PartNo_TX_EndsWith(ByVal value As String)
		' Suffix match built like StartsWith, with the EndsWith operator and the same trailing
		' True flag.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Vendor_PartNo_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' This query ignores case
	''' </summary>
	Public Sub SetWhere_Vendor_PartNo_TX_EqualsNoCase(ByVal value As String)
		' Differs from SetWhere_Vendor_PartNo_TX_Equals only by the trailing True argument.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Vendor_PartNo_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' This query applies the specified operation on the string. 
	''' Options are Equals (E), StartsWith (SW), EndsWith(EW), Contains (C). 
	''' </summary>
	Public Sub SetWhere_Vendor_PartNo_TX(ByVal value As String, ByVal QueryOption As String)
		' Dispatches on QueryOption by exact, case-sensitive comparison: "C" gives Contains, "E"
		' gives case-sensitive equals, "SW" and "EW" give prefix and suffix matches, and "ENC"
		' gives equals with the True flag. Anything else, such as "c" or "X", adds nothing. A
		' Nothing QueryOption compares equal to String.Empty under VB string rules, so it takes
		' the "E" branch.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			' The value check runs before the option is read, so ("", "C") adds nothing even
			' though the option is valid.
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Vendor_PartNo_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Vendor_PartNo_TX", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Vendor_PartNo_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Vendor_PartNo_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Vendor_PartNo_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' Text IN criteria on Vendor_PartNo_TX. Entries keep their case and spacing, because nothing
	''' in the list is trimmed or checked.
	''' </summary>
	Public Sub SetWhere_Vendor_PartNo_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' A Nothing list throws at Count; an empty list adds nothing.
		If values.Count > 0 Then
			Dim CRIT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			With CRIT
				.colname = "Vendor_PartNo_TX"
				.op = GalriVik.DataqueryOps.InQuery
				.StaticInValues = values
			End With
		End If
	End Sub

	''' <summary>
	''' Null test on the part-number text; String.Empty fills the value position.
	''' </summary>
	Public Sub SetWhere_Vendor_PartNo_TX_IsNull()
		m_DataQuery.AddCriteria("Vendor_PartNo_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null test on the part-number text.
	''' </summary>
	Public Sub SetWhere_Vendor_PartNo_TX_IsNotNull()
		m_DataQuery.AddCriteria("Vendor_PartNo_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' This query is case sensitive
	''' </summary>
	Public Sub SetWhere_Item_Desc_TX_Equals(ByVal value As String)
		' Case-sensitive equality on Item_Desc_TX, with the same whitespace-only guard as the
		' other text filters. A value of spaces only is ignored, but " bolt " is passed with its
		' spaces.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Item_Desc_TX_Contains(ByVal value As String)
		' Substring match on Item_Desc_TX. The search text is passed exactly as given, including
		' any inner or outer spaces.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Item_Desc_TX_StartsWith(ByVal value As String)
		' Prefix match on Item_Desc_TX with the trailing True flag.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Item_Desc_TX_EndsWith(ByVal value As String)
		' Suffix match on Item_Desc_TX with the trailing True flag.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' This query ignores case
	''' </summary>
	Public Sub SetWhere_Item_Desc_TX_EqualsNoCase(ByVal value As String)
		' Equality on Item_Desc_TX with the trailing True flag, the alternative to the
		' case-sensitive Equals above.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' This query applies the specified operation on the string. 
	''' Options are Equals (E), StartsWith (SW), EndsWith(EW), Contains (C). 
	''' </summary>
	Public Sub SetWhere_Item_Desc_TX(ByVal value As String, ByVal QueryOption As String)
		' Same option table as SetWhere_Vendor_PartNo_TX. For example, ("bolt", "SW") adds a
		' StartsWith criteria with the True flag, ("bolt", "") adds a plain _Equals, and ("bolt",
		' "sw") adds nothing because the option comparison is case-sensitive.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' IN criteria on Item_Desc_TX. The caller's strings are used as given; duplicates and blanks
	''' are not removed.
	''' </summary>
	Public Sub SetWhere_Item_Desc_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		' The Count test is the only guard, so a Nothing list throws here.
		If values.Count > 0 Then
			Dim CRIT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			With CRIT
				.colname = "Item_Desc_TX"
				.op = GalriVik.DataqueryOps.InQuery
				.StaticInValues = values
			End With
		End If
	End Sub

	''' <summary>
	''' Null test on Item_Desc_TX.
	''' </summary>
	Public Sub SetWhere_Item_Desc_TX_IsNull()
		m_DataQuery.AddCriteria("Item_Desc_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null test on Item_Desc_TX.
	''' </summary>
	Public Sub SetWhere_Item_Desc_TX_IsNotNull()
		m_DataQuery.AddCriteria("Item_Desc_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Warehouse_ID equality. "3.0" is accepted and passed as 3.0D, because CDec keeps the scale;
	''' "0" and "0.0" are ignored.
	''' </summary>
	Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			' CDbl is evaluated only when IsNumeric is True, and CDec only after the zero test, so
			' an invalid string never reaches either conversion.
			If (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
				m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' Warehouse_ID lower bound. The string passes through unconverted, so "7" and "7.0" arrive as
	''' different text with the same Decimal tag.
	''' </summary>
	Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If (IsNumeric(value)) Then
				m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	''' <summary>
	''' IN criteria on Warehouse_ID, using the caller's list of strings directly as StaticInValues.
	''' </summary>
	Public Sub SetWhere_Warehouse_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			Dim CRIT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			With CRIT
				.colname = "Warehouse_ID"
				.op = GalriVik.DataqueryOps.InQuery
				' The entries stay strings even though the column is numeric elsewhere in this
				' helper; no Decimal conversion is applied to them here.
				.StaticInValues = values
			End With
		End If
	End Sub

	''' <summary>
	''' Null test on Warehouse_ID.
	''' </summary>
	Public Sub SetWhere_Warehouse_ID_IsNull()
		m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null test on Warehouse_ID.
	''' </summary>
	Public Sub SetWhere_Warehouse_ID_IsNotNull()
		m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Qty_NR equality. Because zero is filtered out, this method cannot select lines whose Qty_NR
	''' is exactly 0. A quantity of "0.5" passes, since CDbl gives 0.5.
	''' </summary>
	Public Sub SetWhere_Qty_NR_Equals(ByVal value As String)
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			' A negative quantity such as "-2" is non-zero and numeric, so it is accepted and
			' passed as -2D.
			If (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
				m_DataQuery.AddCriteria("Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' Qty_NR lower bound. A fractional bound such as "2.5" is kept as the string "2.5", and "0" is
	''' accepted as a bound.
	''' </summary>
	Public Sub SetWhere_Qty_NR_GreaterThan(ByVal value As String)
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If (IsNumeric(value)) Then
				m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	''' <summary>
	''' IN criteria on Qty_NR, filled from the caller's list without validation.
	''' </summary>
	Public Sub SetWhere_Qty_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			Dim CRIT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			With CRIT
				.colname = "Qty_NR"
				.op = GalriVik.DataqueryOps.InQuery
				' StaticInValues is the only value setting on this criteria; colname and op are
				' set before it in the With block.
				.StaticInValues = values
			End With
		End If
	End Sub

	''' <summary>
	''' Null test on Qty_NR.
	''' </summary>
	Public Sub SetWhere_Qty_NR_IsNull()
		m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null test on Qty_NR.
	''' </summary>
	Public Sub SetWhere_Qty_NR_IsNotNull()
		m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Cost_NR equality. Cost goes through Decimal rather than Double, so "19.99" is passed as
	''' exactly 19.99D; the CDbl call only decides whether the value is zero.
	''' </summary>
	Public Sub SetWhere_Cost_NR_Equals(ByVal value As String)
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			' A value that rounds to zero as a Double, such as "0.00", is ignored; a tiny non-zero
			' value like "0.001" is accepted.
			If (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
				m_DataQuery.AddCriteria("Cost_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' Cost_NR lower bound, with the string handed over unconverted and no zero check.
	''' </summary>
	Public Sub SetWhere_Cost_NR_GreaterThan(ByVal value As String)
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If (IsNumeric(value)) Then
				m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	''' <summary>
	''' IN criteria on Cost_NR from the caller's list.
	''' </summary>
	Public Sub SetWhere_Cost_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			Dim CRIT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			With CRIT
				.colname = "Cost_NR"
				.op = GalriVik.DataqueryOps.InQuery
				' Costs in the list are not normalised, so "5" and "5.00" stay distinct strings in
				' StaticInValues.
				.StaticInValues = values
			End With
		End If
	End Sub

	''' <summary>
	''' Null test on Cost_NR.
	''' </summary>
	Public Sub SetWhere_Cost_NR_IsNull()
		m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null test on Cost_NR.
	''' </summary>
	Public Sub SetWhere_Cost_NR_IsNotNull()
		m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' This query is case sensitive
	''' </summary>
	Public Sub SetWhere_Comments_TX_Equals(ByVal value As String)
		' Case-sensitive equality on Comments_TX. Only whitespace-only or Nothing input is
		' ignored; any other text, however long, is passed as given.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Comments_TX", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Comments_TX_Contains(ByVal value As String)
		' Substring search in Comments_TX with the trailing True flag.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Comments_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Comments_TX_StartsWith(ByVal value As String)
		' Prefix match on Comments_TX.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Comments_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Comments_TX_EndsWith(ByVal value As String)
		' Suffix match on Comments_TX.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Comments_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' This query ignores case
	''' </summary>
	Public Sub SetWhere_Comments_TX_EqualsNoCase(ByVal value As String)
		' Equality on Comments_TX with the trailing True flag.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Comments_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' This query applies the specified operation on the string. 
	''' Options are Equals (E), StartsWith (SW), EndsWith(EW), Contains (C). 
	''' </summary>
	Public Sub SetWhere_Comments_TX(ByVal value As String, ByVal QueryOption As String)
		' Option dispatch for Comments_TX. For example, ("late", "C") adds Contains, ("late", "E")
		' adds a plain _Equals, and ("late", "ENC") adds _Equals with the True flag.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			' Each option adds at most one criteria per call; calling again with a second option
			' adds a second criteria rather than replacing the first.
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Comments_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Comments_TX", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Comments_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Comments_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Comments_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' IN criteria on Comments_TX, built from the caller's list without checks.
	''' </summary>
	Public Sub SetWhere_Comments_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			Dim CRIT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			With CRIT
				.colname = "Comments_TX"
				.op = GalriVik.DataqueryOps.InQuery
				.StaticInValues = values
			End With
		End If
	End Sub

	''' <summary>
	''' Null test on Comments_TX.
	''' </summary>
	Public Sub SetWhere_Comments_TX_IsNull()
		m_DataQuery.AddCriteria("Comments_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null test on Comments_TX.
	''' </summary>
	Public Sub SetWhere_Comments_TX_IsNotNull()
		m_DataQuery.AddCriteria("Comments_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Date equality on Creat_DT. CDate parses the text with the current culture, so the same
	''' string can mean different days on machines with different regional settings. Text such as
	''' "soon" fails IsDate and adds nothing.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If (IsDate(value)) Then
				' AddCriteria receives the full DateTime, including any time of day in the text.
				' SetWhere_Creat_DT_DateTrunc is the variant that sets TruncDate explicitly.
				m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' Two-argument overload. It forwards with TruncDateField set to True, so range searches made
	''' through it always ask for truncated dates.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, EndValue As String)
		SetWhere_Creat_DT_Range(StartValue, EndValue, True)
	End Sub
	''' <summary>
	''' Builds either a Between criteria or a single-date equals criteria on Creat_DT. StartValue
	''' decides whether anything happens at all: if it is blank or Nothing, nothing is added, even
	''' when EndValue is a valid date.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, EndValue As String, TruncDateField As Boolean)
		If Not ((StartValue Is Nothing) OrElse (String.IsNullOrEmpty(StartValue.Trim))) Then
			' Both bounds must parse. IsDate(Nothing) returns False, so a missing EndValue falls
			' to the single-date branch below rather than throwing.
			If (IsDate(StartValue)) AndAlso (IsDate(EndValue)) Then
				' This branch reaches the factory through m_DataQuery, whereas the IN methods call
				' DataQuery.NewQueryCriteria.
				Dim CRIT As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
				With CRIT
					.colname = "Creat_DT"
					.value = CDate(StartValue)
					' Endvalue holds the upper bound exactly as parsed. This code does not compare
					' the two bounds, so it forwards them as given even when EndValue is earlier
					' than StartValue.
					.Endvalue = CDate(EndValue)
					.op = GalriVik.DataqueryOps.Between
					' TruncDate carries the caller's flag, which is True when the call comes
					' through the two-argument overload.
					.TruncDate = TruncDateField
				End With
			ElseIf (IsDate(StartValue)) Then
				Dim CRIT As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
				With CRIT
					.colname = "Creat_DT"
					.value = CDate(StartValue)
					.op = GalriVik.DataqueryOps._Equals
					.TruncDate = TruncDateField
					' DataType is set explicitly to "DateTime" here, the same tag that the
					' AddCriteria-based date methods pass.
					.DataType = "DateTime"
				End With
			End If
		End If
	End Sub
	''' <summary>
	''' Same as the single-date fallback of SetWhere_Creat_DT_Range, but with TruncDate fixed to
	''' True whatever the caller wants.
	''' </summary>
	Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			' Invalid text adds nothing; there is no exception path, because CDate runs only after
			' IsDate has succeeded.
			If (IsDate(value)) Then
				Dim CRIT As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
				With CRIT
					.colname = "Creat_DT"
					.value = CDate(value)
					.op = GalriVik.DataqueryOps._Equals
					.TruncDate = True
					.DataType = "DateTime"
				End With
			End If
		End If
	End Sub
	''' <summary>
	''' Takes a DateTime rather than a string, so there is no parsing or validation. Passing Nothing
	''' gives DateTime.MinValue, the VB default for this value type, and that value is added as the
	''' bound.
	''' </summary>
	Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub
	''' <summary>
	''' Strict less-than on Creat_DT with the full DateTime, time of day included, and no truncation
	''' flag.
	''' </summary>
	Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
	End Sub
	''' <summary>
	''' Null test on Creat_DT, tagged "DateTime".
	''' </summary>
	Public Sub SetWhere_Creat_DT_IsNull()
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null test on Creat_DT.
	''' </summary>
	Public Sub SetWhere_Creat_DT_IsNotNull()
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' This query is case sensitive
	''' </summary>
	Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
		' Case-sensitive equality on Creat_BY. The text is passed untrimmed once it has passed the
		' whitespace-only check.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
		' Substring match on Creat_BY with the trailing True flag.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
		' Prefix match on Creat_BY.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
		' Suffix match on Creat_BY.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' This query ignores case
	''' </summary>
	Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
		' Equality on Creat_BY with the trailing True flag.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' This query applies the specified operation on the string. 
	''' Options are Equals (E), StartsWith (SW), EndsWith(EW), Contains (C). 
	''' </summary>
	Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
		' Option dispatch for Creat_BY. An unknown option adds nothing, and a blank or Nothing
		' option is treated as "E".
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			' Options are compared as whole strings, so "C " with a trailing space matches no
			' branch.
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' IN criteria on Creat_BY from the caller's list, taken as it stands.
	''' </summary>
	Public Sub SetWhere_Creat_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			Dim CRIT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			With CRIT
				.colname = "Creat_BY"
				.op = GalriVik.DataqueryOps.InQuery
				.StaticInValues = values
			End With
		End If
	End Sub

	''' <summary>
	''' Null test on Creat_BY.
	''' </summary>
	Public Sub SetWhere_Creat_BY_IsNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null test on Creat_BY.
	''' </summary>
	Public Sub SetWhere_Creat_BY_IsNotNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Date equality on Mod_DT, working the same way as SetWhere_Creat_DT_Equals: culture-dependent
	''' parsing, invalid text ignored, full DateTime passed.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If (IsDate(value)) Then
				m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' Two-argument overload for Mod_DT, forwarding with TruncDateField set to True.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, EndValue As String)
		SetWhere_Mod_DT_Range(StartValue, EndValue, True)
	End Sub
	''' <summary>
	''' Between or single-date equals on Mod_DT, chosen the same way as in SetWhere_Creat_DT_Range.
	''' A blank StartValue adds nothing, regardless of EndValue.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, EndValue As String, TruncDateField As Boolean)
		If Not ((StartValue Is Nothing) OrElse (String.IsNullOrEmpty(StartValue.Trim))) Then
			' With both bounds valid, a Between criteria is built; the bounds are not reordered.
			If (IsDate(StartValue)) AndAlso (IsDate(EndValue)) Then
				Dim CRIT As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
				With CRIT
					.colname = "Mod_DT"
					.value = CDate(StartValue)
					' Endvalue takes the parsed EndValue, time of day included; whether it is
					' truncated depends on the TruncDate flag set below.
					.Endvalue = CDate(EndValue)
					.op = GalriVik.DataqueryOps.Between
					.TruncDate = TruncDateField
				End With
			ElseIf (IsDate(StartValue)) Then
				Dim CRIT As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
				With CRIT
					.colname = "Mod_DT"
					.value = CDate(StartValue)
					.op = GalriVik.DataqueryOps._Equals
					.TruncDate = TruncDateField
					' The fallback criteria is tagged "DateTime" explicitly.
					.DataType = "DateTime"
				End With
			End If
		End If
	End Sub
	''' <summary>
	''' Mod_DT equals with TruncDate fixed to True, built directly on a criteria object rather than
	''' through AddCriteria.
	''' </summary>
	Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If (IsDate(value)) Then
				Dim CRIT As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
				With CRIT
					.colname = "Mod_DT"
					.value = CDate(value)
					.op = GalriVik.DataqueryOps._Equals
					.TruncDate = True
					.DataType = "DateTime"
				End With
			End If
		End If
	End Sub
	''' <summary>
	''' Mod_DT greater-than with an already typed DateTime. Nothing becomes DateTime.MinValue, so
	''' every non-null later value compares as greater.
	''' </summary>
	Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub
	''' <summary>
	''' Mod_DT less-than with an already typed DateTime; no truncation is requested.
	''' </summary>
	Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
	End Sub
	''' <summary>
	''' Null test on Mod_DT.
	''' </summary>
	Public Sub SetWhere_Mod_DT_IsNull()
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null test on Mod_DT.
	''' </summary>
	Public Sub SetWhere_Mod_DT_IsNotNull()
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' This query is case sensitive
	''' </summary>
	Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
		' Case-sensitive equality on Mod_BY, ignoring input that is Nothing or whitespace-only.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
		' Substring match on Mod_BY with the trailing True flag.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
		' Prefix match on Mod_BY.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
		' Suffix match on Mod_BY.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' This query ignores case
	''' </summary>
	Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
		' Equality on Mod_BY with the trailing True flag.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' This query applies the specified operation on the string. 
	''' Options are Equals (E), StartsWith (SW), EndsWith(EW), Contains (C). 
	''' </summary>
	Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
		' Option dispatch for Mod_BY: "C", "E", "SW", "EW" or "ENC" select the operator, and any
		' other option adds nothing.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' IN criteria on Mod_BY from the caller's list, without validation.
	''' </summary>
	Public Sub SetWhere_Mod_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			Dim CRIT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			With CRIT
				.colname = "Mod_BY"
				.op = GalriVik.DataqueryOps.InQuery
				.StaticInValues = values
			End With
		End If
	End Sub

	''' <summary>
	''' Null test on Mod_BY.
	''' </summary>
	Public Sub SetWhere_Mod_BY_IsNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null test on Mod_BY.
	''' </summary>
	Public Sub SetWhere_Mod_BY_IsNotNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' This query is case sensitive
	''' </summary>
	Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
		' Case-sensitive equality on Activ_YN. The value is not restricted to any particular
		' letters here; any non-blank text is passed.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
		' Substring match on Activ_YN with the trailing True flag.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
		' Prefix match on Activ_YN.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
		' Suffix match on Activ_YN.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' This query ignores case
	''' </summary>
	Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
		' Equality on Activ_YN with the trailing True flag, so a lower-case and an upper-case
		' value go through the same call that EqualsNoCase makes for other columns.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' This query applies the specified operation on the string. 
	''' Options are Equals (E), StartsWith (SW), EndsWith(EW), Contains (C). 
	''' </summary>
	Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
		' Option dispatch for Activ_YN. For example, ("Y", "") adds a plain _Equals, and ("Y",
		' "ENC") adds _Equals with the True flag.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' IN criteria on Activ_YN built from the caller's list.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			Dim CRIT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			With CRIT
				.colname = "Activ_YN"
				.op = GalriVik.DataqueryOps.InQuery
				.StaticInValues = values
			End With
		End If
	End Sub

	''' <summary>
	''' Null test on Activ_YN.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IsNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null test on Activ_YN.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IsNotNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' This query is case sensitive
	''' </summary>
	Public Sub SetWhere_Style_TX_Equals(ByVal value As String)
		' Case-sensitive equality on Style_TX, passing the text as given once it has passed the
		' blank check.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
		' Substring match on Style_TX.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
		' Prefix match on Style_TX.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
		' Suffix match on Style_TX.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' This query ignores case
	''' </summary>
	Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
		' Equality on Style_TX with the trailing True flag.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' This query applies the specified operation on the string. 
	''' Options are Equals (E), StartsWith (SW), EndsWith(EW), Contains (C). 
	''' </summary>
	Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)
		' Option dispatch for Style_TX; only the five exact option strings add a criteria.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' IN criteria on Style_TX from the caller's list.
	''' </summary>
	Public Sub SetWhere_Style_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			Dim CRIT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			With CRIT
				.colname = "Style_TX"
				.op = GalriVik.DataqueryOps.InQuery
				.StaticInValues = values
			End With
		End If
	End Sub

	''' <summary>
	''' Null test on Style_TX.
	''' </summary>
	Public Sub SetWhere_Style_TX_IsNull()
		m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null test on Style_TX.
	''' </summary>
	Public Sub SetWhere_Style_TX_IsNotNull()
		m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' This query is case sensitive
	''' </summary>
	Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
		' Case-sensitive equality on Size_TX. The column name here differs from the "Size" column
		' handled further down; each method family names exactly one column.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
		' Substring match on Size_TX.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
		' Prefix match on Size_TX.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
		' Suffix match on Size_TX.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' This query ignores case
	''' </summary>
	Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
		' Equality on Size_TX with the trailing True flag.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' This query applies the specified operation on the string. 
	''' Options are Equals (E), StartsWith (SW), EndsWith(EW), Contains (C). 
	''' </summary>
	Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
		' Option dispatch for Size_TX, using the same branch order as the other text columns.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' IN criteria on Size_TX from the caller's list.
	''' </summary>
	Public Sub SetWhere_Size_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			Dim CRIT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			With CRIT
				.colname = "Size_TX"
				.op = GalriVik.DataqueryOps.InQuery
				.StaticInValues = values
			End With
		End If
	End Sub

	''' <summary>
	''' Null test on Size_TX.
	''' </summary>
	Public Sub SetWhere_Size_TX_IsNull()
		m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null test on Size_TX.
	''' </summary>
	Public Sub SetWhere_Size_TX_IsNotNull()
		m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' This query is case sensitive
	''' </summary>
	Public Sub SetWhere_Size_Equals(ByVal value As String)
		' Case-sensitive equality on the column named "Size", separate from Size_TX above; a
		' caller must pick the method family that matches the column it wants.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Size", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Size_Contains(ByVal value As String)
		' Substring match on Size.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Size", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Size_StartsWith(ByVal value As String)
		' Prefix match on Size.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Size", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Size_EndsWith(ByVal value As String)
		' Suffix match on Size.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Size", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' This query ignores case
	''' </summary>
	Public Sub SetWhere_Size_EqualsNoCase(ByVal value As String)
		' Equality on Size with the trailing True flag.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Size", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' This query applies the specified operation on the string. 
	''' Options are Equals (E), StartsWith (SW), EndsWith(EW), Contains (C). 
	''' </summary>
	Public Sub SetWhere_Size(ByVal value As String, ByVal QueryOption As String)
		' Option dispatch for Size. A blank value adds nothing whatever the option, because the
		' value check wraps every branch.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Size", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Size", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Size", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Size", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Size", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' IN criteria on Size from the caller's list.
	''' </summary>
	Public Sub SetWhere_Size_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			Dim CRIT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			With CRIT
				.colname = "Size"
				.op = GalriVik.DataqueryOps.InQuery
				.StaticInValues = values
			End With
		End If
	End Sub

	''' <summary>
	''' Null test on Size.
	''' </summary>
	Public Sub SetWhere_Size_IsNull()
		m_DataQuery.AddCriteria("Size", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null test on Size.
	''' </summary>
	Public Sub SetWhere_Size_IsNotNull()
		m_DataQuery.AddCriteria("Size", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' This query is case sensitive
	''' </summary>
	Public Sub SetWhere_Unit_Name_TX_Equals(ByVal value As String)
		' Case-sensitive equality on Unit_Name_TX.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Unit_Name_TX_Contains(ByVal value As String)
		' Substring match on Unit_Name_TX with the trailing True flag.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Unit_Name_TX_StartsWith(ByVal value As String)
		' Prefix match on Unit_Name_TX.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Unit_Name_TX_EndsWith(ByVal value As String)
		' Suffix match on Unit_Name_TX.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' This query ignores case
	''' </summary>
	Public Sub SetWhere_Unit_Name_TX_EqualsNoCase(ByVal value As String)
		' Equality on Unit_Name_TX with the trailing True flag.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' This query applies the specified operation on the string. 
	''' Options are Equals (E), StartsWith (SW), EndsWith(EW), Contains (C). 
	''' </summary>
	Public Sub SetWhere_Unit_Name_TX(ByVal value As String, ByVal QueryOption As String)
		' Option dispatch for Unit_Name_TX; "E" and a blank option both give the case-sensitive
		' form.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' IN criteria on Unit_Name_TX from the caller's list.
	''' </summary>
	Public Sub SetWhere_Unit_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			Dim CRIT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			With CRIT
				.colname = "Unit_Name_TX"
				.op = GalriVik.DataqueryOps.InQuery
				.StaticInValues = values
			End With
		End If
	End Sub

	''' <summary>
	''' Null test on Unit_Name_TX.
	''' </summary>
	Public Sub SetWhere_Unit_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null test on Unit_Name_TX.
	''' </summary>
	Public Sub SetWhere_Unit_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Mfg_ID equality, with the numeric non-zero guard shared by every Decimal Equals method: "",
	''' "abc" and "0" add nothing.
	''' </summary>
	Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
				' The Decimal keeps the typed scale, so "8.0" is passed as 8.0D.
				m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' Mfg_ID lower bound, passed as raw text with the Decimal tag.
	''' </summary>
	Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If (IsNumeric(value)) Then
				m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	''' <summary>
	''' IN criteria on Mfg_ID from the caller's list of strings.
	''' </summary>
	Public Sub SetWhere_Mfg_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			Dim CRIT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			With CRIT
				.colname = "Mfg_ID"
				.op = GalriVik.DataqueryOps.InQuery
				.StaticInValues = values
			End With
		End If
	End Sub

	''' <summary>
	''' Null test on Mfg_ID.
	''' </summary>
	Public Sub SetWhere_Mfg_ID_IsNull()
		m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null test on Mfg_ID.
	''' </summary>
	Public Sub SetWhere_Mfg_ID_IsNotNull()
		m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Color_ID equality; zero and non-numeric input are ignored.
	''' </summary>
	Public Sub SetWhere_Color_ID_Equals(ByVal value As String)
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
				m_DataQuery.AddCriteria("Color_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' Color_ID lower bound; "0" is accepted here.
	''' </summary>
	Public Sub SetWhere_Color_ID_GreaterThan(ByVal value As String)
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If (IsNumeric(value)) Then
				m_DataQuery.AddCriteria("Color_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	''' <summary>
	''' IN criteria on Color_ID from the caller's list.
	''' </summary>
	Public Sub SetWhere_Color_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			Dim CRIT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			With CRIT
				.colname = "Color_ID"
				.op = GalriVik.DataqueryOps.InQuery
				.StaticInValues = values
			End With
		End If
	End Sub

	''' <summary>
	''' Null test on Color_ID.
	''' </summary>
	Public Sub SetWhere_Color_ID_IsNull()
		m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null test on Color_ID.
	''' </summary>
	Public Sub SetWhere_Color_ID_IsNotNull()
		m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' This query is case sensitive
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)
		' Case-sensitive equality on Vendor_Name_TX.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
		' Substring match on Vendor_Name_TX with the trailing True flag.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
		' Prefix match on Vendor_Name_TX.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
		' Suffix match on Vendor_Name_TX.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' This query ignores case
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
		' Equality on Vendor_Name_TX with the trailing True flag.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' This query applies the specified operation on the string. 
	''' Options are Equals (E), StartsWith (SW), EndsWith(EW), Contains (C). 
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)
		' Option dispatch for Vendor_Name_TX. For example, ("Acme", "C") adds Contains, while
		' ("Acme", "CONTAINS") matches no branch and adds nothing.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' IN criteria on Vendor_Name_TX from the caller's list.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			Dim CRIT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			With CRIT
				.colname = "Vendor_Name_TX"
				.op = GalriVik.DataqueryOps.InQuery
				.StaticInValues = values
			End With
		End If
	End Sub

	''' <summary>
	''' Null test on Vendor_Name_TX.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null test on Vendor_Name_TX.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' This query is case sensitive
	''' </summary>
	Public Sub SetWhere_Color_Name_TX_Equals(ByVal value As String)
		' Case-sensitive equality on Color_Name_TX.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Color_Name_TX_Contains(ByVal value As String)
		' Substring match on Color_Name_TX.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Color_Name_TX_StartsWith(ByVal value As String)
		' Prefix match on Color_Name_TX.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Color_Name_TX_EndsWith(ByVal value As String)
		' Suffix match on Color_Name_TX.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' This query ignores case
	''' </summary>
	Public Sub SetWhere_Color_Name_TX_EqualsNoCase(ByVal value As String)
		' Equality on Color_Name_TX with the trailing True flag.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' This query applies the specified operation on the string. 
	''' Options are Equals (E), StartsWith (SW), EndsWith(EW), Contains (C). 
	''' </summary>
	Public Sub SetWhere_Color_Name_TX(ByVal value As String, ByVal QueryOption As String)
		' Option dispatch for Color_Name_TX, using the usual five options.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' IN criteria on Color_Name_TX from the caller's list.
	''' </summary>
	Public Sub SetWhere_Color_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			Dim CRIT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			With CRIT
				.colname = "Color_Name_TX"
				.op = GalriVik.DataqueryOps.InQuery
				.StaticInValues = values
			End With
		End If
	End Sub

	''' <summary>
	''' Null test on Color_Name_TX.
	''' </summary>
	Public Sub SetWhere_Color_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Color_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null test on Color_Name_TX.
	''' </summary>
	Public Sub SetWhere_Color_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Color_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' This query is case sensitive
	''' </summary>
	Public Sub SetWhere_ItemNum_Equals(ByVal value As String)
		' Case-sensitive equality on ItemNum. Even though the name suggests a number, the column
		' is handled as "String", so "007" and "7" are different values.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_ItemNum_Contains(ByVal value As String)
		' Substring match on ItemNum.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_ItemNum_StartsWith(ByVal value As String)
		' Prefix match on ItemNum.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_ItemNum_EndsWith(ByVal value As String)
		' Suffix match on ItemNum.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' This query ignores case
	''' </summary>
	Public Sub SetWhere_ItemNum_EqualsNoCase(ByVal value As String)
		' Equality on ItemNum with the trailing True flag.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' This query applies the specified operation on the string. 
	''' Options are Equals (E), StartsWith (SW), EndsWith(EW), Contains (C). 
	''' </summary>
	Public Sub SetWhere_ItemNum(ByVal value As String, ByVal QueryOption As String)
		' Option dispatch for ItemNum; the value is never checked with IsNumeric, unlike the
		' Decimal columns.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' IN criteria on ItemNum from the caller's list.
	''' </summary>
	Public Sub SetWhere_ItemNum_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			Dim CRIT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			With CRIT
				.colname = "ItemNum"
				.op = GalriVik.DataqueryOps.InQuery
				.StaticInValues = values
			End With
		End If
	End Sub

	''' <summary>
	''' Null test on ItemNum.
	''' </summary>
	Public Sub SetWhere_ItemNum_IsNull()
		m_DataQuery.AddCriteria("ItemNum", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null test on ItemNum.
	''' </summary>
	Public Sub SetWhere_ItemNum_IsNotNull()
		m_DataQuery.AddCriteria("ItemNum", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Ref_Unit_CD is handled as a Decimal column: the value must be numeric and non-zero, so a
	''' code written as letters is ignored.
	''' </summary>
	Public Sub SetWhere_Ref_Unit_CD_Equals(ByVal value As String)
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
				m_DataQuery.AddCriteria("Ref_Unit_CD", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' Ref_Unit_CD lower bound, passed as raw text with the Decimal tag.
	''' </summary>
	Public Sub SetWhere_Ref_Unit_CD_GreaterThan(ByVal value As String)
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If (IsNumeric(value)) Then
				m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	''' <summary>
	''' IN criteria on Ref_Unit_CD from the caller's list.
	''' </summary>
	Public Sub SetWhere_Ref_Unit_CD_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			Dim CRIT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			With CRIT
				.colname = "Ref_Unit_CD"
				.op = GalriVik.DataqueryOps.InQuery
				.StaticInValues = values
			End With
		End If
	End Sub

	''' <summary>
	''' Null test on Ref_Unit_CD.
	''' </summary>
	Public Sub SetWhere_Ref_Unit_CD_IsNull()
		m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null test on Ref_Unit_CD.
	''' </summary>
	Public Sub SetWhere_Ref_Unit_CD_IsNotNull()
		m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' This query is case sensitive
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_Equals(ByVal value As String)
		' Case-sensitive equality on Warehouse_Name_TX.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Warehouse_Name_TX_Contains(ByVal value As String)
		' Substring match on Warehouse_Name_TX.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Warehouse_Name_TX_StartsWith(ByVal value As String)
		' Prefix match on Warehouse_Name_TX.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Warehouse_Name_TX_EndsWith(ByVal value As String)
		' Suffix match on Warehouse_Name_TX.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' This query ignores case
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(ByVal value As String)
		' Equality on Warehouse_Name_TX with the trailing True flag.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' This query applies the specified operation on the string. 
	''' Options are Equals (E), StartsWith (SW), EndsWith(EW), Contains (C). 
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX(ByVal value As String, ByVal QueryOption As String)
		' Option dispatch for Warehouse_Name_TX.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' IN criteria on Warehouse_Name_TX from the caller's list.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			Dim CRIT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			With CRIT
				.colname = "Warehouse_Name_TX"
				.op = GalriVik.DataqueryOps.InQuery
				.StaticInValues = values
			End With
		End If
	End Sub

	''' <summary>
	''' Null test on Warehouse_Name_TX.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null test on Warehouse_Name_TX.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Equality on Default_Warehouse_Location_ID, using the numeric non-zero guard.
	''' </summary>
	Public Sub SetWhere_Default_Warehouse_Location_ID_Equals(ByVal value As String)
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
				m_DataQuery.AddCriteria("Default_Warehouse_Location_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' Lower bound on Default_Warehouse_Location_ID, passed as raw text.
	''' </summary>
	Public Sub SetWhere_Default_Warehouse_Location_ID_GreaterThan(ByVal value As String)
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If (IsNumeric(value)) Then
				m_DataQuery.AddCriteria("Default_Warehouse_Location_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	''' <summary>
	''' IN criteria on Default_Warehouse_Location_ID from the caller's list.
	''' </summary>
	Public Sub SetWhere_Default_Warehouse_Location_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			Dim CRIT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			With CRIT
				.colname = "Default_Warehouse_Location_ID"
				.op = GalriVik.DataqueryOps.InQuery
				.StaticInValues = values
			End With
		End If
	End Sub

	''' <summary>
	''' Null test on Default_Warehouse_Location_ID.
	''' </summary>
	Public Sub SetWhere_Default_Warehouse_Location_ID_IsNull()
		m_DataQuery.AddCriteria("Default_Warehouse_Location_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null test on Default_Warehouse_Location_ID.
	''' </summary>
	Public Sub SetWhere_Default_Warehouse_Location_ID_IsNotNull()
		m_DataQuery.AddCriteria("Default_Warehouse_Location_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' This query is case sensitive
	''' </summary>
	Public Sub SetWhere_Location_Name_TX_Equals(ByVal value As String)
		' Case-sensitive equality on Location_Name_TX.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Location_Name_TX_Contains(ByVal value As String)
		' Substring match on Location_Name_TX.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Location_Name_TX_StartsWith(ByVal value As String)
		' Prefix match on Location_Name_TX.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Location_Name_TX_EndsWith(ByVal value As String)
		' Suffix match on Location_Name_TX.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' This query ignores case
	''' </summary>
	Public Sub SetWhere_Location_Name_TX_EqualsNoCase(ByVal value As String)
		' Equality on Location_Name_TX with the trailing True flag.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' This query applies the specified operation on the string. 
	''' Options are Equals (E), StartsWith (SW), EndsWith(EW), Contains (C). 
	''' </summary>
	Public Sub SetWhere_Location_Name_TX(ByVal value As String, ByVal QueryOption As String)
		' Option dispatch for Location_Name_TX.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' IN criteria on Location_Name_TX from the caller's list.
	''' </summary>
	Public Sub SetWhere_Location_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			Dim CRIT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			With CRIT
				.colname = "Location_Name_TX"
				.op = GalriVik.DataqueryOps.InQuery
				.StaticInValues = values
			End With
		End If
	End Sub

	''' <summary>
	''' Null test on Location_Name_TX.
	''' </summary>
	Public Sub SetWhere_Location_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Location_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null test on Location_Name_TX.
	''' </summary>
	Public Sub SetWhere_Location_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Location_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Received_Qty equality. As with Qty_NR, an exact zero cannot be selected through this method,
	''' because "0" is discarded by the CDbl test.
	''' </summary>
	Public Sub SetWhere_Received_Qty_Equals(ByVal value As String)
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
				m_DataQuery.AddCriteria("Received_Qty", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' Received_Qty lower bound. "0" is accepted, and a negative bound such as "-1" passes
	''' IsNumeric too.
	''' </summary>
	Public Sub SetWhere_Received_Qty_GreaterThan(ByVal value As String)
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If (IsNumeric(value)) Then
				m_DataQuery.AddCriteria("Received_Qty", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	''' <summary>
	''' IN criteria on Received_Qty from the caller's list.
	''' </summary>
	Public Sub SetWhere_Received_Qty_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			Dim CRIT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			With CRIT
				.colname = "Received_Qty"
				.op = GalriVik.DataqueryOps.InQuery
				.StaticInValues = values
			End With
		End If
	End Sub

	''' <summary>
	''' Null test on Received_Qty.
	''' </summary>
	Public Sub SetWhere_Received_Qty_IsNull()
		m_DataQuery.AddCriteria("Received_Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null test on Received_Qty.
	''' </summary>
	Public Sub SetWhere_Received_Qty_IsNotNull()
		m_DataQuery.AddCriteria("Received_Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Case_Cost_NR equality, passed as a Decimal once the value is numeric and non-zero.
	''' </summary>
	Public Sub SetWhere_Case_Cost_NR_Equals(ByVal value As String)
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
				m_DataQuery.AddCriteria("Case_Cost_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' Case_Cost_NR lower bound, passed as raw text.
	''' </summary>
	Public Sub SetWhere_Case_Cost_NR_GreaterThan(ByVal value As String)
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If (IsNumeric(value)) Then
				m_DataQuery.AddCriteria("Case_Cost_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	''' <summary>
	''' IN criteria on Case_Cost_NR from the caller's list.
	''' </summary>
	Public Sub SetWhere_Case_Cost_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			Dim CRIT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			With CRIT
				.colname = "Case_Cost_NR"
				.op = GalriVik.DataqueryOps.InQuery
				.StaticInValues = values
			End With
		End If
	End Sub

	''' <summary>
	''' Null test on Case_Cost_NR.
	''' </summary>
	Public Sub SetWhere_Case_Cost_NR_IsNull()
		m_DataQuery.AddCriteria("Case_Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null test on Case_Cost_NR.
	''' </summary>
	Public Sub SetWhere_Case_Cost_NR_IsNotNull()
		m_DataQuery.AddCriteria("Case_Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Case_Qty_NR equality; zero, blank and non-numeric input add nothing.
	''' </summary>
	Public Sub SetWhere_Case_Qty_NR_Equals(ByVal value As String)
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
				m_DataQuery.AddCriteria("Case_Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' Case_Qty_NR lower bound, passed as raw text.
	''' </summary>
	Public Sub SetWhere_Case_Qty_NR_GreaterThan(ByVal value As String)
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If (IsNumeric(value)) Then
				m_DataQuery.AddCriteria("Case_Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	''' <summary>
	''' IN criteria on Case_Qty_NR from the caller's list.
	''' </summary>
	Public Sub SetWhere_Case_Qty_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			Dim CRIT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			With CRIT
				.colname = "Case_Qty_NR"
				.op = GalriVik.DataqueryOps.InQuery
				.StaticInValues = values
			End With
		End If
	End Sub

	''' <summary>
	''' Null test on Case_Qty_NR.
	''' </summary>
	Public Sub SetWhere_Case_Qty_NR_IsNull()
		m_DataQuery.AddCriteria("Case_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null test on Case_Qty_NR.
	''' </summary>
	Public Sub SetWhere_Case_Qty_NR_IsNotNull()
		m_DataQuery.AddCriteria("Case_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Case_NR equality with the numeric non-zero guard.
	''' </summary>
	Public Sub SetWhere_Case_NR_Equals(ByVal value As String)
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
				m_DataQuery.AddCriteria("Case_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' Case_NR lower bound, passed as raw text.
	''' </summary>
	Public Sub SetWhere_Case_NR_GreaterThan(ByVal value As String)
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If (IsNumeric(value)) Then
				m_DataQuery.AddCriteria("Case_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	''' <summary>
	''' IN criteria on Case_NR from the caller's list.
	''' </summary>
	Public Sub SetWhere_Case_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			Dim CRIT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			With CRIT
				.colname = "Case_NR"
				.op = GalriVik.DataqueryOps.InQuery
				.StaticInValues = values
			End With
		End If
	End Sub

	''' <summary>
	''' Null test on Case_NR.
	''' </summary>
	Public Sub SetWhere_Case_NR_IsNull()
		m_DataQuery.AddCriteria("Case_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null test on Case_NR.
	''' </summary>
	Public Sub SetWhere_Case_NR_IsNotNull()
		m_DataQuery.AddCriteria("Case_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' This query is case sensitive
	''' </summary>
	Public Sub SetWhere_Discontinued_YN_Equals(ByVal value As String)
		' Case-sensitive equality on Discontinued_YN; any non-blank text is passed, with no check
		' on its letters.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Discontinued_YN_Contains(ByVal value As String)
		' Substring match on Discontinued_YN.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Discontinued_YN_StartsWith(ByVal value As String)
		' Prefix match on Discontinued_YN.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Discontinued_YN_EndsWith(ByVal value As String)
		' Suffix match on Discontinued_YN.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' This query ignores case
	''' </summary>
	Public Sub SetWhere_Discontinued_YN_EqualsNoCase(ByVal value As String)
		' Equality on Discontinued_YN with the trailing True flag.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' This query applies the specified operation on the string. 
	''' Options are Equals (E), StartsWith (SW), EndsWith(EW), Contains (C). 
	''' </summary>
	Public Sub SetWhere_Discontinued_YN(ByVal value As String, ByVal QueryOption As String)
		' Option dispatch for Discontinued_YN.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' IN criteria on Discontinued_YN from the caller's list.
	''' </summary>
	Public Sub SetWhere_Discontinued_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			Dim CRIT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			With CRIT
				.colname = "Discontinued_YN"
				.op = GalriVik.DataqueryOps.InQuery
				.StaticInValues = values
			End With
		End If
	End Sub

	''' <summary>
	''' Null test on Discontinued_YN.
	''' </summary>
	Public Sub SetWhere_Discontinued_YN_IsNull()
		m_DataQuery.AddCriteria("Discontinued_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null test on Discontinued_YN.
	''' </summary>
	Public Sub SetWhere_Discontinued_YN_IsNotNull()
		m_DataQuery.AddCriteria("Discontinued_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' This query is case sensitive
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_Equals(ByVal value As String)
		' Case-sensitive equality on Ref_Item_CD, which is handled as text, unlike Ref_Unit_CD,
		' which goes through the Decimal checks.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Ref_Item_CD_Contains(ByVal value As String)
		' Substring match on Ref_Item_CD.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Ref_Item_CD_StartsWith(ByVal value As String)
		' Prefix match on Ref_Item_CD.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Ref_Item_CD_EndsWith(ByVal value As String)
		' Suffix match on Ref_Item_CD.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' This query ignores case
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_EqualsNoCase(ByVal value As String)
		' Equality on Ref_Item_CD with the trailing True flag.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' This query applies the specified operation on the string. 
	''' Options are Equals (E), StartsWith (SW), EndsWith(EW), Contains (C). 
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD(ByVal value As String, ByVal QueryOption As String)
		' Option dispatch for Ref_Item_CD.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' IN criteria on Ref_Item_CD from the caller's list.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			Dim CRIT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			With CRIT
				.colname = "Ref_Item_CD"
				.op = GalriVik.DataqueryOps.InQuery
				.StaticInValues = values
			End With
		End If
	End Sub

	''' <summary>
	''' Null test on Ref_Item_CD.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_IsNull()
		m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null test on Ref_Item_CD.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_IsNotNull()
		m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' This query is case sensitive
	''' </summary>
	Public Sub SetWhere_Category_Name_Tx_Equals(ByVal value As String)
		' Case-sensitive equality on Category_Name_Tx. The column name string is passed exactly as
		' spelled here, with its lower-case "x".
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Category_Name_Tx_Contains(ByVal value As String)
		' Substring match on Category_Name_Tx.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Category_Name_Tx_StartsWith(ByVal value As String)
		' Prefix match on Category_Name_Tx.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Category_Name_Tx_EndsWith(ByVal value As String)
		' Suffix match on Category_Name_Tx.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' This query ignores case
	''' </summary>
	Public Sub SetWhere_Category_Name_Tx_EqualsNoCase(ByVal value As String)
		' Equality on Category_Name_Tx with the trailing True flag.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' This query applies the specified operation on the string. 
	''' Options are Equals (E), StartsWith (SW), EndsWith(EW), Contains (C). 
	''' </summary>
	Public Sub SetWhere_Category_Name_Tx(ByVal value As String, ByVal QueryOption As String)
		' Option dispatch for Category_Name_Tx.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' IN criteria on Category_Name_Tx from the caller's list.
	''' </summary>
	Public Sub SetWhere_Category_Name_Tx_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			Dim CRIT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			With CRIT
				.colname = "Category_Name_Tx"
				.op = GalriVik.DataqueryOps.InQuery
				.StaticInValues = values
			End With
		End If
	End Sub

	''' <summary>
	''' Null test on Category_Name_Tx.
	''' </summary>
	Public Sub SetWhere_Category_Name_Tx_IsNull()
		m_DataQuery.AddCriteria("Category_Name_Tx", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null test on Category_Name_Tx.
	''' </summary>
	Public Sub SetWhere_Category_Name_Tx_IsNotNull()
		m_DataQuery.AddCriteria("Category_Name_Tx", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' This query is case sensitive
	''' </summary>
	Public Sub SetWhere_Dept_Name_Tx_Equals(ByVal value As String)
		' Case-sensitive equality on Dept_Name_Tx.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Dept_Name_Tx_Contains(ByVal value As String)
		' Substring match on Dept_Name_Tx.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Dept_Name_Tx_StartsWith(ByVal value As String)
		' Prefix match on Dept_Name_Tx.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Dept_Name_Tx_EndsWith(ByVal value As String)
		' Suffix match on Dept_Name_Tx.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' This query ignores case
	''' </summary>
	Public Sub SetWhere_Dept_Name_Tx_EqualsNoCase(ByVal value As String)
		' Equality on Dept_Name_Tx with the trailing True flag.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' This query applies the specified operation on the string. 
	''' Options are Equals (E), StartsWith (SW), EndsWith(EW), Contains (C). 
	''' </summary>
	Public Sub SetWhere_Dept_Name_Tx(ByVal value As String, ByVal QueryOption As String)
		' Option dispatch for Dept_Name_Tx.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' IN criteria on Dept_Name_Tx from the caller's list.
	''' </summary>
	Public Sub SetWhere_Dept_Name_Tx_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			Dim CRIT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			With CRIT
				.colname = "Dept_Name_Tx"
				.op = GalriVik.DataqueryOps.InQuery
				.StaticInValues = values
			End With
		End If
	End Sub

	''' <summary>
	''' Null test on Dept_Name_Tx.
	''' </summary>
	Public Sub SetWhere_Dept_Name_Tx_IsNull()
		m_DataQuery.AddCriteria("Dept_Name_Tx", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null test on Dept_Name_Tx.
	''' </summary>
	Public Sub SetWhere_Dept_Name_Tx_IsNotNull()
		m_DataQuery.AddCriteria("Dept_Name_Tx", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' This query is case sensitive
	''' </summary>
	Public Sub SetWhere_ItemNo_Equals(ByVal value As String)
		' Case-sensitive equality on ItemNo, a column separate from ItemNum above; each method
		' family names exactly one column string.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("ItemNo", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_ItemNo_Contains(ByVal value As String)
		' Substring match on ItemNo.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("ItemNo", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_ItemNo_StartsWith(ByVal value As String)
		' Prefix match on ItemNo.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("ItemNo", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_ItemNo_EndsWith(ByVal value As String)
		' Suffix match on ItemNo.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("ItemNo", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' This query ignores case
	''' </summary>
	Public Sub SetWhere_ItemNo_EqualsNoCase(ByVal value As String)
		' Equality on ItemNo with the trailing True flag.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("ItemNo", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' This query applies the specified operation on the string. 
	''' Options are Equals (E), StartsWith (SW), EndsWith(EW), Contains (C). 
	''' </summary>
	Public Sub SetWhere_ItemNo(ByVal value As String, ByVal QueryOption As String)
		' Option dispatch for ItemNo.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("ItemNo", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("ItemNo", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("ItemNo", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("ItemNo", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("ItemNo", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' IN criteria on ItemNo from the caller's list.
	''' </summary>
	Public Sub SetWhere_ItemNo_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			Dim CRIT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			With CRIT
				.colname = "ItemNo"
				.op = GalriVik.DataqueryOps.InQuery
				.StaticInValues = values
			End With
		End If
	End Sub

	''' <summary>
	''' Null test on ItemNo.
	''' </summary>
	Public Sub SetWhere_ItemNo_IsNull()
		m_DataQuery.AddCriteria("ItemNo", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null test on ItemNo.
	''' </summary>
	Public Sub SetWhere_ItemNo_IsNotNull()
		m_DataQuery.AddCriteria("ItemNo", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Sort_Order_NR equality. A sort position of zero cannot be selected here, because the CDbl
	''' test drops "0".
	''' </summary>
	Public Sub SetWhere_Sort_Order_NR_Equals(ByVal value As String)
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
				m_DataQuery.AddCriteria("Sort_Order_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' Sort_Order_NR lower bound; "0" is accepted and passed as the text "0".
	''' </summary>
	Public Sub SetWhere_Sort_Order_NR_GreaterThan(ByVal value As String)
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If (IsNumeric(value)) Then
				m_DataQuery.AddCriteria("Sort_Order_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	''' <summary>
	''' IN criteria on Sort_Order_NR from the caller's list.
	''' </summary>
	Public Sub SetWhere_Sort_Order_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			Dim CRIT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			With CRIT
				.colname = "Sort_Order_NR"
				.op = GalriVik.DataqueryOps.InQuery
				.StaticInValues = values
			End With
		End If
	End Sub

	''' <summary>
	''' Null test on Sort_Order_NR.
	''' </summary>
	Public Sub SetWhere_Sort_Order_NR_IsNull()
		m_DataQuery.AddCriteria("Sort_Order_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null test on Sort_Order_NR.
	''' </summary>
	Public Sub SetWhere_Sort_Order_NR_IsNotNull()
		m_DataQuery.AddCriteria("Sort_Order_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' This query is case sensitive
	''' </summary>
	Public Sub SetWhere_Vendor_Unit_TX_Equals(ByVal value As String)
		' Case-sensitive equality on Vendor_Unit_TX.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Vendor_Unit_TX", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Vendor_Unit_TX_Contains(ByVal value As String)
		' Substring match on Vendor_Unit_TX with the trailing True flag.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Vendor_Unit_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Vendor_Unit_TX_StartsWith(ByVal value As String)
		' Prefix match on Vendor_Unit_TX.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Vendor_Unit_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Vendor_Unit_TX_EndsWith(ByVal value As String)
		' Suffix match on Vendor_Unit_TX.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Vendor_Unit_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' This query ignores case
	''' </summary>
	Public Sub SetWhere_Vendor_Unit_TX_EqualsNoCase(ByVal value As String)
		' Equality on Vendor_Unit_TX with the trailing True flag.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Vendor_Unit_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' This query applies the specified operation on the string. 
	''' Options are Equals (E), StartsWith (SW), EndsWith(EW), Contains (C). 
	''' </summary>
	Public Sub SetWhere_Vendor_Unit_TX(ByVal value As String, ByVal QueryOption As String)
		' Option dispatch for Vendor_Unit_TX. As elsewhere, a Nothing or blank option gives the
		' case-sensitive equals, and an unknown option adds nothing.
		If Not ((value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim))) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Vendor_Unit_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Vendor_Unit_TX", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Vendor_Unit_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Vendor_Unit_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Vendor_Unit_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' IN criteria on Vendor_Unit_TX from the caller's list, configured through
	''' DataQuery.NewQueryCriteria without an AddCriteria call.
	''' </summary>
	Public Sub SetWhere_Vendor_Unit_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			Dim CRIT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			With CRIT
				.colname = "Vendor_Unit_TX"
				.op = GalriVik.DataqueryOps.InQuery
				.StaticInValues = values
			End With
		End If
	End Sub

	''' <summary>
	''' Null test on Vendor_Unit_TX.
	''' </summary>
	Public Sub SetWhere_Vendor_Unit_TX_IsNull()
		m_DataQuery.AddCriteria("Vendor_Unit_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null test on Vendor_Unit_TX, the last of the column families.
	''' </summary>
	Public Sub SetWhere_Vendor_Unit_TX_IsNotNull()
		m_DataQuery.AddCriteria("Vendor_Unit_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
End Class
