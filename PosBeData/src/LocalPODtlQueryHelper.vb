' Builds the filter for a query over purchase-order detail rows by turning caller-supplied values
' into criteria on the inherited m_DataQuery object, at most one criterion per call. Each column
' has its own family of SetWhere_ methods. Numeric columns get Equals, GreaterThan and IsNull.
' Text columns get Equals, Contains, StartsWith, EndsWith, EqualsNoCase, an option-code dispatcher
' and IsNull, and the two date columns get Equals, Range, DateTrunc, GreaterThan and IsNull.
' String inputs that are Nothing, blank, or fail the IsNumeric or IsDate test where one is applied
' add no criterion, so a caller can pass raw form fields and only the filled ones become filters.
' The class keeps no state of its own: criteria go to m_DataQuery in the order the methods are
' called.
Imports GalriVik
''' <summary>
''' Every method writes to m_DataQuery, which comes from BaseQueryHelper; none of them reads it
''' back, so calling two setters on one column simply makes two separate criterion calls.
''' </summary>
Public Class LocalPODtlQueryHelper
	Inherits BaseQueryHelper

	''' <summary>
	''' Does nothing beyond the implicit base constructor call, so m_DataQuery has to be ready from
	''' BaseQueryHelper before any SetWhere_ method runs.
	''' </summary>
	Public Sub New()
	End Sub

	'Column Query methods.For POS Supply Application
	Public Sub SetWhere_PO_Dtl_ID_Equals(ByVal value As String)
		' Nothing is tested before Trim because calling Trim on Nothing would throw. The next line
		' then drops whitespace-only text such as "   ".
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		' Zero means "no filter" here: "0" or "0.00" passes IsNumeric but CDbl gives 0, so the
		' method returns. OrElse keeps CDbl from running on non-numeric text. For "42" the
		' criterion gets CDec("42") = 42D with the Decimal type label.
		If IsNumeric(value) = False OrElse CDbl(value) = 0 Then Return
		Me.m_DataQuery.AddCriteria("PO_Dtl_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Unlike Equals, zero is allowed and the text goes to AddCriteria unconverted with only the
	''' Decimal label. So "0" asks for PO_Dtl_ID above zero, and " 7" is passed with its leading
	''' space, because Trim is used only for the blank test.
	''' </summary>
	Public Sub SetWhere_PO_Dtl_ID_GreaterThan(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If IsNumeric(value) = False Then Return
		Me.m_DataQuery.AddCriteria("PO_Dtl_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' Takes no input, so it always makes exactly one AddCriteria call: an empty string in the
	''' value slot, the Decimal label and the IsNull operator.
	''' </summary>
	Public Sub SetWhere_PO_Dtl_ID_IsNull()
		Me.m_DataQuery.AddCriteria("PO_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Same guard chain as the PO_Dtl_ID version. "12.5" yields a criterion on 12.5D, while "abc"
	''' and "0" add nothing.
	''' </summary>
	Public Sub SetWhere_PO_ID_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If IsNumeric(value) = False OrElse CDbl(value) = 0 Then Return
		Me.m_DataQuery.AddCriteria("PO_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Numeric text such as "100" goes through as the string "100" with the Decimal label.
	''' Non-numeric text returns before AddCriteria is reached.
	''' </summary>
	Public Sub SetWhere_PO_ID_GreaterThan(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If IsNumeric(value) = False Then Return
		Me.m_DataQuery.AddCriteria("PO_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' IsNull criterion on PO_ID. There is no input, so there are no guards.
	''' </summary>
	Public Sub SetWhere_PO_ID_IsNull()
		Me.m_DataQuery.AddCriteria("PO_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Rows where Item_ID is zero cannot be asked for through this method, because a zero value is
	''' taken as an empty filter. Negative text such as "-3" passes both tests and becomes -3D.
	''' </summary>
	Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If IsNumeric(value) = False OrElse CDbl(value) = 0 Then Return
		Me.m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Greater-than on Item_ID. IsNumeric checks the raw text, and that same raw text is what
	''' AddCriteria receives.
	''' </summary>
	Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If IsNumeric(value) = False Then Return
		Me.m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' Adds the IsNull test for Item_ID with the Decimal label.
	''' </summary>
	Public Sub SetWhere_Item_ID_IsNull()
		Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Text columns have no numeric check. After the Nothing and blank guards the value goes
	''' through unchanged, surrounding spaces included. This plain Equals variant calls AddCriteria
	''' with four arguments and leaves out the trailing True that the other text matchers pass.
	''' </summary>
	Public Sub SetWhere_Vendor_PartNo_TX_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Vendor_PartNo_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Passes True as the fifth AddCriteria argument. StartsWith, EndsWith and EqualsNoCase do the
	''' same; only plain Equals omits it.
	''' </summary>
	Public Sub SetWhere_Vendor_PartNo_TX_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Vendor_PartNo_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' Same guards and True flag as Contains; only the operator changes, to StartsWith.
	''' </summary>
	Public Sub SetWhere_Vendor_PartNo_TX_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Vendor_PartNo_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' Suffix match on Vendor_PartNo_TX. A blank value returns early instead of matching every row.
	''' </summary>
	Public Sub SetWhere_Vendor_PartNo_TX_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Vendor_PartNo_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' Uses the same _Equals operator as the plain Equals method. The only difference between the
	''' two is the extra True argument.
	''' </summary>
	Public Sub SetWhere_Vendor_PartNo_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Vendor_PartNo_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Maps a short option code to one of the matchers above: C for Contains, E or empty for
	''' Equals, SW for StartsWith, EW for EndsWith, ENC for EqualsNoCase. A code outside this table,
	''' such as "X", adds nothing and raises nothing.
	''' </summary>
	Public Sub SetWhere_Vendor_PartNo_TX(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		' Branches are tested from the top and the first match wins, so at most one criterion is
		' added per call.
		If QueryOption = "C" Then
			Me.m_DataQuery.AddCriteria("Vendor_PartNo_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Vendor_PartNo_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			Me.m_DataQuery.AddCriteria("Vendor_PartNo_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			Me.m_DataQuery.AddCriteria("Vendor_PartNo_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Vendor_PartNo_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
		Return
	End Sub

	''' <summary>
	''' IsNull test on Vendor_PartNo_TX. It uses the String label, not Decimal.
	''' </summary>
	Public Sub SetWhere_Vendor_PartNo_TX_IsNull()
		Me.m_DataQuery.AddCriteria("Vendor_PartNo_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Exact match on Item_Desc_TX. " Shirt" with a leading space is sent with that space, because
	''' the trimmed copy is only used to test for blank.
	''' </summary>
	Public Sub SetWhere_Item_Desc_TX_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Substring match on Item_Desc_TX with the True flag. An empty or all-space value returns, so
	''' this cannot turn into a match-everything filter.
	''' </summary>
	Public Sub SetWhere_Item_Desc_TX_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' Prefix match on Item_Desc_TX with the True flag.
	''' </summary>
	Public Sub SetWhere_Item_Desc_TX_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' Suffix match on Item_Desc_TX with the True flag.
	''' </summary>
	Public Sub SetWhere_Item_Desc_TX_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' Equality on Item_Desc_TX with the True flag, set apart from the plain Equals above only by
	''' that argument.
	''' </summary>
	Public Sub SetWhere_Item_Desc_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Same option table as the Vendor_PartNo_TX dispatcher. For example, value "red" with option
	''' "SW" adds one StartsWith criterion, while option "E" or an empty option adds the flagless
	''' Equals.
	''' </summary>
	Public Sub SetWhere_Item_Desc_TX(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If QueryOption = "C" Then
			Me.m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			Me.m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			Me.m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
		Return
	End Sub

	''' <summary>
	''' IsNull test on Item_Desc_TX.
	''' </summary>
	Public Sub SetWhere_Item_Desc_TX_IsNull()
		Me.m_DataQuery.AddCriteria("Item_Desc_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' A warehouse id of "3" becomes 3D. "3a" fails IsNumeric and "0" hits the zero rule, so
	''' neither adds a criterion.
	''' </summary>
	Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If IsNumeric(value) = False OrElse CDbl(value) = 0 Then Return
		Me.m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Greater-than on Warehouse_ID. Here "0" is accepted and passed as the text "0".
	''' </summary>
	Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If IsNumeric(value) = False Then Return
		Me.m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' IsNull test on Warehouse_ID.
	''' </summary>
	Public Sub SetWhere_Warehouse_ID_IsNull()
		Me.m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' For a quantity the zero rule means "rows with quantity 0" cannot be requested here. "0.5" is
	''' kept because CDbl gives 0.5, not 0.
	''' </summary>
	Public Sub SetWhere_Qty_NR_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If IsNumeric(value) = False OrElse CDbl(value) = 0 Then Return
		Me.m_DataQuery.AddCriteria("Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Quantity above the given number. The value reaches AddCriteria as the caller's string, for
	''' example "10", tagged Decimal.
	''' </summary>
	Public Sub SetWhere_Qty_NR_GreaterThan(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If IsNumeric(value) = False Then Return
		Me.m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' IsNull test on Qty_NR.
	''' </summary>
	Public Sub SetWhere_Qty_NR_IsNull()
		Me.m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' CDbl is used only for the zero test; the criterion itself gets the CDec result, so "19.99"
	''' is sent as 19.99D.
	''' </summary>
	Public Sub SetWhere_Cost_NR_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If IsNumeric(value) = False OrElse CDbl(value) = 0 Then Return
		Me.m_DataQuery.AddCriteria("Cost_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Greater-than on Cost_NR with the unconverted text, so "-1" is a valid threshold.
	''' </summary>
	Public Sub SetWhere_Cost_NR_GreaterThan(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If IsNumeric(value) = False Then Return
		Me.m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' IsNull test on Cost_NR.
	''' </summary>
	Public Sub SetWhere_Cost_NR_IsNull()
		Me.m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Exact, flagless match on Comments_TX. The comment text is compared as given, without
	''' trimming.
	''' </summary>
	Public Sub SetWhere_Comments_TX_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Comments_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Substring search in Comments_TX with the True flag. "late" would be sent as "late" with the
	''' Contains operator.
	''' </summary>
	Public Sub SetWhere_Comments_TX_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Comments_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' Prefix match on Comments_TX.
	''' </summary>
	Public Sub SetWhere_Comments_TX_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Comments_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' Suffix match on Comments_TX.
	''' </summary>
	Public Sub SetWhere_Comments_TX_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Comments_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' True-flagged equality on Comments_TX.
	''' </summary>
	Public Sub SetWhere_Comments_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Comments_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Option dispatcher for Comments_TX. For example, "urgent" with option "EW" adds one EndsWith
	''' criterion; an unrecognised option adds none.
	''' </summary>
	Public Sub SetWhere_Comments_TX(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If QueryOption = "C" Then
			Me.m_DataQuery.AddCriteria("Comments_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Comments_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			Me.m_DataQuery.AddCriteria("Comments_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			Me.m_DataQuery.AddCriteria("Comments_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Comments_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
		Return
	End Sub

	''' <summary>
	''' IsNull test on Comments_TX.
	''' </summary>
	Public Sub SetWhere_Comments_TX_IsNull()
		Me.m_DataQuery.AddCriteria("Comments_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' IsDate gates the conversion so CDate only sees text it can parse. The criterion goes through
	''' AddCriteria with the full parsed value and no TruncDate setting, unlike DateTrunc below.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If IsDate(value) = False Then Return
		Me.m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Forwards with TruncDateField True, so by default the range is built with TruncDate set.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		Me.SetWhere_Creat_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' Fills the object returned by NewQueryCriteria field by field instead of calling AddCriteria.
	''' This is how Endvalue and TruncDate get set, since none of the AddCriteria calls here pass
	''' them.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		' A missing or blank start ends the call even when EndValue is a valid date, so there is
		' no end-only range.
		If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then Return
		' Both values parse: one Between criterion from start to end. They are passed in the order
		' given, with nothing swapping a reversed pair.
		If IsDate(StartValue) = True AndAlso IsDate(EndValue) = True Then
			With Me.m_DataQuery.NewQueryCriteria
				.colname = "Creat_DT"
				.value = CDate(StartValue)
				.Endvalue = CDate(EndValue)
				.op = GalriVik.DataqueryOps.Between
				.TruncDate = TruncDateField
			End With
		ElseIf IsDate(StartValue) = True Then
			With Me.m_DataQuery.NewQueryCriteria
				.colname = "Creat_DT"
				.value = CDate(StartValue)
				.op = GalriVik.DataqueryOps._Equals
				.TruncDate = TruncDateField
				.DataType = "DateTime"
			End With
		End If
		Return
	End Sub

	''' <summary>
	''' Equality on Creat_DT with TruncDate forced to True, built through NewQueryCriteria. It sets
	''' the same fields as the single-date branch of the three-argument Range called with True.
	''' </summary>
	Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If IsDate(value) = False Then Return
		With Me.m_DataQuery.NewQueryCriteria
			.colname = "Creat_DT"
			.value = CDate(value)
			.op = GalriVik.DataqueryOps._Equals
			.TruncDate = True
			.DataType = "DateTime"
		End With
	End Sub

	''' <summary>
	''' Takes a Date rather than text, so it has no guards. The caller must parse the value first,
	''' and whatever Date arrives is sent as is.
	''' </summary>
	Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
		Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' IsNull test on Creat_DT with the DateTime label.
	''' </summary>
	Public Sub SetWhere_Creat_DT_IsNull()
		Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Exact, flagless match on Creat_BY.
	''' </summary>
	Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Substring match on Creat_BY with the True flag.
	''' </summary>
	Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' Prefix match on Creat_BY.
	''' </summary>
	Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' Suffix match on Creat_BY.
	''' </summary>
	Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' True-flagged equality on Creat_BY.
	''' </summary>
	Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Option dispatcher for Creat_BY. Passing QueryOption as Nothing behaves like "E" because of
	''' how VB compares Nothing with an empty string.
	''' </summary>
	Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If QueryOption = "C" Then
			Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
		Return
	End Sub

	''' <summary>
	''' IsNull test on Creat_BY.
	''' </summary>
	Public Sub SetWhere_Creat_BY_IsNull()
		Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Mirrors the Creat_DT equality. Text that IsDate rejects returns quietly instead of letting
	''' CDate throw.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If IsDate(value) = False Then Return
		Me.m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Defaults TruncDateField to True, as the Creat_DT pair does.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		Me.SetWhere_Mod_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' Builds the Mod_DT criterion directly on the NewQueryCriteria result so that Endvalue and
	''' TruncDate can be set.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		' OrElse makes sure Trim is not called on a Nothing start.
		If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then Return
		' Two parsable dates: a single Between criterion. An unparsable end does not cause an
		' error; it sends control to the branch below.
		If IsDate(StartValue) = True AndAlso IsDate(EndValue) = True Then
			With Me.m_DataQuery.NewQueryCriteria
				.colname = "Mod_DT"
				.value = CDate(StartValue)
				.Endvalue = CDate(EndValue)
				.op = GalriVik.DataqueryOps.Between
				.TruncDate = TruncDateField
			End With
		ElseIf IsDate(StartValue) = True Then
			With Me.m_DataQuery.NewQueryCriteria
				.colname = "Mod_DT"
				.value = CDate(StartValue)
				.op = GalriVik.DataqueryOps._Equals
				.TruncDate = TruncDateField
				.DataType = "DateTime"
			End With
		End If
		Return
	End Sub

	''' <summary>
	''' Forced-truncation equality on Mod_DT, equivalent to a single-date Mod_DT range with
	''' truncation on.
	''' </summary>
	Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If IsDate(value) = False Then Return
		With Me.m_DataQuery.NewQueryCriteria
			.colname = "Mod_DT"
			.value = CDate(value)
			.op = GalriVik.DataqueryOps._Equals
			.TruncDate = True
			.DataType = "DateTime"
		End With
	End Sub

	''' <summary>
	''' No validation, because the parameter is already a Date.
	''' </summary>
	Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
		Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' IsNull test on Mod_DT.
	''' </summary>
	Public Sub SetWhere_Mod_DT_IsNull()
		Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Exact, flagless match on Mod_BY.
	''' </summary>
	Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Substring match on Mod_BY with the True flag.
	''' </summary>
	Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' Prefix match on Mod_BY.
	''' </summary>
	Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' Suffix match on Mod_BY.
	''' </summary>
	Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' True-flagged equality on Mod_BY.
	''' </summary>
	Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Option dispatcher for Mod_BY. Each recognised code adds exactly one criterion, and any other
	''' code adds none.
	''' </summary>
	Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If QueryOption = "C" Then
			Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
		Return
	End Sub

	''' <summary>
	''' IsNull test on Mod_BY.
	''' </summary>
	Public Sub SetWhere_Mod_BY_IsNull()
		Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Activ_YN is handled as free text: nothing limits the value to one character or a fixed set,
	''' so any non-blank string is sent.
	''' </summary>
	Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Substring match on Activ_YN with the True flag.
	''' </summary>
	Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' Prefix match on Activ_YN.
	''' </summary>
	Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' Suffix match on Activ_YN.
	''' </summary>
	Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' True-flagged equality on Activ_YN.
	''' </summary>
	Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Option dispatcher for Activ_YN, using the same C, E, SW, EW and ENC codes as the other text
	''' columns.
	''' </summary>
	Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If QueryOption = "C" Then
			Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
		Return
	End Sub

	''' <summary>
	''' IsNull test on Activ_YN.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IsNull()
		Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' "24" becomes 24D. "0" and non-numeric text add no criterion.
	''' </summary>
	Public Sub SetWhere_Case_Qty_NR_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If IsNumeric(value) = False OrElse CDbl(value) = 0 Then Return
		Me.m_DataQuery.AddCriteria("Case_Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Greater-than on Case_Qty_NR with the raw numeric text.
	''' </summary>
	Public Sub SetWhere_Case_Qty_NR_GreaterThan(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If IsNumeric(value) = False Then Return
		Me.m_DataQuery.AddCriteria("Case_Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' IsNull test on Case_Qty_NR.
	''' </summary>
	Public Sub SetWhere_Case_Qty_NR_IsNull()
		Me.m_DataQuery.AddCriteria("Case_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' "5.25" becomes 5.25D. A blank value returns at the Trim test before the numeric checks run.
	''' </summary>
	Public Sub SetWhere_Case_Cost_NR_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If IsNumeric(value) = False OrElse CDbl(value) = 0 Then Return
		Me.m_DataQuery.AddCriteria("Case_Cost_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Greater-than on Case_Cost_NR. Zero passes, unlike in the Equals variant.
	''' </summary>
	Public Sub SetWhere_Case_Cost_NR_GreaterThan(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If IsNumeric(value) = False Then Return
		Me.m_DataQuery.AddCriteria("Case_Cost_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' IsNull test on Case_Cost_NR.
	''' </summary>
	Public Sub SetWhere_Case_Cost_NR_IsNull()
		Me.m_DataQuery.AddCriteria("Case_Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Equality on Case_NR, following the same zero-means-skip rule as the other numeric Equals
	''' methods.
	''' </summary>
	Public Sub SetWhere_Case_NR_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If IsNumeric(value) = False OrElse CDbl(value) = 0 Then Return
		Me.m_DataQuery.AddCriteria("Case_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Greater-than on Case_NR with the text as typed.
	''' </summary>
	Public Sub SetWhere_Case_NR_GreaterThan(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If IsNumeric(value) = False Then Return
		Me.m_DataQuery.AddCriteria("Case_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' IsNull test on Case_NR.
	''' </summary>
	Public Sub SetWhere_Case_NR_IsNull()
		Me.m_DataQuery.AddCriteria("Case_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Handled as text, unlike PO_Dtl_ID, so "0" is a valid filter value here and no numeric check
	''' runs.
	''' </summary>
	Public Sub SetWhere_Local_PO_Dtl_ID_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Local_PO_Dtl_ID", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Substring match on Local_PO_Dtl_ID with the True flag. "12" would also match values that
	''' merely contain 12.
	''' </summary>
	Public Sub SetWhere_Local_PO_Dtl_ID_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Local_PO_Dtl_ID", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' Prefix match on Local_PO_Dtl_ID.
	''' </summary>
	Public Sub SetWhere_Local_PO_Dtl_ID_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Local_PO_Dtl_ID", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' Suffix match on Local_PO_Dtl_ID.
	''' </summary>
	Public Sub SetWhere_Local_PO_Dtl_ID_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Local_PO_Dtl_ID", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' True-flagged equality on Local_PO_Dtl_ID.
	''' </summary>
	Public Sub SetWhere_Local_PO_Dtl_ID_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Local_PO_Dtl_ID", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Option dispatcher for Local_PO_Dtl_ID. The value is never checked as a number, whichever
	''' branch is taken.
	''' </summary>
	Public Sub SetWhere_Local_PO_Dtl_ID(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If QueryOption = "C" Then
			Me.m_DataQuery.AddCriteria("Local_PO_Dtl_ID", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Local_PO_Dtl_ID", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			Me.m_DataQuery.AddCriteria("Local_PO_Dtl_ID", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			Me.m_DataQuery.AddCriteria("Local_PO_Dtl_ID", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Local_PO_Dtl_ID", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
		Return
	End Sub

	''' <summary>
	''' IsNull test on Local_PO_Dtl_ID with the String label.
	''' </summary>
	Public Sub SetWhere_Local_PO_Dtl_ID_IsNull()
		Me.m_DataQuery.AddCriteria("Local_PO_Dtl_ID", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Exact match on Updated_YN. Like Activ_YN, it accepts any non-blank text.
	''' </summary>
	Public Sub SetWhere_Updated_YN_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Updated_YN", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Substring match on Updated_YN.
	''' </summary>
	Public Sub SetWhere_Updated_YN_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Updated_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' Prefix match on Updated_YN.
	''' </summary>
	Public Sub SetWhere_Updated_YN_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Updated_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' Suffix match on Updated_YN.
	''' </summary>
	Public Sub SetWhere_Updated_YN_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Updated_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' True-flagged equality on Updated_YN.
	''' </summary>
	Public Sub SetWhere_Updated_YN_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Updated_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Option dispatcher for Updated_YN.
	''' </summary>
	Public Sub SetWhere_Updated_YN(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If QueryOption = "C" Then
			Me.m_DataQuery.AddCriteria("Updated_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Updated_YN", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			Me.m_DataQuery.AddCriteria("Updated_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			Me.m_DataQuery.AddCriteria("Updated_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Updated_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
		Return
	End Sub

	''' <summary>
	''' IsNull test on Updated_YN.
	''' </summary>
	Public Sub SetWhere_Updated_YN_IsNull()
		Me.m_DataQuery.AddCriteria("Updated_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Exact, flagless match on Discontinued_YN.
	''' </summary>
	Public Sub SetWhere_Discontinued_YN_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Substring match on Discontinued_YN.
	''' </summary>
	Public Sub SetWhere_Discontinued_YN_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' Prefix match on Discontinued_YN.
	''' </summary>
	Public Sub SetWhere_Discontinued_YN_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' Suffix match on Discontinued_YN.
	''' </summary>
	Public Sub SetWhere_Discontinued_YN_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' True-flagged equality on Discontinued_YN.
	''' </summary>
	Public Sub SetWhere_Discontinued_YN_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Option dispatcher for Discontinued_YN. An unknown option silently leaves the column
	''' unfiltered.
	''' </summary>
	Public Sub SetWhere_Discontinued_YN(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If QueryOption = "C" Then
			Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
		Return
	End Sub

	''' <summary>
	''' IsNull test on Discontinued_YN.
	''' </summary>
	Public Sub SetWhere_Discontinued_YN_IsNull()
		Me.m_DataQuery.AddCriteria("Discontinued_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Exact match on Ref_Item_CD, kept as text so leading zeros survive.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Substring match on Ref_Item_CD with the True flag.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' Prefix match on Ref_Item_CD.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' Suffix match on Ref_Item_CD.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' True-flagged equality on Ref_Item_CD.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Option dispatcher for Ref_Item_CD.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If QueryOption = "C" Then
			Me.m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			Me.m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			Me.m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
		Return
	End Sub

	''' <summary>
	''' IsNull test on Ref_Item_CD.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_IsNull()
		Me.m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Exact match on Category_Name_Tx. The column name is passed with the mixed case written here.
	''' </summary>
	Public Sub SetWhere_Category_Name_Tx_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Substring match on Category_Name_Tx.
	''' </summary>
	Public Sub SetWhere_Category_Name_Tx_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' Prefix match on Category_Name_Tx.
	''' </summary>
	Public Sub SetWhere_Category_Name_Tx_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' Suffix match on Category_Name_Tx.
	''' </summary>
	Public Sub SetWhere_Category_Name_Tx_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' True-flagged equality on Category_Name_Tx.
	''' </summary>
	Public Sub SetWhere_Category_Name_Tx_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Option dispatcher for Category_Name_Tx.
	''' </summary>
	Public Sub SetWhere_Category_Name_Tx(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If QueryOption = "C" Then
			Me.m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			Me.m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			Me.m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
		Return
	End Sub

	''' <summary>
	''' IsNull test on Category_Name_Tx.
	''' </summary>
	Public Sub SetWhere_Category_Name_Tx_IsNull()
		Me.m_DataQuery.AddCriteria("Category_Name_Tx", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Exact match on Dept_Name_Tx.
	''' </summary>
	Public Sub SetWhere_Dept_Name_Tx_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Substring match on Dept_Name_Tx.
	''' </summary>
	Public Sub SetWhere_Dept_Name_Tx_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' Prefix match on Dept_Name_Tx.
	''' </summary>
	Public Sub SetWhere_Dept_Name_Tx_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' Suffix match on Dept_Name_Tx.
	''' </summary>
	Public Sub SetWhere_Dept_Name_Tx_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' True-flagged equality on Dept_Name_Tx.
	''' </summary>
	Public Sub SetWhere_Dept_Name_Tx_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Option dispatcher for Dept_Name_Tx. For example, "Toys" with option "C" adds one Contains
	''' criterion.
	''' </summary>
	Public Sub SetWhere_Dept_Name_Tx(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If QueryOption = "C" Then
			Me.m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			Me.m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			Me.m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
		Return
	End Sub

	''' <summary>
	''' IsNull test on Dept_Name_Tx.
	''' </summary>
	Public Sub SetWhere_Dept_Name_Tx_IsNull()
		Me.m_DataQuery.AddCriteria("Dept_Name_Tx", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Exact match on Color_Name_TX.
	''' </summary>
	Public Sub SetWhere_Color_Name_TX_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Substring match on Color_Name_TX.
	''' </summary>
	Public Sub SetWhere_Color_Name_TX_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' Prefix match on Color_Name_TX.
	''' </summary>
	Public Sub SetWhere_Color_Name_TX_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' Suffix match on Color_Name_TX.
	''' </summary>
	Public Sub SetWhere_Color_Name_TX_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' True-flagged equality on Color_Name_TX.
	''' </summary>
	Public Sub SetWhere_Color_Name_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Option dispatcher for Color_Name_TX.
	''' </summary>
	Public Sub SetWhere_Color_Name_TX(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If QueryOption = "C" Then
			Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
		Return
	End Sub

	''' <summary>
	''' IsNull test on Color_Name_TX.
	''' </summary>
	Public Sub SetWhere_Color_Name_TX_IsNull()
		Me.m_DataQuery.AddCriteria("Color_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' ItemNum is matched as text, so "007" is sent as "007" and not as the number 7.
	''' </summary>
	Public Sub SetWhere_ItemNum_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Substring match on ItemNum with the True flag.
	''' </summary>
	Public Sub SetWhere_ItemNum_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' Prefix match on ItemNum.
	''' </summary>
	Public Sub SetWhere_ItemNum_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' Suffix match on ItemNum.
	''' </summary>
	Public Sub SetWhere_ItemNum_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' True-flagged equality on ItemNum.
	''' </summary>
	Public Sub SetWhere_ItemNum_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Option dispatcher for ItemNum.
	''' </summary>
	Public Sub SetWhere_ItemNum(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If QueryOption = "C" Then
			Me.m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			Me.m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			Me.m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
		Return
	End Sub

	''' <summary>
	''' IsNull test on ItemNum.
	''' </summary>
	Public Sub SetWhere_ItemNum_IsNull()
		Me.m_DataQuery.AddCriteria("ItemNum", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Exact match on Style_TX.
	''' </summary>
	Public Sub SetWhere_Style_TX_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Substring match on Style_TX.
	''' </summary>
	Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' Prefix match on Style_TX.
	''' </summary>
	Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' Suffix match on Style_TX.
	''' </summary>
	Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' True-flagged equality on Style_TX.
	''' </summary>
	Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Option dispatcher for Style_TX.
	''' </summary>
	Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If QueryOption = "C" Then
			Me.m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			Me.m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			Me.m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
		Return
	End Sub

	''' <summary>
	''' IsNull test on Style_TX.
	''' </summary>
	Public Sub SetWhere_Style_TX_IsNull()
		Me.m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Exact match on Size_TX. Sizes such as "10" stay text, so there is no zero rule here.
	''' </summary>
	Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Substring match on Size_TX.
	''' </summary>
	Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' Prefix match on Size_TX.
	''' </summary>
	Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' Suffix match on Size_TX.
	''' </summary>
	Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' True-flagged equality on Size_TX.
	''' </summary>
	Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Option dispatcher for Size_TX.
	''' </summary>
	Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If QueryOption = "C" Then
			Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
		Return
	End Sub

	''' <summary>
	''' IsNull test on Size_TX.
	''' </summary>
	Public Sub SetWhere_Size_TX_IsNull()
		Me.m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Exact match on Vendor_Name_TX.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Substring match on Vendor_Name_TX.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' Prefix match on Vendor_Name_TX.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' Suffix match on Vendor_Name_TX.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' True-flagged equality on Vendor_Name_TX.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Option dispatcher for Vendor_Name_TX.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If QueryOption = "C" Then
			Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
		Return
	End Sub

	''' <summary>
	''' IsNull test on Vendor_Name_TX.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_IsNull()
		Me.m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Numeric equality on Mfg_ID: "8" gives 8D, while "0" and non-numeric text are skipped.
	''' </summary>
	Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If IsNumeric(value) = False OrElse CDbl(value) = 0 Then Return
		Me.m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Greater-than on Mfg_ID with the unconverted text.
	''' </summary>
	Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If IsNumeric(value) = False Then Return
		Me.m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' IsNull test on Mfg_ID.
	''' </summary>
	Public Sub SetWhere_Mfg_ID_IsNull()
		Me.m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Local_PO_ID is handled as text, unlike the numeric PO_ID, so every string operator applies
	''' and zero is not skipped.
	''' </summary>
	Public Sub SetWhere_Local_PO_ID_Equals(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Local_PO_ID", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub

	''' <summary>
	''' Substring match on Local_PO_ID.
	''' </summary>
	Public Sub SetWhere_Local_PO_ID_Contains(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Local_PO_ID", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub

	''' <summary>
	''' Prefix match on Local_PO_ID.
	''' </summary>
	Public Sub SetWhere_Local_PO_ID_StartsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Local_PO_ID", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub

	''' <summary>
	''' Suffix match on Local_PO_ID.
	''' </summary>
	Public Sub SetWhere_Local_PO_ID_EndsWith(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Local_PO_ID", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub

	''' <summary>
	''' True-flagged equality on Local_PO_ID.
	''' </summary>
	Public Sub SetWhere_Local_PO_ID_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		Me.m_DataQuery.AddCriteria("Local_PO_ID", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub

	''' <summary>
	''' Option dispatcher for Local_PO_ID, with the same code table as the other text columns.
	''' </summary>
	Public Sub SetWhere_Local_PO_ID(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing Then Return
		If String.IsNullOrEmpty(value.Trim()) Then Return
		If QueryOption = "C" Then
			Me.m_DataQuery.AddCriteria("Local_PO_ID", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Local_PO_ID", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			Me.m_DataQuery.AddCriteria("Local_PO_ID", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			Me.m_DataQuery.AddCriteria("Local_PO_ID", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Local_PO_ID", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
		Return
	End Sub

	''' <summary>
	''' IsNull test on Local_PO_ID with the String label.
	''' </summary>
	Public Sub SetWhere_Local_PO_ID_IsNull()
		Me.m_DataQuery.AddCriteria("Local_PO_ID", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

End Class
