''' <summary>
''' Builds filter conditions for a query over item, promotion, purchase-order, receiving and menu
''' columns by appending criteria to the query object inherited from GalriVik.BaseQueryHelper. Each
''' column has a family of SetWhere methods. Numeric ID columns are tagged "Decimal" and offer
''' Equals, GreaterThan, IN list and null tests. Text and flag columns are tagged "String" and also
''' offer Contains, StartsWith, EndsWith, a True-flagged equality, and a dispatcher keyed by a short
''' option code. Each call adds at most one criterion and returns nothing, so a caller chains
''' several calls before the query is run outside this class. Nothing or blank input is dropped
''' silently instead of raising an error.
''' </summary>
Public Class V_ActiveLocCheckQueryHelper 
	Inherits GalriVik.BaseQueryHelper


#Region " Set Where for Item_ID "


	''' <summary>
	''' Adds an Item_ID equality test only when the text is a nonzero number. The value is converted
	''' with CDec, so the criterion carries a Decimal rather than the raw text. For example "1024"
	''' adds Item_ID = 1024, while "0", "0.00" and "abc" add nothing, so this method cannot search
	''' for an ID of zero.
	''' </summary>
	Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
		' Nothing is tested before Trim, so Trim is never called on a null reference.
		' Whitespace-only text such as "   " is treated as no filter at all.
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		' CDbl and CDec run only after IsNumeric passes, because AndAlso short-circuits, so
		' non-numeric text never reaches a conversion that would throw.
		If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			MyBase.m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Unlike the Equals variant, zero and negative numbers are accepted here. The original string,
	''' not a converted Decimal, is handed to AddCriteria with the "Decimal" type tag, so "0" adds
	''' Item_ID greater than the text "0".
	''' </summary>
	Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		If IsNumeric(value) Then
			MyBase.m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub


	''' <summary>
	''' Builds an IN criterion from the caller's list. An empty list adds no condition, and a
	''' Nothing list throws NullReferenceException at Count because there is no null guard here.
	''' </summary>
	Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
		If values.Count <= 0 Then Return

		' The criteria object comes from NewQueryCriteria on the DataQuery property rather than
		' from AddCriteria on m_DataQuery. Its column, operator and value list are filled in
		' afterwards.
		Dim qc As GalriVik.DataQueryCriteria =
			MyBase.DataQuery.NewQueryCriteria

		qc.colname = "Item_ID"
		qc.op = GalriVik.DataqueryOps.InQuery
		' The list reference itself is assigned, so the entries keep their string form. There is
		' no numeric check or blank filtering, even though this is a numeric column.
		qc.StaticInValues = values
	End Sub

	''' <summary>
	''' Null tests need no input, so String.Empty fills the value argument because there is nothing
	''' to compare against.
	''' </summary>
	Public Sub SetWhere_Item_ID_IsNull()
		MyBase.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Counterpart of the null test and takes the same empty value argument; it adds the criterion
	''' unconditionally on every call.
	''' </summary>
	Public Sub SetWhere_Item_ID_IsNotNull()
		MyBase.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region	'Item_ID

#Region " Set Where for Activ_YN "


	''' <summary>
	''' Plain equality on the Activ_YN text column. The value is passed exactly as given, including
	''' surrounding spaces, because the trimmed copy is used only for the blank check; " Y" is sent
	''' as " Y".
	''' </summary>
	Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Contains, StartsWith and EndsWith on this column all pass True as a fifth argument to
	''' AddCriteria. This is the same flag that separates EqualsNoCase from Equals.
	''' </summary>
	Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' Differs from SetWhere_Activ_YN_Equals only in the trailing True argument; the operator is
	''' still _Equals.
	''' </summary>
	Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Maps a short option code to one of the single-operator calls above: "C" gives Contains, "E"
	''' or an empty option gives plain Equals, "SW" gives StartsWith, "EW" gives EndsWith and "ENC"
	''' gives flagged Equals. Any other code, such as "X", adds nothing and raises no error.
	''' </summary>
	Public Sub SetWhere_Activ_YN(ByVal value As String, QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		If QueryOption = "C" Then
			MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
			Return
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
			Return
		ElseIf QueryOption = "SW" Then
			MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			Return
		ElseIf QueryOption = "EW" Then
			MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			Return
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Same IN construction as for Item_ID, applied to the flag column. No type tag is set on the
	''' criteria object, unlike the AddCriteria calls.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
		If values.Count <= 0 Then Return

		Dim qc As GalriVik.DataQueryCriteria =
			MyBase.DataQuery.NewQueryCriteria

		qc.colname = "Activ_YN"
		qc.op = GalriVik.DataqueryOps.InQuery
		qc.StaticInValues = values
	End Sub

	''' <summary>
	''' IsNull is distinct from an equality on an empty value. Blank strings never reach AddCriteria
	''' through the Equals methods, so this method is the only way to filter on a missing Activ_YN.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IsNull()
		MyBase.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Activ_YN_IsNotNull()
		MyBase.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region	'Activ_YN

#Region " Set Where for Name_TX "


	''' <summary>
	''' Exact match on Name_TX without the trailing True flag. For a name search, choosing between
	''' this method and SetWhere_Name_TX_EqualsNoCase decides whether that flag is passed.
	''' </summary>
	Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' A value such as "cola" is passed unchanged with the Contains operator. No wildcard
	''' characters are added in this method.
	''' </summary>
	Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' Same column and operator as SetWhere_Name_TX_Equals, but with True appended, matching the
	''' "ENC" branch of the dispatcher below.
	''' </summary>
	Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Uses the same option codes as SetWhere_Activ_YN. For example, ("cola", "SW") adds a
	''' StartsWith criterion with the True flag and returns before the later branches are tested.
	''' </summary>
	Public Sub SetWhere_Name_TX(ByVal value As String, QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		If QueryOption = "C" Then
			MyBase.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
			Return
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			MyBase.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
			Return
		ElseIf QueryOption = "SW" Then
			MyBase.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			Return
		ElseIf QueryOption = "EW" Then
			MyBase.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			Return
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			MyBase.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' The value list is stored as given, so duplicates or blank strings in it are not removed
	''' here.
	''' </summary>
	Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
		If values.Count <= 0 Then Return

		Dim qc As GalriVik.DataQueryCriteria =
			MyBase.DataQuery.NewQueryCriteria

		qc.colname = "Name_TX"
		qc.op = GalriVik.DataqueryOps.InQuery
		qc.StaticInValues = values
	End Sub

	''' <summary>
	''' Null test on the name column, with String.Empty in the value slot and the "String" tag.
	''' </summary>
	Public Sub SetWhere_Name_TX_IsNull()
		MyBase.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Name_TX_IsNotNull()
		MyBase.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region	'Name_TX

#Region " Set Where for Promo_ID "


	''' <summary>
	''' Follows the same nonzero rule as Item_ID. "7" adds Promo_ID = 7 as a Decimal, while "0" is
	''' ignored.
	''' </summary>
	Public Sub SetWhere_Promo_ID_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			MyBase.m_DataQuery.AddCriteria("Promo_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' IsNumeric is the only validation, so "-5" is accepted. The untrimmed string goes to
	''' AddCriteria instead of a converted number.
	''' </summary>
	Public Sub SetWhere_Promo_ID_GreaterThan(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		If IsNumeric(value) Then
			MyBase.m_DataQuery.AddCriteria("Promo_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub


	''' <summary>
	''' IN list on Promo_ID. The entries are strings and are not checked for being numeric.
	''' </summary>
	Public Sub SetWhere_Promo_ID_IN_List(ByVal values As List(Of String))
		If values.Count <= 0 Then Return

		Dim qc As GalriVik.DataQueryCriteria =
			MyBase.DataQuery.NewQueryCriteria

		qc.colname = "Promo_ID"
		qc.op = GalriVik.DataqueryOps.InQuery
		qc.StaticInValues = values
	End Sub

	''' <summary>
	''' Null test with String.Empty as the value and the "Decimal" tag, matching the other Promo_ID
	''' methods.
	''' </summary>
	Public Sub SetWhere_Promo_ID_IsNull()
		MyBase.m_DataQuery.AddCriteria("Promo_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Promo_ID_IsNotNull()
		MyBase.m_DataQuery.AddCriteria("Promo_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region	'Promo_ID

#Region " Set Where for PriceActiv_YN "


	''' <summary>
	''' Plain equality on PriceActiv_YN with no case flag. Blank input is skipped just as for the
	''' other text columns.
	''' </summary>
	Public Sub SetWhere_PriceActiv_YN_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("PriceActiv_YN", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	Public Sub SetWhere_PriceActiv_YN_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("PriceActiv_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	Public Sub SetWhere_PriceActiv_YN_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("PriceActiv_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	Public Sub SetWhere_PriceActiv_YN_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("PriceActiv_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	Public Sub SetWhere_PriceActiv_YN_EqualsNoCase(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("PriceActiv_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Dispatcher for PriceActiv_YN. Each matching branch returns at once, so at most one criterion
	''' is added per call, even though the empty option appears in two conditions.
	''' </summary>
	Public Sub SetWhere_PriceActiv_YN(ByVal value As String, QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		If QueryOption = "C" Then
			MyBase.m_DataQuery.AddCriteria("PriceActiv_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
			Return
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			MyBase.m_DataQuery.AddCriteria("PriceActiv_YN", value, "String", GalriVik.DataqueryOps._Equals)
			Return
		ElseIf QueryOption = "SW" Then
			MyBase.m_DataQuery.AddCriteria("PriceActiv_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			Return
		ElseIf QueryOption = "EW" Then
			MyBase.m_DataQuery.AddCriteria("PriceActiv_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			Return
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			MyBase.m_DataQuery.AddCriteria("PriceActiv_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' An empty list is treated as no filter rather than as a condition that matches nothing, so an
	''' empty selection widens the result instead of emptying it.
	''' </summary>
	Public Sub SetWhere_PriceActiv_YN_IN_List(ByVal values As List(Of String))
		If values.Count <= 0 Then Return

		Dim qc As GalriVik.DataQueryCriteria =
			MyBase.DataQuery.NewQueryCriteria

		qc.colname = "PriceActiv_YN"
		qc.op = GalriVik.DataqueryOps.InQuery
		qc.StaticInValues = values
	End Sub

	''' <summary>
	''' Null test on PriceActiv_YN; it adds its criterion on every call, with no input to validate.
	''' </summary>
	Public Sub SetWhere_PriceActiv_YN_IsNull()
		MyBase.m_DataQuery.AddCriteria("PriceActiv_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_PriceActiv_YN_IsNotNull()
		MyBase.m_DataQuery.AddCriteria("PriceActiv_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region	'PriceActiv_YN

#Region " Set Where for POActiv_YN "


	''' <summary>
	''' Exact equality on POActiv_YN; the untrimmed value is used.
	''' </summary>
	Public Sub SetWhere_POActiv_YN_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("POActiv_YN", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	Public Sub SetWhere_POActiv_YN_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("POActiv_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	Public Sub SetWhere_POActiv_YN_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("POActiv_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	Public Sub SetWhere_POActiv_YN_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("POActiv_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	Public Sub SetWhere_POActiv_YN_EqualsNoCase(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("POActiv_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Same option-code mapping as the other text columns. A lowercase or unrecognised code falls
	''' through every branch and leaves the query unchanged.
	''' </summary>
	Public Sub SetWhere_POActiv_YN(ByVal value As String, QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		If QueryOption = "C" Then
			MyBase.m_DataQuery.AddCriteria("POActiv_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
			Return
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			MyBase.m_DataQuery.AddCriteria("POActiv_YN", value, "String", GalriVik.DataqueryOps._Equals)
			Return
		ElseIf QueryOption = "SW" Then
			MyBase.m_DataQuery.AddCriteria("POActiv_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			Return
		ElseIf QueryOption = "EW" Then
			MyBase.m_DataQuery.AddCriteria("POActiv_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			Return
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			MyBase.m_DataQuery.AddCriteria("POActiv_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' IN list for POActiv_YN, built from NewQueryCriteria in the same way as the other IN methods.
	''' </summary>
	Public Sub SetWhere_POActiv_YN_IN_List(ByVal values As List(Of String))
		If values.Count <= 0 Then Return

		Dim qc As GalriVik.DataQueryCriteria =
			MyBase.DataQuery.NewQueryCriteria

		qc.colname = "POActiv_YN"
		qc.op = GalriVik.DataqueryOps.InQuery
		qc.StaticInValues = values
	End Sub

	Public Sub SetWhere_POActiv_YN_IsNull()
		MyBase.m_DataQuery.AddCriteria("POActiv_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_POActiv_YN_IsNotNull()
		MyBase.m_DataQuery.AddCriteria("POActiv_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region	'POActiv_YN

#Region " Set Where for PO_ID "


	''' <summary>
	''' The Decimal conversion happens only after both checks pass. "12.0" becomes PO_ID = 12, while
	''' "0" is skipped.
	''' </summary>
	Public Sub SetWhere_PO_ID_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			MyBase.m_DataQuery.AddCriteria("PO_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Accepts zero and negative numbers and forwards the original text with the "Decimal" tag.
	''' </summary>
	Public Sub SetWhere_PO_ID_GreaterThan(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		If IsNumeric(value) Then
			MyBase.m_DataQuery.AddCriteria("PO_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub


	''' <summary>
	''' IN list for PO_ID. The string entries are stored without conversion to Decimal.
	''' </summary>
	Public Sub SetWhere_PO_ID_IN_List(ByVal values As List(Of String))
		If values.Count <= 0 Then Return

		Dim qc As GalriVik.DataQueryCriteria =
			MyBase.DataQuery.NewQueryCriteria

		qc.colname = "PO_ID"
		qc.op = GalriVik.DataqueryOps.InQuery
		qc.StaticInValues = values
	End Sub

	Public Sub SetWhere_PO_ID_IsNull()
		MyBase.m_DataQuery.AddCriteria("PO_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_PO_ID_IsNotNull()
		MyBase.m_DataQuery.AddCriteria("PO_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region	'PO_ID

#Region " Set Where for PO_No_TX "


	''' <summary>
	''' PO_No_TX is a text column, so unlike PO_ID a value of "0" or "000123" is accepted. It is
	''' passed unchanged, with no numeric conversion, so leading zeros are kept.
	''' </summary>
	Public Sub SetWhere_PO_No_TX_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	Public Sub SetWhere_PO_No_TX_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	Public Sub SetWhere_PO_No_TX_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	Public Sub SetWhere_PO_No_TX_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	Public Sub SetWhere_PO_No_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Same dispatcher rules. "E" and an empty or Nothing option both produce an unflagged equality
	''' on PO_No_TX.
	''' </summary>
	Public Sub SetWhere_PO_No_TX(ByVal value As String, QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		If QueryOption = "C" Then
			MyBase.m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
			Return
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			MyBase.m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps._Equals)
			Return
		ElseIf QueryOption = "SW" Then
			MyBase.m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			Return
		ElseIf QueryOption = "EW" Then
			MyBase.m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			Return
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			MyBase.m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' The IN list for PO_No_TX keeps the caller's strings exactly as given.
	''' </summary>
	Public Sub SetWhere_PO_No_TX_IN_List(ByVal values As List(Of String))
		If values.Count <= 0 Then Return

		Dim qc As GalriVik.DataQueryCriteria =
			MyBase.DataQuery.NewQueryCriteria

		qc.colname = "PO_No_TX"
		qc.op = GalriVik.DataqueryOps.InQuery
		qc.StaticInValues = values
	End Sub

	Public Sub SetWhere_PO_No_TX_IsNull()
		MyBase.m_DataQuery.AddCriteria("PO_No_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_PO_No_TX_IsNotNull()
		MyBase.m_DataQuery.AddCriteria("PO_No_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region	'PO_No_TX

#Region " Set Where for Inventory_Receive_ID "


	''' <summary>
	''' Nonzero numeric rule for Inventory_Receive_ID. "305" adds an equality with Decimal 305, and
	''' "0" or non-numeric text adds nothing.
	''' </summary>
	Public Sub SetWhere_Inventory_Receive_ID_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			MyBase.m_DataQuery.AddCriteria("Inventory_Receive_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' GreaterThan on Inventory_Receive_ID allows "0", so ("0") adds a criterion with the text "0"
	''' rather than being skipped as the Equals variant would.
	''' </summary>
	Public Sub SetWhere_Inventory_Receive_ID_GreaterThan(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		If IsNumeric(value) Then
			MyBase.m_DataQuery.AddCriteria("Inventory_Receive_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub


	''' <summary>
	''' IN list on Inventory_Receive_ID, with the same empty-list skip and the same Nothing-list
	''' exception.
	''' </summary>
	Public Sub SetWhere_Inventory_Receive_ID_IN_List(ByVal values As List(Of String))
		If values.Count <= 0 Then Return

		Dim qc As GalriVik.DataQueryCriteria =
			MyBase.DataQuery.NewQueryCriteria

		qc.colname = "Inventory_Receive_ID"
		qc.op = GalriVik.DataqueryOps.InQuery
		qc.StaticInValues = values
	End Sub

	''' <summary>
	''' Null test on the receive ID, with String.Empty as the value and the "Decimal" tag.
	''' </summary>
	Public Sub SetWhere_Inventory_Receive_ID_IsNull()
		MyBase.m_DataQuery.AddCriteria("Inventory_Receive_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Inventory_Receive_ID_IsNotNull()
		MyBase.m_DataQuery.AddCriteria("Inventory_Receive_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region	'Inventory_Receive_ID

#Region " Set Where for ReceiveActiv_YN "


	''' <summary>
	''' Plain equality on ReceiveActiv_YN; the case flag is omitted.
	''' </summary>
	Public Sub SetWhere_ReceiveActiv_YN_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("ReceiveActiv_YN", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	Public Sub SetWhere_ReceiveActiv_YN_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("ReceiveActiv_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	Public Sub SetWhere_ReceiveActiv_YN_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("ReceiveActiv_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	Public Sub SetWhere_ReceiveActiv_YN_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("ReceiveActiv_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	Public Sub SetWhere_ReceiveActiv_YN_EqualsNoCase(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("ReceiveActiv_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Dispatcher for ReceiveActiv_YN. "C", "SW" and "EW" all append the True flag, while "E" does
	''' not.
	''' </summary>
	Public Sub SetWhere_ReceiveActiv_YN(ByVal value As String, QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		If QueryOption = "C" Then
			MyBase.m_DataQuery.AddCriteria("ReceiveActiv_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
			Return
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			MyBase.m_DataQuery.AddCriteria("ReceiveActiv_YN", value, "String", GalriVik.DataqueryOps._Equals)
			Return
		ElseIf QueryOption = "SW" Then
			MyBase.m_DataQuery.AddCriteria("ReceiveActiv_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			Return
		ElseIf QueryOption = "EW" Then
			MyBase.m_DataQuery.AddCriteria("ReceiveActiv_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			Return
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			MyBase.m_DataQuery.AddCriteria("ReceiveActiv_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' IN list on ReceiveActiv_YN. The list object is stored by reference, so later changes to the
	''' caller's list are visible through the criteria object.
	''' </summary>
	Public Sub SetWhere_ReceiveActiv_YN_IN_List(ByVal values As List(Of String))
		If values.Count <= 0 Then Return

		Dim qc As GalriVik.DataQueryCriteria =
			MyBase.DataQuery.NewQueryCriteria

		qc.colname = "ReceiveActiv_YN"
		qc.op = GalriVik.DataqueryOps.InQuery
		qc.StaticInValues = values
	End Sub

	Public Sub SetWhere_ReceiveActiv_YN_IsNull()
		MyBase.m_DataQuery.AddCriteria("ReceiveActiv_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_ReceiveActiv_YN_IsNotNull()
		MyBase.m_DataQuery.AddCriteria("ReceiveActiv_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region	'ReceiveActiv_YN

#Region " Set Where for SubMenuActiv_YN "


	''' <summary>
	''' Exact equality on SubMenuActiv_YN, skipped for Nothing or whitespace-only input.
	''' </summary>
	Public Sub SetWhere_SubMenuActiv_YN_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("SubMenuActiv_YN", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	Public Sub SetWhere_SubMenuActiv_YN_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("SubMenuActiv_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	Public Sub SetWhere_SubMenuActiv_YN_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("SubMenuActiv_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	Public Sub SetWhere_SubMenuActiv_YN_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("SubMenuActiv_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	Public Sub SetWhere_SubMenuActiv_YN_EqualsNoCase(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("SubMenuActiv_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Option-code dispatcher for SubMenuActiv_YN. An unknown code adds nothing, and a blank value
	''' returns before any code is examined.
	''' </summary>
	Public Sub SetWhere_SubMenuActiv_YN(ByVal value As String, QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		If QueryOption = "C" Then
			MyBase.m_DataQuery.AddCriteria("SubMenuActiv_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
			Return
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			MyBase.m_DataQuery.AddCriteria("SubMenuActiv_YN", value, "String", GalriVik.DataqueryOps._Equals)
			Return
		ElseIf QueryOption = "SW" Then
			MyBase.m_DataQuery.AddCriteria("SubMenuActiv_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			Return
		ElseIf QueryOption = "EW" Then
			MyBase.m_DataQuery.AddCriteria("SubMenuActiv_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			Return
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			MyBase.m_DataQuery.AddCriteria("SubMenuActiv_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	Public Sub SetWhere_SubMenuActiv_YN_IN_List(ByVal values As List(Of String))
		If values.Count <= 0 Then Return

		Dim qc As GalriVik.DataQueryCriteria =
			MyBase.DataQuery.NewQueryCriteria

		qc.colname = "SubMenuActiv_YN"
		qc.op = GalriVik.DataqueryOps.InQuery
		qc.StaticInValues = values
	End Sub

	''' <summary>
	''' Null test on SubMenuActiv_YN, with the same empty value argument and "String" tag.
	''' </summary>
	Public Sub SetWhere_SubMenuActiv_YN_IsNull()
		MyBase.m_DataQuery.AddCriteria("SubMenuActiv_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_SubMenuActiv_YN_IsNotNull()
		MyBase.m_DataQuery.AddCriteria("SubMenuActiv_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region	'SubMenuActiv_YN

#Region " Set Where for Menu_ID "


	''' <summary>
	''' Nonzero numeric rule for Menu_ID. "3" adds Menu_ID = 3 as a Decimal, and "0" is ignored.
	''' </summary>
	Public Sub SetWhere_Menu_ID_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			MyBase.m_DataQuery.AddCriteria("Menu_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Forwards the raw text for Menu_ID after the IsNumeric check; zero is allowed.
	''' </summary>
	Public Sub SetWhere_Menu_ID_GreaterThan(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		If IsNumeric(value) Then
			MyBase.m_DataQuery.AddCriteria("Menu_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub


	''' <summary>
	''' IN list on Menu_ID. The entries are not parsed, so non-numeric strings are kept in the list.
	''' </summary>
	Public Sub SetWhere_Menu_ID_IN_List(ByVal values As List(Of String))
		If values.Count <= 0 Then Return

		Dim qc As GalriVik.DataQueryCriteria =
			MyBase.DataQuery.NewQueryCriteria

		qc.colname = "Menu_ID"
		qc.op = GalriVik.DataqueryOps.InQuery
		qc.StaticInValues = values
	End Sub

	Public Sub SetWhere_Menu_ID_IsNull()
		MyBase.m_DataQuery.AddCriteria("Menu_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Not-null test on Menu_ID; it takes no argument and always adds its criterion.
	''' </summary>
	Public Sub SetWhere_Menu_ID_IsNotNull()
		MyBase.m_DataQuery.AddCriteria("Menu_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region	'Menu_ID

#Region " Set Where for Ref_Receive_Sts_CD "


	''' <summary>
	''' Exact match on the status code column, using the value as given, including any padding
	''' spaces.
	''' </summary>
	Public Sub SetWhere_Ref_Receive_Sts_CD_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Contains on Ref_Receive_Sts_CD, with the True flag like the other partial-match methods.
	''' </summary>
	Public Sub SetWhere_Ref_Receive_Sts_CD_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	Public Sub SetWhere_Ref_Receive_Sts_CD_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	Public Sub SetWhere_Ref_Receive_Sts_CD_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	Public Sub SetWhere_Ref_Receive_Sts_CD_EqualsNoCase(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		MyBase.m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Same option-code mapping as the other text columns; only "ENC" reaches the last branch.
	''' </summary>
	Public Sub SetWhere_Ref_Receive_Sts_CD(ByVal value As String, QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

		If QueryOption = "C" Then
			MyBase.m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
			Return
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			MyBase.m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals)
			Return
		ElseIf QueryOption = "SW" Then
			MyBase.m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			Return
		ElseIf QueryOption = "EW" Then
			MyBase.m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			Return
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			MyBase.m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' IN list on Ref_Receive_Sts_CD. An empty list returns before NewQueryCriteria is called, so
	''' no criteria object is created.
	''' </summary>
	Public Sub SetWhere_Ref_Receive_Sts_CD_IN_List(ByVal values As List(Of String))
		If values.Count <= 0 Then Return

		Dim qc As GalriVik.DataQueryCriteria =
			MyBase.DataQuery.NewQueryCriteria

		qc.colname = "Ref_Receive_Sts_CD"
		qc.op = GalriVik.DataqueryOps.InQuery
		qc.StaticInValues = values
	End Sub

	Public Sub SetWhere_Ref_Receive_Sts_CD_IsNull()
		MyBase.m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Not-null test on the status code column, built the same way as the other null tests, with
	''' String.Empty as the value.
	''' </summary>
	Public Sub SetWhere_Ref_Receive_Sts_CD_IsNotNull()
		MyBase.m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region	'Ref_Receive_Sts_CD
End Class
