' Builds filter criteria for item, vendor-part and UPC lookups by adding conditions to the
' inherited m_DataQuery. Each SetWhere method adds zero or more criteria and returns nothing, so a
' caller combines filters by calling several methods on one helper before the query runs. Most
' methods wrap a single column: they skip blank input and pass a column name, a value, a type name
' and an operator to AddCriteria. The search methods split free text into terms, and quotes or a
' leading or trailing percent sign select exact, ends-with or starts-with matching instead of
' contains. Multi-column and sub-query filters are built as DataQueryCriteria objects: top-level
' ones come from NewQueryCriteria and are configured in place, nested ones are created with New
' and added to NameSubQueryCriteria, and StartParen/EndParen bracket the alternatives.
Imports GalriVik
''' <summary>
''' Every method works on the m_DataQuery inherited from BaseQueryHelper, so criteria from
''' successive calls accumulate on one shared query object. Nothing in this class removes earlier
''' criteria or checks for them, so the caller decides which filters are combined and how often each
''' is applied.
''' </summary>
Public Class VendorChangeQueryHelper
	Inherits BaseQueryHelper


	''' <summary>
	''' Restricts Item_ID to ids returned by a sub-select on VendorPartNo that is filtered to the
	''' given vendor and to active rows. When Default_YN is True, it is also filtered to rows with
	''' Default_Vendor_YN = 'Y'. Example: Vendor_ID 42 with Default_YN False gives the sub-criteria
	''' Vendor_ID = 42 and Activ_YN = 'Y'; with True, a Default_Vendor_YN = 'Y' test sits between
	''' those two. A Vendor_ID of 0 is used as given, unlike SetWhere_Vendor_ID_Equals, which drops
	''' zero.
	''' </summary>
	Public Sub SetWhere_Item_ID_IN_DefaultVendorPartNo(ByVal Vendor_ID As Integer, ByVal Default_YN As Boolean) ' custom query helper for getting inverntory management results
		Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
		criteria.colname = "Item_ID"
		' InQuery pairs Item_ID with the select text held in NamedSubQuery. The conditions on that
		' select are the entries of NameSubQueryCriteria, which are kept apart from the outer
		' query's own criteria.
		criteria.op = DataqueryOps.InQuery
		criteria.NamedSubQuery = "Select Item_ID from VendorPartNo"
		' Nested criteria are created with New rather than NewQueryCriteria, and they are attached
		' only through NameSubQueryCriteria.Add.
		Dim crit As DataQueryCriteria = New DataQueryCriteria
		crit.colname = "Vendor_ID"
		crit.op = DataqueryOps._Equals
		crit.value = Vendor_ID
		criteria.NameSubQueryCriteria.Add(crit)
		' When Default_YN is False this test is left out, so any active part-number row for the
		' vendor qualifies, whether or not it is flagged as the default.
		If Default_YN = True Then
			Dim crit2 As DataQueryCriteria = New DataQueryCriteria
			crit2.colname = "Default_Vendor_YN"
			crit2.op = DataqueryOps._Equals
			crit2.value = "Y"
			criteria.NameSubQueryCriteria.Add(crit2)
		End If
		' The Activ_YN = 'Y' test is added whatever Default_YN is, so inactive VendorPartNo rows
		' are excluded in both cases.
		Dim crit3 As DataQueryCriteria = New DataQueryCriteria
		crit3.colname = "Activ_YN"
		crit3.op = DataqueryOps._Equals
		crit3.value = "Y"
		criteria.NameSubQueryCriteria.Add(crit3)
	End Sub

	'use TransmitToScale_YN = 'Y' OR = 'A'
	Public Sub SetWhere_Transmit_To_Scale_YA()
		' Each call creates two new criteria and passes neither to AddCriteria; both are
		' configured in place, like every other NewQueryCriteria result in this class.
		Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
		crit.colname = "TransmitToScale_YN"
		crit.value = "Y"
		crit.op = DataqueryOps._Equals
		' StartParen here and EndParen on critB bracket the pair. The _Or set on this criterion
		' therefore joins the 'Y' and 'A' tests inside the brackets and does not reach
		' neighbouring filters.
		crit.StartParen = True
		crit.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
		Dim critB As DataQueryCriteria = DataQuery.NewQueryCriteria
		critB.colname = "TransmitToScale_YN"
		critB.value = "A"
		critB.op = DataqueryOps._Equals
		critB.EndParen = True
		' _And on the closing criterion links the bracketed group to whatever criterion comes
		' next. Every bracketed group built in this class ends the same way.
		critB.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
	End Sub

	''' <summary>
	''' Splits search text into terms and adds one Style_TX criterion per term through AddCriteria,
	''' with the same trailing True that the EqualsNoCase methods pass. Examples: quoted "blue 12"
	''' becomes one Equals term, blue 12; %12 becomes EndsWith 12; 12% becomes StartsWith 12; blue
	''' 12 without quotes becomes two Contains terms. A leading percent sign is checked before a
	''' trailing one, so %12% becomes EndsWith 12%.
	''' </summary>
	Public Sub SetWhere_Style_Search(ByVal value As String)
		' Nothing, empty and all-space input add nothing. The Nothing test has to come first
		' because AndAlso short-circuits, and calling Trim on Nothing would throw.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			value = value.Trim
			Dim qop As DataqueryOps = DataqueryOps.Contains
			Dim values As List(Of String) = New List(Of String)
			' Length > 1 stops a lone quote character, which both starts and ends with a quote,
			' from reaching Substring(1, -1), which would throw. A single quote instead falls
			' through to the split branch and is searched with Contains. Two quotes alone give an
			' empty Equals term.
			If value.Trim.Length > 1 AndAlso value.Trim.StartsWith("""") AndAlso value.Trim.EndsWith("""") Then
				' starts AndAlso ends with quotes, dont split include quotes
				values.Add(value.Trim.Substring(1, value.Trim.Length - 2))
				' Quoted input is matched whole with Equals, so any spaces inside the quotes stay
				' part of one term instead of splitting it.
				qop = DataqueryOps._Equals
			ElseIf value.Trim.StartsWith("%") Then
				' A lone % leaves an empty EndsWith term, because Substring(1, 0) returns an empty
				' string.
				values.Add(value.Substring(1, value.Length - 1))
				qop = DataqueryOps.EndsWith
			ElseIf value.Trim.EndsWith("%") Then
				values.Add(value.Substring(0, value.Length - 1))
				qop = DataqueryOps.StartsWith
			Else
				' Splitting on a single space keeps empty pieces, so a  b with two spaces gives
				' the terms a, an empty term and b, and each is passed on with Contains.
				values = value.Split(CChar(" ")).ToList
			End If
			' All terms share the one operator chosen above, and each term adds its own Style_TX
			' criterion.
			For Each v As String In values
				m_DataQuery.AddCriteria("Style_TX", v, "String", qop, True)
			Next
		End If
	End Sub

	''' <summary>
	''' Parses the text into terms the same way as SetWhere_Style_Search. Each term is then looked
	''' up through two Item_ID sub-selects, one on UPC by UPC_TX and one on VendorPartNo by
	''' VendorPartNo, and both are limited to Activ_YN = 'Y'. Example: %0012 gives the single term
	''' 0012 with EndsWith, producing a bracketed pair of InQuery criteria whose inner tests are
	''' UPC_TX ends with 0012 and VendorPartNo ends with 0012. No case flag is set on any of these
	''' criteria.
	''' </summary>
	Public Sub SetWhere_SKUorUPCorVendorPartNum_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			value = value.Trim
			Dim qop As DataqueryOps = DataqueryOps.Contains
			Dim values As List(Of String) = New List(Of String)
			' The same length guard as in the style search keeps a lone quote away from
			' Substring(1, -1).
			If value.Trim.Length > 1 AndAlso value.Trim.StartsWith("""") AndAlso value.Trim.EndsWith("""") Then
				' starts AndAlso ends with quotes, dont split include quotes
				values.Add(value.Trim.Substring(1, value.Trim.Length - 2))
				qop = DataqueryOps._Equals
			ElseIf value.Trim.StartsWith("%") Then
				values.Add(value.Substring(1, value.Length - 1))
				qop = DataqueryOps.EndsWith
			ElseIf value.Trim.EndsWith("%") Then
				values.Add(value.Substring(0, value.Length - 1))
				qop = DataqueryOps.StartsWith
			Else
				' Unquoted text with no percent sign is split on spaces, so ab 12 produces two
				' bracketed UPC-or-part-number groups, one for each term.
				values = value.Split(CChar(" ")).ToList
			End If
			For Each v As String In values

				' The UPC sub-select opens the bracket and carries _Or, so it pairs with the
				' part-number sub-select that follows it rather than with earlier filters.
				Dim critUpc As DataQueryCriteria = DataQuery.NewQueryCriteria
				critUpc.colname = "Item_ID"
				critUpc.op = DataqueryOps.InQuery
				critUpc.NamedSubQuery = "Select Item_ID from UPC"
				critUpc.StartParen = True
				critUpc.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
				Dim critUpc1 As DataQueryCriteria = New DataQueryCriteria
				critUpc1.colname = "UPC_TX"
				critUpc1.value = v
				' The parsed operator is applied inside the sub-select, so quotes or percent signs
				' change how UPC_TX is compared, not how Item_ID is compared.
				critUpc1.op = qop
				critUpc.NameSubQueryCriteria.Add(critUpc1)
				' Only active UPC rows are consulted, so an item whose only matching UPC row has
				' any other Activ_YN value is not found through this branch.
				Dim critUpc2 As DataQueryCriteria = New DataQueryCriteria
				critUpc2.colname = "Activ_YN"
				critUpc2.value = "Y"
				critUpc2.op = DataqueryOps._Equals
				critUpc.NameSubQueryCriteria.Add(critUpc2)

				' The part-number sub-select closes the bracket and carries _And, which ends this
				' term's group the same way the closing criterion of the scale filter does.
				Dim critVnd As DataQueryCriteria = DataQuery.NewQueryCriteria
				critVnd.colname = "Item_ID"
				critVnd.op = DataqueryOps.InQuery
				critVnd.NamedSubQuery = "Select Item_ID from VendorPartNo"
				critVnd.EndParen = True
				critVnd.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
				Dim critVnd1 As DataQueryCriteria = New DataQueryCriteria
				critVnd1.colname = "VendorPartNo"
				critVnd1.value = v
				critVnd1.op = qop
				critVnd.NameSubQueryCriteria.Add(critVnd1)
				' Activ_YN = 'Y' is applied to the VendorPartNo rows as well, matching the UPC
				' branch, so both alternatives leave out inactive rows.
				Dim critVnd2 As DataQueryCriteria = New DataQueryCriteria
				critVnd2.colname = "Activ_YN"
				critVnd2.value = "Y"
				critVnd2.op = DataqueryOps._Equals
				critVnd.NameSubQueryCriteria.Add(critVnd2)

			Next
		End If
	End Sub

	''' <summary>
	''' Parses the text into terms exactly as SetWhere_Style_Search does, then builds a bracketed
	''' three-way test over Name_TX, Style_TX and Desc_TX for each term. Example: red shirt gives
	''' two groups, each of the form Name_TX, Style_TX or Desc_TX contains the term. Quoted "red
	''' shirt" gives a single group that uses Equals on the whole phrase. These criteria come from
	''' NewQueryCriteria and carry no case flag, unlike the AddCriteria call in
	''' SetWhere_Style_Search.
	''' </summary>
	Public Sub SetWhere_NameStyleDescription_Contains(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			value = value.Trim
			Dim qop As DataqueryOps = DataqueryOps.Contains
			Dim values As List(Of String) = New List(Of String)
			If value.Trim.Length > 1 AndAlso value.Trim.StartsWith("""") AndAlso value.Trim.EndsWith("""") Then
				' starts AndAlso ends with quotes, dont split include quotes
				values.Add(value.Trim.Substring(1, value.Trim.Length - 2))
				qop = DataqueryOps._Equals
			ElseIf value.Trim.StartsWith("%") Then
				values.Add(value.Substring(1, value.Length - 1))
				qop = DataqueryOps.EndsWith
			ElseIf value.Trim.EndsWith("%") Then
				values.Add(value.Substring(0, value.Length - 1))
				qop = DataqueryOps.StartsWith
			Else
				values = value.Split(CChar(" ")).ToList
			End If
			For Each v As String In values
				' Name_TX opens the bracket with _Or, Style_TX continues it with _Or, and Desc_TX
				' closes it with _And. Changing the order of these three would move the brackets.
				Dim Crit1 As DataQueryCriteria = DataQuery.NewQueryCriteria
				Crit1.colname = "Name_TX"
				Crit1.value = v
				Crit1.op = qop
				Crit1.StartParen = True
				Crit1.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
				Dim Crit2 As DataQueryCriteria = DataQuery.NewQueryCriteria
				Crit2.colname = "Style_TX"
				Crit2.value = v
				Crit2.op = qop
				' The middle criterion has neither StartParen nor EndParen, so it sits inside the
				' group opened on Name_TX.
				Crit2.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
				Dim Crit3 As DataQueryCriteria = DataQuery.NewQueryCriteria
				Crit3.colname = "Desc_TX"
				Crit3.value = v
				Crit3.op = qop
				Crit3.EndParen = True
				' _And on the closing Desc_TX criterion links this term's group to the next term's
				' group, or to later filters when this is the last term.
				Crit3.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
			Next
		End If
	End Sub

	''' <summary>
	''' Builds an Item_ID IN list from the numeric entries of idList and writes the ids as text into
	''' NamedSubQuery instead of a select statement. Example: the entries 12, abc and 7 give the
	''' text 12, 7, because abc fails IsNumeric. An empty list adds nothing, but a non-empty list
	''' with no numeric entries still adds a criterion. idList must not be Nothing, because Count is
	''' read before any check.
	''' </summary>
	Public Sub SetWhere_Item_ID_In_List(idList As List(Of String))
		If idList.Count > 0 Then
			'Item_ID In (list)
			Dim Crit1 As DataQueryCriteria = DataQuery.NewQueryCriteria
			Crit1.colname = "Item_ID"
			Crit1.op = DataqueryOps.InQuery
			Dim idbuf As String = String.Empty
			For Each v As String In idList
				' Entries that fail IsNumeric are skipped silently, so the result does not show
				' the caller how many ids were dropped.
				If IsNumeric(v) Then
					' A separator is written only before the second and later ids that are kept,
					' so the text never begins or ends with a comma.
					If idbuf <> String.Empty Then
						idbuf = idbuf & ", "
					End If
					' Converting with CDec and then ToString with the invariant culture always
					' writes the decimal separator as a period, whatever the current culture.
					' Duplicate ids are kept as given.
					idbuf = idbuf & CDec(v).ToString(System.Globalization.CultureInfo.InvariantCulture)
				End If
			Next
			' The id text goes into NamedSubQuery under the NamedSubQueryIN operator. If every
			' entry was rejected, idbuf becomes NULL, so Item_ID In (NULL) matches no row.
			If idbuf = String.Empty Then idbuf = "NULL"
			Crit1.NamedSubQuery = idbuf
			' _And links this criterion to whichever criterion follows, the same way the closing
			' members of the bracketed groups are set.
			Crit1.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
		End If
	End Sub

	''' <summary>
	''' Adds Item_ID = value as a Decimal only when the value is numeric and not zero. Examples: 15
	''' adds 15; 0 and 0.00 add nothing because CDbl gives 0; abc fails IsNumeric and adds nothing.
	''' </summary>
	Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			' Zero is treated as no selection, so this method cannot request an equality filter on
			' 0. CDbl is used for the zero test, while CDec supplies the value that is stored.
			If CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Unlike the Equals form, this accepts zero, and it passes the original string rather than a
	''' converted Decimal to AddCriteria under the type name Decimal. Example: 0 adds a GreaterThan
	''' criterion with the value 0.
	''' </summary>
	Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' Takes no input; String.Empty fills the value argument, and Decimal is kept as the type name
	''' used by the other Item_ID filters.
	''' </summary>
	Public Sub SetWhere_Item_ID_IsNull()
		m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' The value is tested in trimmed form but passed untrimmed, so '  Soap ' is compared together
	''' with its spaces. Equals is called here without the trailing True that the EqualsNoCase form
	''' passes.
	''' </summary>
	Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Contains with the trailing True flag. The raw value is passed, so a % typed by the user is
	''' not read as a marker here, unlike in the search methods.
	''' </summary>
	Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
		' basic ContainsText query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' StartsWith with the True flag; leading spaces in the value are kept, because only the blank
	''' test trims.
	''' </summary>
	Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
		' basic StartsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' EndsWith with the True flag; the value is passed exactly as received once it is known not to
	''' be blank.
	''' </summary>
	Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
		' basic EndsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Same operator as SetWhere_Name_TX_Equals; the only difference is the trailing True passed to
	''' AddCriteria.
	''' </summary>
	Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
		' basic EqualTo query NOT case sensitive type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Maps QueryOption to an operator: C gives Contains, E or an empty string gives Equals, SW
	''' gives StartsWith, EW gives EndsWith, and ENC gives Equals with the True flag. Any other
	''' code, such as X, adds nothing. Under the VB = operator, a QueryOption of Nothing compares
	''' equal to String.Empty, so it also gets plain Equals.
	''' </summary>
	Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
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
	''' Adds an IsNull test on Name_TX, with String.Empty in the value slot; no input is read.
	''' </summary>
	Public Sub SetWhere_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Desc_TX equality without the case flag; blank or Nothing input is ignored, and any other
	''' text is passed through unchanged.
	''' </summary>
	Public Sub SetWhere_Desc_TX_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Contains on Desc_TX with the True flag; the text is passed through as received, with no
	''' splitting into terms as SetWhere_NameStyleDescription_Contains does.
	''' </summary>
	Public Sub SetWhere_Desc_TX_Contains(ByVal value As String)
		' basic ContainsText query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Desc_TX_StartsWith(ByVal value As String)
		' basic StartsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Desc_TX_EndsWith(ByVal value As String)
		' basic EndsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' The case-flagged equality on Desc_TX; callers that need the flag must use this method or
	''' option ENC, because option E passes none.
	''' </summary>
	Public Sub SetWhere_Desc_TX_EqualsNoCase(ByVal value As String)
		' basic EqualTo query NOT case sensitive type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Uses the same option table as SetWhere_Name_TX. SW with Choc adds a Desc_TX StartsWith Choc
	''' criterion with the True flag, and an unrecognised code such as BW adds nothing.
	''' </summary>
	Public Sub SetWhere_Desc_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Null test on Desc_TX; it takes no argument and always adds exactly one criterion.
	''' </summary>
	Public Sub SetWhere_Desc_TX_IsNull()
		m_DataQuery.AddCriteria("Desc_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Style_TX equality on the untrimmed value; it adds a single criterion, whereas
	''' SetWhere_Style_Search can add several from one string.
	''' </summary>
	Public Sub SetWhere_Style_TX_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Adds a single Contains test on the whole string, so red shirt is searched as one phrase.
	''' SetWhere_Style_Search would split it into two terms.
	''' </summary>
	Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
		' basic ContainsText query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
		' basic StartsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
		' basic EndsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
		' basic EqualTo query NOT case sensitive type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Option dispatch for Style_TX with the same codes as the other option methods; an empty
	''' QueryOption gives Equals without the case flag.
	''' </summary>
	Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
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

	''' <summary>
	''' Adds an IsNull criterion on Style_TX with String.Empty as its value and String as its type
	''' name.
	''' </summary>
	Public Sub SetWhere_Style_TX_IsNull()
		m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Size_TX equality; a value such as ' 10 ' passes the blank test and is compared with its
	''' spaces.
	''' </summary>
	Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Contains on Size_TX with the True flag; a short value such as 1 can match inside longer
	''' sizes because no word boundary is applied here.
	''' </summary>
	Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
		' basic ContainsText query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
		' basic StartsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
		' basic EndsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
		' basic EqualTo query NOT case sensitive type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Same option table: C, E or empty, SW, EW and ENC, each mapped to the operator and flag used
	''' by the matching single-purpose Size_TX method.
	''' </summary>
	Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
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

	''' <summary>
	''' Null test for Size_TX; it needs no value and is added every time it is called.
	''' </summary>
	Public Sub SetWhere_Size_TX_IsNull()
		m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Color_ID equality accepts numeric text only and drops zero. Example: 3 adds Color_ID = 3,
	''' while 0 or a blank value leaves colour unfiltered.
	''' </summary>
	Public Sub SetWhere_Color_ID_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Color_ID", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' GreaterThan on Color_ID keeps the caller's string as the value; IsNumeric is the only check,
	''' so a negative value such as -1 is accepted.
	''' </summary>
	Public Sub SetWhere_Color_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Color_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' Adds an IsNull test on Color_ID under the Decimal type name.
	''' </summary>
	Public Sub SetWhere_Color_ID_IsNull()
		m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Mfg_ID equality follows the same numeric rule: non-numeric or zero input adds nothing, and
	''' other values are converted with CDec before being added.
	''' </summary>
	Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Strict greater-than on Mfg_ID, with no zero exclusion, so 0 selects every row whose Mfg_ID
	''' is above zero.
	''' </summary>
	Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' Null test on Mfg_ID; there is no input to validate.
	''' </summary>
	Public Sub SetWhere_Mfg_ID_IsNull()
		m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Ref_Item_CD is treated as text here, not as a number, so a value such as 0012 keeps its
	''' leading zeros.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Contains on Ref_Item_CD with the True flag; the text is passed through whole.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_Contains(ByVal value As String)
		' basic ContainsText query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Ref_Item_CD_StartsWith(ByVal value As String)
		' basic StartsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Ref_Item_CD_EndsWith(ByVal value As String)
		' basic EndsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Ref_Item_CD_EqualsNoCase(ByVal value As String)
		' basic EqualTo query NOT case sensitive type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Ref_Item_CD option dispatch; EW with 34 adds an EndsWith criterion with the True flag, and
	''' an option of E or an empty string adds plain Equals.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' IsNull filter on Ref_Item_CD with an empty string as the value.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_IsNull()
		m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Equality on Image_Url_TX compares the whole stored text, so a value differing only in a
	''' trailing slash does not match.
	''' </summary>
	Public Sub SetWhere_Image_Url_TX_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Contains on Image_Url_TX with the True flag; characters such as / or . in the value are
	''' passed through unchanged.
	''' </summary>
	Public Sub SetWhere_Image_Url_TX_Contains(ByVal value As String)
		' basic ContainsText query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Image_Url_TX_StartsWith(ByVal value As String)
		' basic StartsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Image_Url_TX_EndsWith(ByVal value As String)
		' basic EndsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Image_Url_TX_EqualsNoCase(ByVal value As String)
		' basic EqualTo query NOT case sensitive type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Option dispatch for Image_Url_TX; SW with a path prefix gives StartsWith with the True flag.
	''' </summary>
	Public Sub SetWhere_Image_Url_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Selects rows whose Image_Url_TX is null; the value argument is String.Empty.
	''' </summary>
	Public Sub SetWhere_Image_Url_TX_IsNull()
		m_DataQuery.AddCriteria("Image_Url_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Although Tax_YN is named like a flag, any non-blank text is accepted; Yes is passed as Yes,
	''' not shortened to Y.
	''' </summary>
	Public Sub SetWhere_Tax_YN_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Contains on Tax_YN with the True flag, using the whole value as received.
	''' </summary>
	Public Sub SetWhere_Tax_YN_Contains(ByVal value As String)
		' basic ContainsText query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Tax_YN_StartsWith(ByVal value As String)
		' basic StartsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Tax_YN_EndsWith(ByVal value As String)
		' basic EndsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Tax_YN_EqualsNoCase(ByVal value As String)
		' basic EqualTo query NOT case sensitive type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Tax_YN option dispatch; only the five codes shown add a criterion, and a value of Nothing or
	''' spaces adds nothing, whatever the option.
	''' </summary>
	Public Sub SetWhere_Tax_YN(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Null test on Tax_YN with String.Empty and the String type name.
	''' </summary>
	Public Sub SetWhere_Tax_YN_IsNull()
		m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Fract_YN equality; the value is passed as received after the blank check, and is not
	''' validated as Y or N.
	''' </summary>
	Public Sub SetWhere_Fract_YN_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Fract_YN_Contains(ByVal value As String)
		' basic ContainsText query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Fract_YN_StartsWith(ByVal value As String)
		' basic StartsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Fract_YN_EndsWith(ByVal value As String)
		' basic EndsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Fract_YN_EqualsNoCase(ByVal value As String)
		' basic EqualTo query NOT case sensitive type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Fract_YN option dispatch; E and ENC both produce Equals, and differ only in the trailing
	''' True flag.
	''' </summary>
	Public Sub SetWhere_Fract_YN(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Adds Fract_YN IsNull; this is the only Fract_YN filter that takes no argument.
	''' </summary>
	Public Sub SetWhere_Fract_YN_IsNull()
		m_DataQuery.AddCriteria("Fract_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Equality on Prompt_For_Price_YN, passed without the case flag; use the NoCase form to have
	''' the flag set.
	''' </summary>
	Public Sub SetWhere_Prompt_For_Price_YN_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Contains on Prompt_For_Price_YN with the True flag, on the untrimmed text.
	''' </summary>
	Public Sub SetWhere_Prompt_For_Price_YN_Contains(ByVal value As String)
		' basic ContainsText query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Prompt_For_Price_YN_StartsWith(ByVal value As String)
		' basic StartsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Prompt_For_Price_YN_EndsWith(ByVal value As String)
		' basic EndsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Prompt_For_Price_YN_EqualsNoCase(ByVal value As String)
		' basic EqualTo query NOT case sensitive type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Prompt_For_Price_YN option dispatch with the same code table; an empty option string falls
	''' to plain Equals.
	''' </summary>
	Public Sub SetWhere_Prompt_For_Price_YN(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' IsNull filter on Prompt_For_Price_YN.
	''' </summary>
	Public Sub SetWhere_Prompt_For_Price_YN_IsNull()
		m_DataQuery.AddCriteria("Prompt_For_Price_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' POS_Discountable_YN equality on the untrimmed, non-blank value.
	''' </summary>
	Public Sub SetWhere_POS_Discountable_YN_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_POS_Discountable_YN_Contains(ByVal value As String)
		' basic ContainsText query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_POS_Discountable_YN_StartsWith(ByVal value As String)
		' basic StartsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_POS_Discountable_YN_EndsWith(ByVal value As String)
		' basic EndsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_POS_Discountable_YN_EqualsNoCase(ByVal value As String)
		' basic EqualTo query NOT case sensitive type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Option dispatch for POS_Discountable_YN; SW with Y adds a StartsWith criterion with the True
	''' flag, and an unknown code adds nothing.
	''' </summary>
	Public Sub SetWhere_POS_Discountable_YN(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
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
	''' Null test on POS_Discountable_YN; it adds one criterion for each call.
	''' </summary>
	Public Sub SetWhere_POS_Discountable_YN_IsNull()
		m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Variable_Weight_YN equality; text that is only spaces fails the trimmed blank check and adds
	''' nothing.
	''' </summary>
	Public Sub SetWhere_Variable_Weight_YN_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Variable_Weight_YN_Contains(ByVal value As String)
		' basic ContainsText query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Variable_Weight_YN_StartsWith(ByVal value As String)
		' basic StartsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Variable_Weight_YN_EndsWith(ByVal value As String)
		' basic EndsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Variable_Weight_YN_EqualsNoCase(ByVal value As String)
		' basic EqualTo query NOT case sensitive type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Variable_Weight_YN option dispatch; C with Y adds Contains with the True flag.
	''' </summary>
	Public Sub SetWhere_Variable_Weight_YN(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' IsNull test on Variable_Weight_YN with String.Empty as its value.
	''' </summary>
	Public Sub SetWhere_Variable_Weight_YN_IsNull()
		m_DataQuery.AddCriteria("Variable_Weight_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Food_Stamps_YN equality without the case flag, applied to the value as received.
	''' </summary>
	Public Sub SetWhere_Food_Stamps_YN_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Food_Stamps_YN_Contains(ByVal value As String)
		' basic ContainsText query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Food_Stamps_YN_StartsWith(ByVal value As String)
		' basic StartsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Food_Stamps_YN_EndsWith(ByVal value As String)
		' basic EndsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Food_Stamps_YN_EqualsNoCase(ByVal value As String)
		' basic EqualTo query NOT case sensitive type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Food_Stamps_YN option dispatch; option E or an empty option gives plain Equals, and ENC
	''' gives flagged Equals.
	''' </summary>
	Public Sub SetWhere_Food_Stamps_YN(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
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
	''' Selects rows with a null Food_Stamps_YN.
	''' </summary>
	Public Sub SetWhere_Food_Stamps_YN_IsNull()
		m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Rain_Check_YN equality; blank input is ignored, so a caller cannot filter for an empty
	''' string through this method.
	''' </summary>
	Public Sub SetWhere_Rain_Check_YN_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Rain_Check_YN_Contains(ByVal value As String)
		' basic ContainsText query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Rain_Check_YN_StartsWith(ByVal value As String)
		' basic StartsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Rain_Check_YN_EndsWith(ByVal value As String)
		' basic EndsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Rain_Check_YN_EqualsNoCase(ByVal value As String)
		' basic EqualTo query NOT case sensitive type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Option dispatch for Rain_Check_YN, with the same five codes and silent rejection of any
	''' other code.
	''' </summary>
	Public Sub SetWhere_Rain_Check_YN(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Null test on Rain_Check_YN.
	''' </summary>
	Public Sub SetWhere_Rain_Check_YN_IsNull()
		m_DataQuery.AddCriteria("Rain_Check_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Creat_BY equality compares the full text, so a shorter name fragment needs the Contains or
	''' StartsWith form.
	''' </summary>
	Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Contains on Creat_BY with the True flag; the fragment is passed through whole and is not
	''' split on spaces.
	''' </summary>
	Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
		' basic ContainsText query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
		' basic StartsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
		' basic EndsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
		' basic EqualTo query NOT case sensitive type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Creat_BY option dispatch; SW with a name prefix adds StartsWith with the True flag.
	''' </summary>
	Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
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

	''' <summary>
	''' Adds Creat_BY IsNull for rows that have no creator value.
	''' </summary>
	Public Sub SetWhere_Creat_BY_IsNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds Creat_DT = value after CDate conversion, without TruncDate, unlike
	''' SetWhere_Creat_DT_DateTrunc. IsDate and CDate both read the text under the current culture,
	''' so the same text can parse differently under other date settings.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
			m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Two-argument form; it forwards to the three-argument overload with TruncDateField set to
	''' True.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		SetWhere_Creat_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' When both bounds parse, adds a Between criterion from StartValue to EndValue. When only
	''' StartValue parses, it falls back to an equality test on that date. An empty StartValue adds
	''' nothing, even if EndValue is set. TruncDateField is copied into the criterion in both
	''' branches, and the bounds are not reordered, so an end earlier than the start is passed as
	''' given.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, TruncDateField As Boolean)
		' basic Range query type setup
		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				' Created through m_DataQuery.NewQueryCriteria and configured in place without an
				' AddCriteria call, like the other NewQueryCriteria results here.
				Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
				crit.colname = "Creat_DT"
				crit.value = CDate(StartValue)
				crit.Endvalue = CDate(EndValue)
				crit.op = DataqueryOps.Between
				crit.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
				' An EndValue that is Nothing, empty or unparseable arrives here, which turns the
				' range into a single-date match; DataType is set only in this branch.
				Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
				crit.colname = "Creat_DT"
				crit.value = CDate(StartValue)
				crit.op = DataqueryOps._Equals
				crit.TruncDate = TruncDateField
				crit.DataType = "DateTime"
			End If
		End If
	End Sub

	''' <summary>
	''' Equality on Creat_DT with TruncDate forced to True. This is the same criterion the range
	''' method builds when only a start date parses and TruncDateField is True.
	''' </summary>
	Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
		' basic DateTrunc query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
			Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
			crit.colname = "Creat_DT"
			crit.value = CDate(value)
			crit.op = DataqueryOps._Equals
			crit.TruncDate = True
			crit.DataType = "DateTime"
		End If
	End Sub

	''' <summary>
	''' The parameter is typed as DateTime, so there is no parsing or blank check here, and every
	''' call adds a criterion.
	''' </summary>
	Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' Null test on Creat_DT, using the DateTime type name and an empty value.
	''' </summary>
	Public Sub SetWhere_Creat_DT_IsNull()
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Mod_BY equality on the untrimmed value, passed without the case flag.
	''' </summary>
	Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Contains on Mod_BY with the True flag.
	''' </summary>
	Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
		' basic ContainsText query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
		' basic StartsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
		' basic EndsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
		' basic EqualTo query NOT case sensitive type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Mod_BY option dispatch; EW adds EndsWith with the True flag, and an empty option string
	''' gives plain Equals.
	''' </summary>
	Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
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

	''' <summary>
	''' IsNull filter on Mod_BY.
	''' </summary>
	Public Sub SetWhere_Mod_BY_IsNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Exact Mod_DT match after CDate conversion, with no truncation flag set; input that IsDate
	''' rejects adds nothing.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
			m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Defaults TruncDateField to True for the Mod_DT range.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		SetWhere_Mod_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' Same logic as the Creat_DT range, applied to Mod_DT: Between when both bounds parse, a
	''' single-date Equals when only the start parses, and nothing when the start is blank.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, TruncDateField As Boolean)
		' basic Range query type setup
		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
				crit.colname = "Mod_DT"
				crit.value = CDate(StartValue)
				crit.Endvalue = CDate(EndValue)
				crit.op = DataqueryOps.Between
				crit.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
				' This is the fallback when EndValue does not parse; it matches the start date
				' alone and sets DataType to DateTime.
				Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
				crit.colname = "Mod_DT"
				crit.value = CDate(StartValue)
				crit.op = DataqueryOps._Equals
				crit.TruncDate = TruncDateField
				crit.DataType = "DateTime"
			End If
		End If
	End Sub

	''' <summary>
	''' Mod_DT equality with TruncDate always True, whatever the caller wants.
	''' </summary>
	Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
		' basic DateTrunc query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
			Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
			crit.colname = "Mod_DT"
			crit.value = CDate(value)
			crit.op = DataqueryOps._Equals
			crit.TruncDate = True
			crit.DataType = "DateTime"
		End If
	End Sub

	''' <summary>
	''' Adds Mod_DT GreaterThan the given DateTime without validation, because the parameter is
	''' already typed.
	''' </summary>
	Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' Null test on Mod_DT with the DateTime type name.
	''' </summary>
	Public Sub SetWhere_Mod_DT_IsNull()
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Activ_YN equality on the main query's own column. The sub-selects above compare against the
	''' literal Y themselves, and do not use this method.
	''' </summary>
	Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Contains on Activ_YN with the True flag, applied to whatever text is given.
	''' </summary>
	Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
		' basic ContainsText query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
		' basic StartsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
		' basic EndsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
		' basic EqualTo query NOT case sensitive type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Activ_YN option dispatch; E with Y adds plain Equals on Y, and ENC with y adds Equals with
	''' the True flag.
	''' </summary>
	Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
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
	''' IsNull filter on Activ_YN.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IsNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Compares UPC_TX on the queried rows directly, whereas
	''' SetWhere_SKUorUPCorVendorPartNum_Contains reaches UPC_TX through a sub-select on UPC.
	''' </summary>
	Public Sub SetWhere_UPC_TX_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' A single Contains on UPC_TX with the True flag; quotes or percent signs in the value are not
	''' interpreted, unlike in the combined search.
	''' </summary>
	Public Sub SetWhere_UPC_TX_Contains(ByVal value As String)
		' basic ContainsText query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_UPC_TX_StartsWith(ByVal value As String)
		' basic StartsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_UPC_TX_EndsWith(ByVal value As String)
		' basic EndsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_UPC_TX_EqualsNoCase(ByVal value As String)
		' basic EqualTo query NOT case sensitive type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' UPC_TX option dispatch; SW with a code prefix adds StartsWith with the True flag.
	''' </summary>
	Public Sub SetWhere_UPC_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Null test on UPC_TX.
	''' </summary>
	Public Sub SetWhere_UPC_TX_IsNull()
		m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Amnt_NR equality; negative numbers pass IsNumeric, so -1 adds Amnt_NR = -1, while 0 adds
	''' nothing.
	''' </summary>
	Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Amnt_NR GreaterThan passes the raw numeric string; 0 is allowed here even though Equals
	''' drops it.
	''' </summary>
	Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' IsNull test on Amnt_NR under the Decimal type name.
	''' </summary>
	Public Sub SetWhere_Amnt_NR_IsNull()
		m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Equality on the text column Color, which is separate from the numeric Color_ID filters
	''' above.
	''' </summary>
	Public Sub SetWhere_Color_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Contains on Color with the True flag.
	''' </summary>
	Public Sub SetWhere_Color_Contains(ByVal value As String)
		' basic ContainsText query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Color_StartsWith(ByVal value As String)
		' basic StartsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Color_EndsWith(ByVal value As String)
		' basic EndsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Color_EqualsNoCase(ByVal value As String)
		' basic EqualTo query NOT case sensitive type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Color option dispatch, with the same five codes; any other code adds nothing.
	''' </summary>
	Public Sub SetWhere_Color(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Selects rows whose Color is null.
	''' </summary>
	Public Sub SetWhere_Color_IsNull()
		m_DataQuery.AddCriteria("Color", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' ItemType equality on the untrimmed text.
	''' </summary>
	Public Sub SetWhere_ItemType_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Contains on ItemType with the True flag.
	''' </summary>
	Public Sub SetWhere_ItemType_Contains(ByVal value As String)
		' basic ContainsText query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_ItemType_StartsWith(ByVal value As String)
		' basic StartsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_ItemType_EndsWith(ByVal value As String)
		' basic EndsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_ItemType_EqualsNoCase(ByVal value As String)
		' basic EqualTo query NOT case sensitive type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' ItemType option dispatch; C adds Contains, and EW adds EndsWith, both with the True flag.
	''' </summary>
	Public Sub SetWhere_ItemType(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' IsNull test on ItemType.
	''' </summary>
	Public Sub SetWhere_ItemType_IsNull()
		m_DataQuery.AddCriteria("ItemType", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Custom equality without the case flag.
	''' </summary>
	Public Sub SetWhere_Custom_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Contains on Custom with the True flag, using the whole string.
	''' </summary>
	Public Sub SetWhere_Custom_Contains(ByVal value As String)
		' basic ContainsText query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Custom_StartsWith(ByVal value As String)
		' basic StartsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Custom_EndsWith(ByVal value As String)
		' basic EndsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Custom_EqualsNoCase(ByVal value As String)
		' basic EqualTo query NOT case sensitive type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Custom option dispatch; an option of E or an empty string gives plain Equals.
	''' </summary>
	Public Sub SetWhere_Custom(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Null test on Custom.
	''' </summary>
	Public Sub SetWhere_Custom_IsNull()
		m_DataQuery.AddCriteria("Custom", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Ref_Custom_ID equality: numeric, non-zero input only, converted with CDec before it is
	''' added.
	''' </summary>
	Public Sub SetWhere_Ref_Custom_ID_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Ref_Custom_ID", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Ref_Custom_ID GreaterThan, with IsNumeric as the only check; the original text is passed.
	''' </summary>
	Public Sub SetWhere_Ref_Custom_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Ref_Custom_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' IsNull test on Ref_Custom_ID.
	''' </summary>
	Public Sub SetWhere_Ref_Custom_ID_IsNull()
		m_DataQuery.AddCriteria("Ref_Custom_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Ref_Unit_CD is handled as a Decimal, although Ref_Item_CD above is handled as text. Here 0
	''' adds nothing, and 2 adds Ref_Unit_CD = 2.
	''' </summary>
	Public Sub SetWhere_Ref_Unit_CD_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Ref_Unit_CD", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Ref_Unit_CD GreaterThan on the raw numeric string.
	''' </summary>
	Public Sub SetWhere_Ref_Unit_CD_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' Null test on Ref_Unit_CD.
	''' </summary>
	Public Sub SetWhere_Ref_Unit_CD_IsNull()
		m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Unit_Name_TX equality on the untrimmed value.
	''' </summary>
	Public Sub SetWhere_Unit_Name_TX_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Contains on Unit_Name_TX with the True flag.
	''' </summary>
	Public Sub SetWhere_Unit_Name_TX_Contains(ByVal value As String)
		' basic ContainsText query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Unit_Name_TX_StartsWith(ByVal value As String)
		' basic StartsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Unit_Name_TX_EndsWith(ByVal value As String)
		' basic EndsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Unit_Name_TX_EqualsNoCase(ByVal value As String)
		' basic EqualTo query NOT case sensitive type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Unit_Name_TX option dispatch with the same code table as the other text columns.
	''' </summary>
	Public Sub SetWhere_Unit_Name_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' IsNull filter on Unit_Name_TX.
	''' </summary>
	Public Sub SetWhere_Unit_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Deposit_Item_ID equality; because zero is skipped, 0 cannot be used here to find rows
	''' without a deposit item. The IsNull form tests for null instead.
	''' </summary>
	Public Sub SetWhere_Deposit_Item_ID_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Deposit_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Deposit_Item_ID GreaterThan; 0 selects the rows whose value is above zero.
	''' </summary>
	Public Sub SetWhere_Deposit_Item_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Deposit_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' Null test on Deposit_Item_ID.
	''' </summary>
	Public Sub SetWhere_Deposit_Item_ID_IsNull()
		m_DataQuery.AddCriteria("Deposit_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Tax1_ID equality with the shared numeric rule: numeric and non-zero only.
	''' </summary>
	Public Sub SetWhere_Tax1_ID_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Tax1_ID", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Tax1_ID GreaterThan on the raw string.
	''' </summary>
	Public Sub SetWhere_Tax1_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Tax1_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' IsNull on Tax1_ID.
	''' </summary>
	Public Sub SetWhere_Tax1_ID_IsNull()
		m_DataQuery.AddCriteria("Tax1_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Tax2_ID equality; 5 adds Tax2_ID = 5, and 0 is ignored.
	''' </summary>
	Public Sub SetWhere_Tax2_ID_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Tax2_ID", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Tax2_ID GreaterThan with no zero exclusion.
	''' </summary>
	Public Sub SetWhere_Tax2_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Tax2_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' IsNull on Tax2_ID.
	''' </summary>
	Public Sub SetWhere_Tax2_ID_IsNull()
		m_DataQuery.AddCriteria("Tax2_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Tax3_ID equality, using the same numeric and non-zero rule as the other two tax ids.
	''' </summary>
	Public Sub SetWhere_Tax3_ID_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Tax3_ID", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Tax3_ID GreaterThan on the caller's text.
	''' </summary>
	Public Sub SetWhere_Tax3_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Tax3_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' IsNull on Tax3_ID.
	''' </summary>
	Public Sub SetWhere_Tax3_ID_IsNull()
		m_DataQuery.AddCriteria("Tax3_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' VendorPartNo equality on the queried rows directly, unlike the sub-select on the
	''' VendorPartNo table that the combined search uses.
	''' </summary>
	Public Sub SetWhere_VendorPartNo_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' A single Contains on VendorPartNo with the True flag; spaces in the value are not split into
	''' terms here.
	''' </summary>
	Public Sub SetWhere_VendorPartNo_Contains(ByVal value As String)
		' basic ContainsText query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_VendorPartNo_StartsWith(ByVal value As String)
		' basic StartsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_VendorPartNo_EndsWith(ByVal value As String)
		' basic EndsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_VendorPartNo_EqualsNoCase(ByVal value As String)
		' basic EqualTo query NOT case sensitive type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' VendorPartNo option dispatch; SW with AB adds StartsWith AB with the True flag.
	''' </summary>
	Public Sub SetWhere_VendorPartNo(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Null test on VendorPartNo.
	''' </summary>
	Public Sub SetWhere_VendorPartNo_IsNull()
		m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Vendor_ID equality drops zero, unlike SetWhere_Item_ID_IN_DefaultVendorPartNo, which uses
	''' whatever vendor number it is given.
	''' </summary>
	Public Sub SetWhere_Vendor_ID_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Vendor_ID GreaterThan on the raw string; 0 is accepted.
	''' </summary>
	Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' IsNull on Vendor_ID.
	''' </summary>
	Public Sub SetWhere_Vendor_ID_IsNull()
		m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Min_Qty_NR equality; a fractional value such as 2.5 passes and is stored as 2.5 through
	''' CDec.
	''' </summary>
	Public Sub SetWhere_Min_Qty_NR_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Min_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Min_Qty_NR GreaterThan; the caller's text is passed under the Decimal type name.
	''' </summary>
	Public Sub SetWhere_Min_Qty_NR_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Min_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' Null test on Min_Qty_NR.
	''' </summary>
	Public Sub SetWhere_Min_Qty_NR_IsNull()
		m_DataQuery.AddCriteria("Min_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Order_Qty_NR equality, numeric and non-zero only; 0.0 adds nothing.
	''' </summary>
	Public Sub SetWhere_Order_Qty_NR_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Order_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Order_Qty_NR GreaterThan, with IsNumeric as the only check.
	''' </summary>
	Public Sub SetWhere_Order_Qty_NR_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Order_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' IsNull on Order_Qty_NR.
	''' </summary>
	Public Sub SetWhere_Order_Qty_NR_IsNull()
		m_DataQuery.AddCriteria("Order_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Part_ID equality under the shared numeric rule.
	''' </summary>
	Public Sub SetWhere_Part_ID_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Part_ID", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Part_ID GreaterThan on the raw numeric string.
	''' </summary>
	Public Sub SetWhere_Part_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Part_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' IsNull on Part_ID.
	''' </summary>
	Public Sub SetWhere_Part_ID_IsNull()
		m_DataQuery.AddCriteria("Part_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Order_YN equality on the value as received, without the case flag.
	''' </summary>
	Public Sub SetWhere_Order_YN_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Contains on Order_YN with the True flag.
	''' </summary>
	Public Sub SetWhere_Order_YN_Contains(ByVal value As String)
		' basic ContainsText query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Order_YN_StartsWith(ByVal value As String)
		' basic StartsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Order_YN_EndsWith(ByVal value As String)
		' basic EndsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Order_YN_EqualsNoCase(ByVal value As String)
		' basic EqualTo query NOT case sensitive type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Order_YN option dispatch; ENC with y adds Equals with the True flag.
	''' </summary>
	Public Sub SetWhere_Order_YN(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Null test on Order_YN.
	''' </summary>
	Public Sub SetWhere_Order_YN_IsNull()
		m_DataQuery.AddCriteria("Order_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Order_Item_ID equality; zero and non-numeric input add nothing.
	''' </summary>
	Public Sub SetWhere_Order_Item_ID_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Order_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Order_Item_ID GreaterThan on the raw string.
	''' </summary>
	Public Sub SetWhere_Order_Item_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Order_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' IsNull on Order_Item_ID.
	''' </summary>
	Public Sub SetWhere_Order_Item_ID_IsNull()
		m_DataQuery.AddCriteria("Order_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Category_ID equality; 7 adds Category_ID = 7, and 0 leaves the category unfiltered.
	''' </summary>
	Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Category_ID GreaterThan, with 0 allowed.
	''' </summary>
	Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' IsNull on Category_ID.
	''' </summary>
	Public Sub SetWhere_Category_ID_IsNull()
		m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Sub_Category_ID equality under the shared numeric and non-zero rule.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Sub_Category_ID GreaterThan on the caller's text.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' IsNull on Sub_Category_ID.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_IsNull()
		m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Dept_ID equality; it is separate from the Dept_Num_ID filters further down.
	''' </summary>
	Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Dept_ID GreaterThan on the raw numeric string.
	''' </summary>
	Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' IsNull on Dept_ID.
	''' </summary>
	Public Sub SetWhere_Dept_ID_IsNull()
		m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Mfg_Type_CD is handled as a Decimal; non-numeric codes fail IsNumeric and add nothing.
	''' </summary>
	Public Sub SetWhere_Mfg_Type_CD_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Mfg_Type_CD", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Mfg_Type_CD GreaterThan on the caller's text.
	''' </summary>
	Public Sub SetWhere_Mfg_Type_CD_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Mfg_Type_CD", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' IsNull on Mfg_Type_CD.
	''' </summary>
	Public Sub SetWhere_Mfg_Type_CD_IsNull()
		m_DataQuery.AddCriteria("Mfg_Type_CD", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' NewCost equality; a cost of 0 cannot be requested here, because zero is treated as no input.
	''' </summary>
	Public Sub SetWhere_NewCost_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("NewCost", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' NewCost GreaterThan with 0 still adds a criterion, so positive values can be selected even
	''' though the Equals form ignores zero.
	''' </summary>
	Public Sub SetWhere_NewCost_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("NewCost", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' IsNull on NewCost.
	''' </summary>
	Public Sub SetWhere_NewCost_IsNull()
		m_DataQuery.AddCriteria("NewCost", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Cost_NR equality; 1.99 adds Cost_NR = 1.99 through CDec, which keeps the decimal digits.
	''' </summary>
	Public Sub SetWhere_Cost_NR_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Cost_NR GreaterThan on the raw string, without zero exclusion.
	''' </summary>
	Public Sub SetWhere_Cost_NR_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' IsNull on Cost_NR.
	''' </summary>
	Public Sub SetWhere_Cost_NR_IsNull()
		m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Exact Cost_Start_Time_DT match with no truncation, so the time of day in the stored value
	''' counts, as far as the criterion compares it.
	''' </summary>
	Public Sub SetWhere_Cost_Start_Time_DT_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
			m_DataQuery.AddCriteria("Cost_Start_Time_DT", CDate(value), "DateTime", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Defaults TruncDateField to True for the Cost_Start_Time_DT range.
	''' </summary>
	Public Sub SetWhere_Cost_Start_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		SetWhere_Cost_Start_Time_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' Uses the same range rules as the Creat_DT and Mod_DT ranges, applied to Cost_Start_Time_DT:
	''' Between when both bounds parse, a start-only Equals otherwise, and nothing when StartValue
	''' is blank.
	''' </summary>
	Public Sub SetWhere_Cost_Start_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String, TruncDateField As Boolean)
		' basic Range query type setup
		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
				crit.colname = "Cost_Start_Time_DT"
				crit.value = CDate(StartValue)
				crit.Endvalue = CDate(EndValue)
				crit.op = DataqueryOps.Between
				crit.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
				' Start-only fallback; an unparseable EndValue gives a single-date equality with
				' the caller's TruncDateField.
				Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
				crit.colname = "Cost_Start_Time_DT"
				crit.value = CDate(StartValue)
				crit.op = DataqueryOps._Equals
				crit.TruncDate = TruncDateField
				crit.DataType = "DateTime"
			End If
		End If
	End Sub

	''' <summary>
	''' Equality on Cost_Start_Time_DT with TruncDate forced to True.
	''' </summary>
	Public Sub SetWhere_Cost_Start_Time_DT_DateTrunc(ByVal value As String)
		' basic DateTrunc query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
			Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
			crit.colname = "Cost_Start_Time_DT"
			crit.value = CDate(value)
			crit.op = DataqueryOps._Equals
			crit.TruncDate = True
			crit.DataType = "DateTime"
		End If
	End Sub

	''' <summary>
	''' Cost_Start_Time_DT GreaterThan a typed DateTime; every call adds a criterion.
	''' </summary>
	Public Sub SetWhere_Cost_Start_Time_DT_GreaterThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Cost_Start_Time_DT", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' IsNull on Cost_Start_Time_DT under the DateTime type name.
	''' </summary>
	Public Sub SetWhere_Cost_Start_Time_DT_IsNull()
		m_DataQuery.AddCriteria("Cost_Start_Time_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Discontinued_YN equality on the untrimmed, non-blank value.
	''' </summary>
	Public Sub SetWhere_Discontinued_YN_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Contains on Discontinued_YN with the True flag.
	''' </summary>
	Public Sub SetWhere_Discontinued_YN_Contains(ByVal value As String)
		' basic ContainsText query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Discontinued_YN_StartsWith(ByVal value As String)
		' basic StartsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Discontinued_YN_EndsWith(ByVal value As String)
		' basic EndsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Discontinued_YN_EqualsNoCase(ByVal value As String)
		' basic EqualTo query NOT case sensitive type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Discontinued_YN option dispatch; only C, E, SW, EW, ENC and an empty option add a criterion.
	''' </summary>
	Public Sub SetWhere_Discontinued_YN(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Null test on Discontinued_YN.
	''' </summary>
	Public Sub SetWhere_Discontinued_YN_IsNull()
		m_DataQuery.AddCriteria("Discontinued_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Accepts one value at a time; SetWhere_Transmit_To_Scale_YA is the method that matches Y and
	''' A together in a bracketed group.
	''' </summary>
	Public Sub SetWhere_TransmitToScale_YN_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Contains on TransmitToScale_YN with the True flag.
	''' </summary>
	Public Sub SetWhere_TransmitToScale_YN_Contains(ByVal value As String)
		' basic ContainsText query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_TransmitToScale_YN_StartsWith(ByVal value As String)
		' basic StartsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_TransmitToScale_YN_EndsWith(ByVal value As String)
		' basic EndsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_TransmitToScale_YN_EqualsNoCase(ByVal value As String)
		' basic EqualTo query NOT case sensitive type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' TransmitToScale_YN option dispatch; E with A adds plain Equals on A.
	''' </summary>
	Public Sub SetWhere_TransmitToScale_YN(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' IsNull on TransmitToScale_YN.
	''' </summary>
	Public Sub SetWhere_TransmitToScale_YN_IsNull()
		m_DataQuery.AddCriteria("TransmitToScale_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' CalculateQtyFromPrice_YN equality without the case flag.
	''' </summary>
	Public Sub SetWhere_CalculateQtyFromPrice_YN_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Contains on CalculateQtyFromPrice_YN with the True flag.
	''' </summary>
	Public Sub SetWhere_CalculateQtyFromPrice_YN_Contains(ByVal value As String)
		' basic ContainsText query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_CalculateQtyFromPrice_YN_StartsWith(ByVal value As String)
		' basic StartsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_CalculateQtyFromPrice_YN_EndsWith(ByVal value As String)
		' basic EndsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_CalculateQtyFromPrice_YN_EqualsNoCase(ByVal value As String)
		' basic EqualTo query NOT case sensitive type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' CalculateQtyFromPrice_YN option dispatch, with the same code table.
	''' </summary>
	Public Sub SetWhere_CalculateQtyFromPrice_YN(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Null test on CalculateQtyFromPrice_YN.
	''' </summary>
	Public Sub SetWhere_CalculateQtyFromPrice_YN_IsNull()
		m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' SendSpecialPrices_YN equality on the value as received.
	''' </summary>
	Public Sub SetWhere_SendSpecialPrices_YN_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Contains on SendSpecialPrices_YN with the True flag.
	''' </summary>
	Public Sub SetWhere_SendSpecialPrices_YN_Contains(ByVal value As String)
		' basic ContainsText query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_SendSpecialPrices_YN_StartsWith(ByVal value As String)
		' basic StartsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_SendSpecialPrices_YN_EndsWith(ByVal value As String)
		' basic EndsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_SendSpecialPrices_YN_EqualsNoCase(ByVal value As String)
		' basic EqualTo query NOT case sensitive type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' SendSpecialPrices_YN option dispatch; an unrecognised code adds nothing.
	''' </summary>
	Public Sub SetWhere_SendSpecialPrices_YN(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' IsNull on SendSpecialPrices_YN.
	''' </summary>
	Public Sub SetWhere_SendSpecialPrices_YN_IsNull()
		m_DataQuery.AddCriteria("SendSpecialPrices_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' PLU_TX is compared as text, so 0042 and 42 are different values here.
	''' </summary>
	Public Sub SetWhere_PLU_TX_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Contains on PLU_TX with the True flag.
	''' </summary>
	Public Sub SetWhere_PLU_TX_Contains(ByVal value As String)
		' basic ContainsText query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_PLU_TX_StartsWith(ByVal value As String)
		' basic StartsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_PLU_TX_EndsWith(ByVal value As String)
		' basic EndsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_PLU_TX_EqualsNoCase(ByVal value As String)
		' basic EqualTo query NOT case sensitive type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' PLU_TX option dispatch; SW with 00 adds StartsWith 00 with the True flag.
	''' </summary>
	Public Sub SetWhere_PLU_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Null test on PLU_TX.
	''' </summary>
	Public Sub SetWhere_PLU_TX_IsNull()
		m_DataQuery.AddCriteria("PLU_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Override_Desc_YN equality without the case flag.
	''' </summary>
	Public Sub SetWhere_Override_Desc_YN_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Contains on Override_Desc_YN with the True flag.
	''' </summary>
	Public Sub SetWhere_Override_Desc_YN_Contains(ByVal value As String)
		' basic ContainsText query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Override_Desc_YN_StartsWith(ByVal value As String)
		' basic StartsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Override_Desc_YN_EndsWith(ByVal value As String)
		' basic EndsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Override_Desc_YN_EqualsNoCase(ByVal value As String)
		' basic EqualTo query NOT case sensitive type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Override_Desc_YN option dispatch with the same five codes.
	''' </summary>
	Public Sub SetWhere_Override_Desc_YN(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' IsNull on Override_Desc_YN.
	''' </summary>
	Public Sub SetWhere_Override_Desc_YN_IsNull()
		m_DataQuery.AddCriteria("Override_Desc_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Scale_Desc_TX equality; it does not search Desc_TX, which has its own filters above.
	''' </summary>
	Public Sub SetWhere_Scale_Desc_TX_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Contains on Scale_Desc_TX with the True flag, on the whole string.
	''' </summary>
	Public Sub SetWhere_Scale_Desc_TX_Contains(ByVal value As String)
		' basic ContainsText query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Scale_Desc_TX_StartsWith(ByVal value As String)
		' basic StartsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Scale_Desc_TX_EndsWith(ByVal value As String)
		' basic EndsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Scale_Desc_TX_EqualsNoCase(ByVal value As String)
		' basic EqualTo query NOT case sensitive type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Scale_Desc_TX option dispatch; EW adds EndsWith with the True flag.
	''' </summary>
	Public Sub SetWhere_Scale_Desc_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Null test on Scale_Desc_TX.
	''' </summary>
	Public Sub SetWhere_Scale_Desc_TX_IsNull()
		m_DataQuery.AddCriteria("Scale_Desc_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Wrapped_Tare_Wght_NR equality; 0.015 is stored as 0.015 through CDec, while 0 adds nothing.
	''' </summary>
	Public Sub SetWhere_Wrapped_Tare_Wght_NR_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Wrapped_Tare_Wght_NR GreaterThan on the raw string.
	''' </summary>
	Public Sub SetWhere_Wrapped_Tare_Wght_NR_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' IsNull on Wrapped_Tare_Wght_NR.
	''' </summary>
	Public Sub SetWhere_Wrapped_Tare_Wght_NR_IsNull()
		m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Unwrapped_Tare_Wght_NR equality under the shared numeric and non-zero rule.
	''' </summary>
	Public Sub SetWhere_Unwrapped_Tare_Wght_NR_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Unwrapped_Tare_Wght_NR GreaterThan; 0 selects the rows whose value is above zero.
	''' </summary>
	Public Sub SetWhere_Unwrapped_Tare_Wght_NR_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' IsNull on Unwrapped_Tare_Wght_NR.
	''' </summary>
	Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IsNull()
		m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Ingredients_TX equality compares the full text, so long values need an exact copy to match.
	''' </summary>
	Public Sub SetWhere_Ingredients_TX_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Contains on Ingredients_TX with the True flag; a phrase such as wheat flour is searched as
	''' one piece.
	''' </summary>
	Public Sub SetWhere_Ingredients_TX_Contains(ByVal value As String)
		' basic ContainsText query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Ingredients_TX_StartsWith(ByVal value As String)
		' basic StartsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Ingredients_TX_EndsWith(ByVal value As String)
		' basic EndsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Ingredients_TX_EqualsNoCase(ByVal value As String)
		' basic EqualTo query NOT case sensitive type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Ingredients_TX option dispatch with the same code table.
	''' </summary>
	Public Sub SetWhere_Ingredients_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Null test on Ingredients_TX.
	''' </summary>
	Public Sub SetWhere_Ingredients_TX_IsNull()
		m_DataQuery.AddCriteria("Ingredients_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Ingredients_ID equality; it is numeric and separate from the Ingredients_TX text filters.
	''' </summary>
	Public Sub SetWhere_Ingredients_ID_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Ingredients_ID", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Ingredients_ID GreaterThan on the caller's text.
	''' </summary>
	Public Sub SetWhere_Ingredients_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Ingredients_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' IsNull on Ingredients_ID.
	''' </summary>
	Public Sub SetWhere_Ingredients_ID_IsNull()
		m_DataQuery.AddCriteria("Ingredients_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Shelf_Life_TX is compared as text, so 7 and 07 do not match each other here.
	''' </summary>
	Public Sub SetWhere_Shelf_Life_TX_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Contains on Shelf_Life_TX with the True flag.
	''' </summary>
	Public Sub SetWhere_Shelf_Life_TX_Contains(ByVal value As String)
		' basic ContainsText query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Shelf_Life_TX_StartsWith(ByVal value As String)
		' basic StartsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Shelf_Life_TX_EndsWith(ByVal value As String)
		' basic EndsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Shelf_Life_TX_EqualsNoCase(ByVal value As String)
		' basic EqualTo query NOT case sensitive type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Shelf_Life_TX option dispatch; an empty option gives plain Equals.
	''' </summary>
	Public Sub SetWhere_Shelf_Life_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Null test on Shelf_Life_TX.
	''' </summary>
	Public Sub SetWhere_Shelf_Life_TX_IsNull()
		m_DataQuery.AddCriteria("Shelf_Life_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Product_Life_TX equality on the untrimmed value.
	''' </summary>
	Public Sub SetWhere_Product_Life_TX_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Contains on Product_Life_TX with the True flag.
	''' </summary>
	Public Sub SetWhere_Product_Life_TX_Contains(ByVal value As String)
		' basic ContainsText query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Product_Life_TX_StartsWith(ByVal value As String)
		' basic StartsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Product_Life_TX_EndsWith(ByVal value As String)
		' basic EndsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Product_Life_TX_EqualsNoCase(ByVal value As String)
		' basic EqualTo query NOT case sensitive type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Product_Life_TX option dispatch with the same five codes.
	''' </summary>
	Public Sub SetWhere_Product_Life_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' IsNull on Product_Life_TX.
	''' </summary>
	Public Sub SetWhere_Product_Life_TX_IsNull()
		m_DataQuery.AddCriteria("Product_Life_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Dept_Num_ID equality; numeric and non-zero only, and separate from Dept_ID.
	''' </summary>
	Public Sub SetWhere_Dept_Num_ID_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Dept_Num_ID", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Dept_Num_ID GreaterThan on the raw numeric string.
	''' </summary>
	Public Sub SetWhere_Dept_Num_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Dept_Num_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' IsNull on Dept_Num_ID.
	''' </summary>
	Public Sub SetWhere_Dept_Num_ID_IsNull()
		m_DataQuery.AddCriteria("Dept_Num_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Filters the queried rows' own Default_Vendor_YN column.
	''' SetWhere_Item_ID_IN_DefaultVendorPartNo applies its Y test inside a sub-select instead.
	''' </summary>
	Public Sub SetWhere_Default_Vendor_YN_Equals(ByVal value As String)
		' basic EqualTo query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Contains on Default_Vendor_YN with the True flag.
	''' </summary>
	Public Sub SetWhere_Default_Vendor_YN_Contains(ByVal value As String)
		' basic ContainsText query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Default_Vendor_YN_StartsWith(ByVal value As String)
		' basic StartsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Default_Vendor_YN_EndsWith(ByVal value As String)
		' basic EndsWith query type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Default_Vendor_YN_EqualsNoCase(ByVal value As String)
		' basic EqualTo query NOT case sensitive type setup
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Default_Vendor_YN option dispatch; E with Y adds plain Equals, and any code outside the
	''' table adds nothing.
	''' </summary>
	Public Sub SetWhere_Default_Vendor_YN(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Null test on Default_Vendor_YN, the last of the single-column filters.
	''' </summary>
	Public Sub SetWhere_Default_Vendor_YN_IsNull()
		m_DataQuery.AddCriteria("Default_Vendor_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

End Class
