Imports GalriVik

''' <summary>
''' Builds the filter criteria for a customer sales detail report by adding them, one call at a
''' time, to the query object held by the inherited base helper. Each public setter targets one
''' column and one operator. It either calls AddCriteria with a column name, a value, a datatype tag
''' and an operator, or it takes a criterion from NewQueryCriteria and fills in its fields directly.
''' Text inputs are screened first: blank text, non-numeric text for numeric columns and non-date
''' text for the sale date add nothing instead of raising an error. Decimal-typed, Date-typed and
''' no-argument setters skip that screening. No setter here reads anything that another setter
''' writes.
''' </summary>
Public Class V_CustomerSalesDetailReportQueryHelper
	Inherits GalriVik.BaseQueryHelper

#Region " Where Conditions"

 #Region "Cust_ID"

	''' <summary>
	''' Zero counts as no filter and adds nothing, so Equals 0 cannot be requested through this
	''' method. Non-numeric text is ignored in the same way.
	''' </summary>
	Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
		' The Nothing test must come first. AndAlso short-circuits, so Trim is never called on
		' Nothing.
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			' Text that IsNumeric accepts but that lies outside the Decimal range, such as 1E30,
			' passes the zero test. CDec then throws an OverflowException. Parsing follows the
			' current culture.
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then  m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", DataqueryOps._Equals )
		End If
	End Sub

	''' <summary>
	''' Unlike Equals, zero is accepted here, so NotEquals 0 does add a criterion.
	''' </summary>
	Public Sub SetWhere_Cust_ID_NotEquals(ByVal value As String)
		' IsNullOrWhiteSpace rejects the same blank input as the Trim test in Equals.
		If value IsNot Nothing AndAlso String.IsNullOrWhiteSpace(value) = False Then
			' Only IsNumeric guards this branch, so "0" and "0.00" reach CDec and add Cust_ID
			' NotEqual 0, which is the case Equals refuses.
			If IsNumeric(value) Then  m_DataQuery.AddCriteria("Cust_ID", CDec(value),"Decimal", DataqueryOps.NotEqual )
		End If
	End Sub

	''' <summary>
	''' Blank and non-numeric text add nothing. Zero is a valid bound here.
	''' </summary>
	Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
		' Blank here covers Nothing, empty and whitespace-only text. For example "   " trims to
		' empty and is dropped before IsNumeric runs.
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			' Unlike Equals and NotEquals, this passes the original text to AddCriteria rather
			' than CDec(value), still under the Decimal tag. So "5.0" goes in as the string "5.0".
			If IsNumeric(value) Then  m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", DataqueryOps.GreaterThan )
		End If
	End Sub

	''' <summary>
	''' The Decimal overloads take no text, so they have no blank or numeric guard and always add a
	''' criterion. Zero is accepted.
	''' </summary>
	Public Sub SetWhere_Cust_ID_GreaterThanOrEqualTo(ByVal value As Decimal)
		 ' Negative bounds are not screened either: -1 is added as the bound -1.
		 m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", DataqueryOps.GreaterThanOrEqualTo )
	End Sub

	''' <summary>
	''' LessThan has no string overload, so text from a form must be converted by the caller. A
	''' failed conversion then surfaces in the caller instead of being skipped as it is in the
	''' string setters.
	''' </summary>
	Public Sub SetWhere_Cust_ID_LessThan(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", DataqueryOps.LessThan )
	End Sub

	''' <summary>
	''' Calling GreaterThanOrEqualTo with 100 and this with 200 makes two separate AddCriteria
	''' calls. Nothing in this class merges them into one range criterion.
	''' </summary>
	Public Sub SetWhere_Cust_ID_LessThanOrEqualTo(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", DataqueryOps.LessThanOrEqualTo )
	End Sub

	''' <summary>
	''' An empty list adds nothing. Count is read before anything else, so a Nothing list throws
	''' instead of being skipped.
	''' </summary>
	Public Sub SetWhere_Cust_ID_IN_List(ByVal values As List(Of String))
		' Only the count is tested. A list holding one blank string has Count 1 and is attached as
		' it is.
		If values.Count > 0 Then
			' The criterion comes from NewQueryCriteria and is filled in place. This method never
			' calls AddCriteria and sets no datatype on it.
			Dim qcrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qcrit.colname = "Cust_ID"
			' InQuery is the only operator set here. Neither value nor Endvalue is assigned.
			qcrit.op = DataqueryOps.InQuery
			' The values stay strings, and no numeric check is made on them here.
			qcrit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Takes no input and has no guard, so every call adds a criterion.
	''' </summary>
	Public Sub SetWhere_Cust_ID_IsNull()
		 ' There is no caller input, so String.Empty is passed as the value, with the same Decimal
		 ' tag the other Cust_ID setters use.
		 m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNull )
	End Sub

	''' <summary>
	''' Makes the same call as IsNull but with the IsNotNull operator. Repeated calls each make
	''' their own AddCriteria call.
	''' </summary>
	Public Sub SetWhere_Cust_ID_IsNotNull()
		 m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull )
	End Sub

 #End Region

 #Region "CustName"

	''' <summary>
	''' Blank or whitespace-only text adds nothing, so Equals cannot target an empty name. Non-blank
	''' text is passed untrimmed, so surrounding spaces take part in the match.
	''' </summary>
	Public Sub SetWhere_CustName_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 ' The E option of SetWhere_CustName makes this same call, so both paths produce
			 ' identical arguments.
			 m_DataQuery.AddCriteria("CustName", value, "String", DataqueryOps._Equals )
		End If
	End Sub

	''' <summary>
	''' Screens with IsNullOrWhiteSpace instead of Trim. Both reject Nothing, empty and
	''' whitespace-only text, so this accepts the same inputs as the other CustName setters.
	''' </summary>
	Public Sub SetWhere_CustName_NotEquals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrWhiteSpace(value) = False Then
			 ' The text goes in unchanged and without the trailing flag that Contains and the
			 ' other pattern setters pass.
			 m_DataQuery.AddCriteria("CustName", value,"String", DataqueryOps.NotEqual )
		End If
	End Sub

	''' <summary>
	''' The trailing True is the same flag EqualsNoCase adds to Equals. Contains, StartsWith and
	''' EndsWith all pass it.
	''' </summary>
	Public Sub SetWhere_CustName_Contains(ByVal value As String)
		' Only blank text is refused, so even a one-character fragment such as "a" becomes a
		' Contains criterion.
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("CustName", value, "String", DataqueryOps.Contains, True )
		End If
	End Sub

	''' <summary>
	''' A leading space is not trimmed, so " x" is handed to StartsWith with the space as its first
	''' character.
	''' </summary>
	Public Sub SetWhere_CustName_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("CustName", value, "String", DataqueryOps.StartsWith, True )
		End If
	End Sub

	''' <summary>
	''' Same guard and same trailing flag as StartsWith; only the operator differs.
	''' </summary>
	Public Sub SetWhere_CustName_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("CustName", value, "String", DataqueryOps.EndsWith, True )
		End If
	End Sub

	''' <summary>
	''' Identical to Equals apart from the trailing True argument.
	''' </summary>
	Public Sub SetWhere_CustName_EqualsNoCase(ByVal value As String)
		' The ENC branch of SetWhere_CustName reaches this same AddCriteria call.
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("CustName", value, "String", DataqueryOps._Equals , True)
		End If
	End Sub

	''' <summary>
	''' Picks the operator from a short option code: C is Contains, E is Equals, SW is StartsWith,
	''' EW is EndsWith and ENC is Equals with the trailing True flag. Any other code adds no
	''' criterion and raises no error. A blank value adds nothing whatever the code.
	''' </summary>
	Public Sub SetWhere_CustName(byval value as string , byval QueryOption as string)
		' Under VB string equality a Nothing option compares equal to String.Empty, so an unset
		' option is handled as E.
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			' The branches are tested top to bottom and the first match wins, so one call adds at
			' most one criterion.
			If QueryOption = "C" Then 
				 m_DataQuery.AddCriteria("CustName", value, "String", DataqueryOps.Contains, True )
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				 ' This is the same call SetWhere_CustName_Equals makes, with no trailing flag.
				 m_DataQuery.AddCriteria("CustName", value, "String", DataqueryOps._Equals )
			ElseIf QueryOption =  "SW"  Then 
				 ' SW and EW reach the same calls as SetWhere_CustName_StartsWith and
				 ' SetWhere_CustName_EndsWith.
				 m_DataQuery.AddCriteria("CustName", value, "String", DataqueryOps.StartsWith, True )
			ElseIf QueryOption = "EW"   Then 
				 m_DataQuery.AddCriteria("CustName", value, "String", DataqueryOps.EndsWith, True )
				
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				 ' ENC differs from E only by the trailing True argument, which is the same call
				 ' SetWhere_CustName_EqualsNoCase makes.
				 m_DataQuery.AddCriteria("CustName", value, "String", DataqueryOps._Equals , True)
			End If
		End If
	End Sub


	''' <summary>
	''' An empty list is skipped. A Nothing list fails on Count.
	''' </summary>
	Public Sub SetWhere_CustName_IN_List(ByVal values As List(Of String))
		' Entries are not trimmed or de-duplicated here. If "A" and " A" are in one list, both are
		' attached.
		If values.Count > 0 Then
			' The criterion is configured in place on the object NewQueryCriteria returns, as in
			' every IN_List setter in this class.
			Dim qcrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qcrit.colname = "CustName"
			qcrit.op = DataqueryOps.InQuery
			qcrit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' No value is needed, and every call adds the criterion.
	''' </summary>
	Public Sub SetWhere_CustName_IsNull()
		 ' Tagged String to match the other CustName setters, whereas the ID columns use Decimal.
		 m_DataQuery.AddCriteria("CustName", String.Empty, "String", DataqueryOps.IsNull )
	End Sub

	''' <summary>
	''' Each call reaches AddCriteria with the IsNotNull operator; nothing is checked first.
	''' </summary>
	Public Sub SetWhere_CustName_IsNotNull()
		 m_DataQuery.AddCriteria("CustName", String.Empty, "String", DataqueryOps.IsNotNull )
	End Sub

 #End Region

 #Region "Item_ID"

	''' <summary>
	''' Zero and non-numeric text add nothing. Only a non-zero number filters by item.
	''' </summary>
	Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
		' For example, "7" passes and 7 is added as a Decimal. "0" gives CDbl 0 and adds nothing.
		' "abc" fails IsNumeric, so CDbl is never reached for it.
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			' An out-of-range number passes IsNumeric and the zero test, then makes CDec throw.
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then  m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals )
		End If
	End Sub

	''' <summary>
	''' Zero is allowed here, unlike in Equals above.
	''' </summary>
	Public Sub SetWhere_Item_ID_NotEquals(ByVal value As String)
		' "0" is numeric, so it is converted and added as Item_ID NotEqual 0.
		If value IsNot Nothing AndAlso String.IsNullOrWhiteSpace(value) = False Then
			If IsNumeric(value) Then  m_DataQuery.AddCriteria("Item_ID", CDec(value),"Decimal", DataqueryOps.NotEqual )
		End If
	End Sub

	''' <summary>
	''' The string-taking comparisons for Item_ID are Equals, NotEquals and GreaterThan.
	''' GreaterThanOrEqualTo, LessThan and LessThanOrEqualTo take Decimal.
	''' </summary>
	Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			' Passes the checked text itself rather than CDec(value), so "3.50" is handed on as
			' that string with the Decimal tag.
			If IsNumeric(value) Then  m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan )
		End If
	End Sub

	''' <summary>
	''' No guard on the Decimal overloads; each call adds a criterion.
	''' </summary>
	Public Sub SetWhere_Item_ID_GreaterThanOrEqualTo(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThanOrEqualTo )
	End Sub

	''' <summary>
	''' A Decimal input means no IsNumeric or zero check runs, and LessThan 0 is added like any
	''' other bound.
	''' </summary>
	Public Sub SetWhere_Item_ID_LessThan(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.LessThan )
	End Sub

	''' <summary>
	''' Inclusive counterpart of LessThan, and equally unscreened.
	''' </summary>
	Public Sub SetWhere_Item_ID_LessThanOrEqualTo(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.LessThanOrEqualTo )
	End Sub

	''' <summary>
	''' Skipped for an empty list. The list itself must not be Nothing.
	''' </summary>
	Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
		' Only an empty list is skipped. The strings inside are not checked as numbers, although
		' the other Item_ID setters use the Decimal tag.
		If values.Count > 0 Then
			Dim qcrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qcrit.colname = "Item_ID"
			qcrit.op = DataqueryOps.InQuery
			qcrit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' No input and no guard. String.Empty goes in the value argument under the Decimal tag.
	''' </summary>
	Public Sub SetWhere_Item_ID_IsNull()
		 m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull )
	End Sub

	''' <summary>
	''' Same as IsNull but with the IsNotNull operator.
	''' </summary>
	Public Sub SetWhere_Item_ID_IsNotNull()
		 m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull )
	End Sub

 #End Region

 #Region "SKU_TX"

	''' <summary>
	''' Non-blank text is used as given, without trimming.
	''' </summary>
	Public Sub SetWhere_SKU_TX_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 ' Plain Equals with no trailing flag. The E option of SetWhere_SKU_TX makes the same
			 ' call.
			 m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps._Equals )
		End If
	End Sub

	''' <summary>
	''' IsNullOrWhiteSpace refuses whitespace-only SKUs; anything else goes in unchanged.
	''' </summary>
	Public Sub SetWhere_SKU_TX_NotEquals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrWhiteSpace(value) = False Then
			 m_DataQuery.AddCriteria("SKU_TX", value,"String", DataqueryOps.NotEqual )
		End If
	End Sub

	''' <summary>
	''' Contains passes True as its final argument, as every pattern setter on a text column here
	''' does.
	''' </summary>
	Public Sub SetWhere_SKU_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.Contains, True )
		End If
	End Sub

	''' <summary>
	''' A prefix such as "AB" is passed as given, without trimming.
	''' </summary>
	Public Sub SetWhere_SKU_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.StartsWith, True )
		End If
	End Sub

	''' <summary>
	''' Same guard and flag as StartsWith; only the operator differs.
	''' </summary>
	Public Sub SetWhere_SKU_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.EndsWith, True )
		End If
	End Sub

	''' <summary>
	''' The ENC option of SetWhere_SKU_TX reaches this same call.
	''' </summary>
	Public Sub SetWhere_SKU_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps._Equals , True)
		End If
	End Sub

	''' <summary>
	''' Option codes as in SetWhere_CustName. An unrecognised code adds nothing, and an empty or
	''' unset code means Equals.
	''' </summary>
	Public Sub SetWhere_SKU_TX(byval value as string , byval QueryOption as string)
		' For example, "AB" with "SW" adds one flagged StartsWith criterion, while "AB" with "X"
		' adds none and raises nothing.
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			' Codes are compared as whole strings, so " C" with a leading space matches no branch.
			If QueryOption = "C" Then 
				 m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.Contains, True )
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				 m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps._Equals )
			ElseIf QueryOption =  "SW"  Then 
				 m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.StartsWith, True )
			ElseIf QueryOption = "EW"   Then 
				 m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.EndsWith, True )
				
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				 ' Reached for ENC. It adds Equals with the trailing True flag.
				 m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps._Equals , True)
			End If
		End If
	End Sub


	''' <summary>
	''' An empty list adds no criterion. A Nothing list throws.
	''' </summary>
	Public Sub SetWhere_SKU_TX_IN_List(ByVal values As List(Of String))
		' A list whose only entry is an empty string still has Count 1 and is attached.
		If values.Count > 0 Then
			' The criterion object is obtained and configured here rather than passed to
			' AddCriteria.
			Dim qcrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qcrit.colname = "SKU_TX"
			qcrit.op = DataqueryOps.InQuery
			qcrit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' No guard. Each call passes String.Empty under the String tag.
	''' </summary>
	Public Sub SetWhere_SKU_TX_IsNull()
		 m_DataQuery.AddCriteria("SKU_TX", String.Empty, "String", DataqueryOps.IsNull )
	End Sub

	''' <summary>
	''' Counterpart of IsNull with the IsNotNull operator.
	''' </summary>
	Public Sub SetWhere_SKU_TX_IsNotNull()
		 m_DataQuery.AddCriteria("SKU_TX", String.Empty, "String", DataqueryOps.IsNotNull )
	End Sub

 #End Region

 #Region "ExtPrice"

	''' <summary>
	''' A line whose ExtPrice is zero cannot be matched through Equals. The Decimal comparison
	''' setters accept zero.
	''' </summary>
	Public Sub SetWhere_ExtPrice_Equals(ByVal value As String)
		' "19.99" adds Equals 19.99. "0", "0.00" and "-0" all give CDbl 0 and add nothing.
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			' CDec throws OverflowException for numeric text beyond the Decimal range.
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then  m_DataQuery.AddCriteria("ExtPrice", CDec(value), "Decimal", DataqueryOps._Equals )
		End If
	End Sub

	''' <summary>
	''' Zero passes here, so NotEquals 0 is a usable filter on ExtPrice.
	''' </summary>
	Public Sub SetWhere_ExtPrice_NotEquals(ByVal value As String)
		' Negative text such as "-5" passes IsNumeric and is added as -5.
		If value IsNot Nothing AndAlso String.IsNullOrWhiteSpace(value) = False Then
			If IsNumeric(value) Then  m_DataQuery.AddCriteria("ExtPrice", CDec(value),"Decimal", DataqueryOps.NotEqual )
		End If
	End Sub

	''' <summary>
	''' Blank and non-numeric text are ignored. Zero and negative bounds are accepted.
	''' </summary>
	Public Sub SetWhere_ExtPrice_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			' The text itself is handed on, so "10.50" arrives as the string "10.50" with the
			' Decimal tag.
			If IsNumeric(value) Then  m_DataQuery.AddCriteria("ExtPrice", value, "Decimal", DataqueryOps.GreaterThan )
		End If
	End Sub

	''' <summary>
	''' The Decimal overloads always add a criterion.
	''' </summary>
	Public Sub SetWhere_ExtPrice_GreaterThanOrEqualTo(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("ExtPrice", value, "Decimal", DataqueryOps.GreaterThanOrEqualTo )
	End Sub

	''' <summary>
	''' Takes a Decimal, so there is nothing to screen, and LessThan 0 is added as given.
	''' </summary>
	Public Sub SetWhere_ExtPrice_LessThan(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("ExtPrice", value, "Decimal", DataqueryOps.LessThan )
	End Sub

	''' <summary>
	''' Inclusive form of LessThan, and equally unguarded.
	''' </summary>
	Public Sub SetWhere_ExtPrice_LessThanOrEqualTo(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("ExtPrice", value, "Decimal", DataqueryOps.LessThanOrEqualTo )
	End Sub

	''' <summary>
	''' An empty list is skipped. Callers must pass a list, not Nothing.
	''' </summary>
	Public Sub SetWhere_ExtPrice_IN_List(ByVal values As List(Of String))
		' Prices in the list stay strings and are not checked as numbers before being attached.
		If values.Count > 0 Then
			Dim qcrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qcrit.colname = "ExtPrice"
			qcrit.op = DataqueryOps.InQuery
			qcrit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' No input, so String.Empty is passed as the value under the Decimal tag.
	''' </summary>
	Public Sub SetWhere_ExtPrice_IsNull()
		 m_DataQuery.AddCriteria("ExtPrice", String.Empty, "Decimal", DataqueryOps.IsNull )
	End Sub

	''' <summary>
	''' Each call reaches AddCriteria with IsNotNull; there is no check.
	''' </summary>
	Public Sub SetWhere_ExtPrice_IsNotNull()
		 m_DataQuery.AddCriteria("ExtPrice", String.Empty, "Decimal", DataqueryOps.IsNotNull )
	End Sub

 #End Region

 #Region "Dept_ID"

	''' <summary>
	''' Zero is treated as no department filter, and non-numeric text is ignored.
	''' </summary>
	Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
		' CDec runs only after both IsNumeric and the non-zero test pass, so "0" and "abc" never
		' reach it.
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then  m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals )
		End If
	End Sub

	''' <summary>
	''' Accepts zero, unlike Dept_ID Equals.
	''' </summary>
	Public Sub SetWhere_Dept_ID_NotEquals(ByVal value As String)
		' "0" is converted and added as Dept_ID NotEqual 0.
		If value IsNot Nothing AndAlso String.IsNullOrWhiteSpace(value) = False Then
			If IsNumeric(value) Then  m_DataQuery.AddCriteria("Dept_ID", CDec(value),"Decimal", DataqueryOps.NotEqual )
		End If
	End Sub

	''' <summary>
	''' Takes text and screens it for blankness and IsNumeric, but passes the unconverted text on.
	''' </summary>
	Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			If IsNumeric(value) Then  m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan )
		End If
	End Sub

	''' <summary>
	''' No guard on Decimal bounds; zero and negative values are added as given.
	''' </summary>
	Public Sub SetWhere_Dept_ID_GreaterThanOrEqualTo(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThanOrEqualTo )
	End Sub

	''' <summary>
	''' Decimal input, so no screening, and every call reaches AddCriteria.
	''' </summary>
	Public Sub SetWhere_Dept_ID_LessThan(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.LessThan )
	End Sub

	''' <summary>
	''' Inclusive counterpart of LessThan with the same lack of checks.
	''' </summary>
	Public Sub SetWhere_Dept_ID_LessThanOrEqualTo(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.LessThanOrEqualTo )
	End Sub

	''' <summary>
	''' No criterion for an empty list; a Nothing list fails on Count.
	''' </summary>
	Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String))
		' Only emptiness is tested. Entries are attached without numeric checks.
		If values.Count > 0 Then
			Dim qcrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qcrit.colname = "Dept_ID"
			qcrit.op = DataqueryOps.InQuery
			qcrit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' String.Empty goes in the value argument because there is no caller input.
	''' </summary>
	Public Sub SetWhere_Dept_ID_IsNull()
		 m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull )
	End Sub

	''' <summary>
	''' Same as IsNull but with IsNotNull.
	''' </summary>
	Public Sub SetWhere_Dept_ID_IsNotNull()
		 m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull )
	End Sub

 #End Region

 #Region "Category_ID"

	''' <summary>
	''' Category_ID Equals skips zero and non-numeric input.
	''' </summary>
	Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
		' For example, "12" adds Equals 12 as a Decimal, and "0.0" adds nothing because CDbl gives
		' 0.
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then  m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", DataqueryOps._Equals )
		End If
	End Sub

	''' <summary>
	''' NotEquals adds a criterion for zero too.
	''' </summary>
	Public Sub SetWhere_Category_ID_NotEquals(ByVal value As String)
		' Whitespace-only text is refused; "0" is accepted and converted.
		If value IsNot Nothing AndAlso String.IsNullOrWhiteSpace(value) = False Then
			If IsNumeric(value) Then  m_DataQuery.AddCriteria("Category_ID", CDec(value),"Decimal", DataqueryOps.NotEqual )
		End If
	End Sub

	''' <summary>
	''' Screens blank and non-numeric text, then passes the original text on rather than a Decimal.
	''' </summary>
	Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			If IsNumeric(value) Then  m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThan )
		End If
	End Sub

	''' <summary>
	''' Decimal input, so every call reaches AddCriteria with no check.
	''' </summary>
	Public Sub SetWhere_Category_ID_GreaterThanOrEqualTo(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThanOrEqualTo )
	End Sub

	''' <summary>
	''' Zero and negative bounds pass straight through.
	''' </summary>
	Public Sub SetWhere_Category_ID_LessThan(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.LessThan )
	End Sub

	''' <summary>
	''' Inclusive form of LessThan, with no guard.
	''' </summary>
	Public Sub SetWhere_Category_ID_LessThanOrEqualTo(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.LessThanOrEqualTo )
	End Sub

	''' <summary>
	''' Empty lists are ignored; Nothing is not accepted.
	''' </summary>
	Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))
		' A list of numeric-looking strings is attached without conversion.
		If values.Count > 0 Then
			Dim qcrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qcrit.colname = "Category_ID"
			qcrit.op = DataqueryOps.InQuery
			qcrit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' No input is taken, and String.Empty is passed under the Decimal tag.
	''' </summary>
	Public Sub SetWhere_Category_ID_IsNull()
		 m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull )
	End Sub

	''' <summary>
	''' Counterpart of IsNull with IsNotNull.
	''' </summary>
	Public Sub SetWhere_Category_ID_IsNotNull()
		 m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull )
	End Sub

 #End Region

 #Region "Sub_Category_ID"

	''' <summary>
	''' Sub_Category_ID Equals skips zero, so 0 cannot be selected this way.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)
		' "4" passes and 4 is added. "-0" gives CDbl 0 and is skipped just like "0".
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then  m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", DataqueryOps._Equals )
		End If
	End Sub

	''' <summary>
	''' Unlike Equals, NotEquals accepts zero, so "0" adds Sub_Category_ID NotEqual 0.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_NotEquals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrWhiteSpace(value) = False Then
			' Converted with CDec before the call, as in Equals.
			If IsNumeric(value) Then  m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value),"Decimal", DataqueryOps.NotEqual )
		End If
	End Sub

	''' <summary>
	''' Passes the screened text, not its Decimal value.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			If IsNumeric(value) Then  m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", DataqueryOps.GreaterThan )
		End If
	End Sub

	''' <summary>
	''' Every call adds the bound, with no screening of zero or negative values.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_GreaterThanOrEqualTo(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", DataqueryOps.GreaterThanOrEqualTo )
	End Sub

	''' <summary>
	''' Decimal input, so there is nothing to check.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_LessThan(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", DataqueryOps.LessThan )
	End Sub

	''' <summary>
	''' Inclusive counterpart of LessThan.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_LessThanOrEqualTo(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", DataqueryOps.LessThanOrEqualTo )
	End Sub

	''' <summary>
	''' Empty list skipped; the list must not be Nothing.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_IN_List(ByVal values As List(Of String))
		' Only emptiness is tested before the list is attached.
		If values.Count > 0 Then
			Dim qcrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qcrit.colname = "Sub_Category_ID"
			qcrit.op = DataqueryOps.InQuery
			qcrit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' No guard. String.Empty is passed as the value with the Decimal tag.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_IsNull()
		 m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull )
	End Sub

	''' <summary>
	''' Same as IsNull but with IsNotNull.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_IsNotNull()
		 m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull )
	End Sub

 #End Region

 #Region "Dept"

	''' <summary>
	''' Blank text adds nothing. Other text is passed untrimmed.
	''' </summary>
	Public Sub SetWhere_Dept_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 ' No trailing flag, unlike the Contains, StartsWith, EndsWith and EqualsNoCase
			 ' setters for Dept.
			 m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals )
		End If
	End Sub

	''' <summary>
	''' IsNullOrWhiteSpace rejects the same blank inputs as the Trim test the other Dept setters
	''' use.
	''' </summary>
	Public Sub SetWhere_Dept_NotEquals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrWhiteSpace(value) = False Then
			 m_DataQuery.AddCriteria("Dept", value,"String", DataqueryOps.NotEqual )
		End If
	End Sub

	''' <summary>
	''' One-character fragments pass the guard; only blank text is refused.
	''' </summary>
	Public Sub SetWhere_Dept_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.Contains, True )
		End If
	End Sub

	''' <summary>
	''' The prefix is passed untrimmed.
	''' </summary>
	Public Sub SetWhere_Dept_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.StartsWith, True )
		End If
	End Sub

	''' <summary>
	''' Only the operator differs from StartsWith.
	''' </summary>
	Public Sub SetWhere_Dept_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.EndsWith, True )
		End If
	End Sub

	''' <summary>
	''' The ENC option of SetWhere_Dept makes this same call.
	''' </summary>
	Public Sub SetWhere_Dept_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals , True)
		End If
	End Sub

	''' <summary>
	''' Same option codes as SetWhere_CustName. An empty or unset option means Equals, and unknown
	''' codes add nothing.
	''' </summary>
	Public Sub SetWhere_Dept(byval value as string , byval QueryOption as string)
		' The value is checked once, before any option is compared, so each branch below works on
		' text already known to be non-blank.
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			' Codes are compared as whole strings, so " C" with a space, or any other unlisted
			' code, matches nothing and adds no criterion.
			If QueryOption = "C" Then 
				 m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.Contains, True )
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				 ' E or an empty option lands here, without the trailing flag.
				 m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals )
			ElseIf QueryOption =  "SW"  Then 
				 m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.StartsWith, True )
			ElseIf QueryOption = "EW"   Then 
				 m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.EndsWith, True )
				
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				 m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals , True)
			End If
		End If
	End Sub


	''' <summary>
	''' An empty list adds nothing.
	''' </summary>
	Public Sub SetWhere_Dept_IN_List(ByVal values As List(Of String))
		' Department names are attached as given, untrimmed.
		If values.Count > 0 Then
			Dim qcrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qcrit.colname = "Dept"
			qcrit.op = DataqueryOps.InQuery
			qcrit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' No input and no check; String.Empty is passed under the String tag.
	''' </summary>
	Public Sub SetWhere_Dept_IsNull()
		 m_DataQuery.AddCriteria("Dept", String.Empty, "String", DataqueryOps.IsNull )
	End Sub

	''' <summary>
	''' Counterpart of IsNull with IsNotNull.
	''' </summary>
	Public Sub SetWhere_Dept_IsNotNull()
		 m_DataQuery.AddCriteria("Dept", String.Empty, "String", DataqueryOps.IsNotNull )
	End Sub

 #End Region

 #Region "Category"

	''' <summary>
	''' Blank or whitespace-only category text is ignored.
	''' </summary>
	Public Sub SetWhere_Category_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 ' Plain Equals, matching what the E option of SetWhere_Category adds.
			 m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals )
		End If
	End Sub

	''' <summary>
	''' IsNullOrWhiteSpace here and the Trim test elsewhere reject the same inputs.
	''' </summary>
	Public Sub SetWhere_Category_NotEquals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrWhiteSpace(value) = False Then
			 m_DataQuery.AddCriteria("Category", value,"String", DataqueryOps.NotEqual )
		End If
	End Sub

	''' <summary>
	''' Contains passes True as its last argument, as every pattern setter here does.
	''' </summary>
	Public Sub SetWhere_Category_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.Contains, True )
		End If
	End Sub

	''' <summary>
	''' The prefix keeps any leading spaces.
	''' </summary>
	Public Sub SetWhere_Category_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.StartsWith, True )
		End If
	End Sub

	''' <summary>
	''' Same guard and flag as StartsWith.
	''' </summary>
	Public Sub SetWhere_Category_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.EndsWith, True )
		End If
	End Sub

	''' <summary>
	''' Equals with the trailing True, also reached through the ENC option.
	''' </summary>
	Public Sub SetWhere_Category_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals , True)
		End If
	End Sub

	''' <summary>
	''' C, E, SW, EW and ENC are the only codes that add a criterion.
	''' </summary>
	Public Sub SetWhere_Category(byval value as string , byval QueryOption as string)
		' A Nothing option equals String.Empty in these VB comparisons, so an unset option takes
		' the E branch instead of being ignored.
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			If QueryOption = "C" Then 
				 m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.Contains, True )
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				 m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals )
			ElseIf QueryOption =  "SW"  Then 
				 m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.StartsWith, True )
			ElseIf QueryOption = "EW"   Then 
				 m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.EndsWith, True )
				
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				 m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals , True)
			End If
		End If
	End Sub


	''' <summary>
	''' Skipped for an empty list.
	''' </summary>
	Public Sub SetWhere_Category_IN_List(ByVal values As List(Of String))
		' Only emptiness is checked before the list is attached.
		If values.Count > 0 Then
			Dim qcrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qcrit.colname = "Category"
			qcrit.op = DataqueryOps.InQuery
			qcrit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' No guard; each call reaches AddCriteria.
	''' </summary>
	Public Sub SetWhere_Category_IsNull()
		 m_DataQuery.AddCriteria("Category", String.Empty, "String", DataqueryOps.IsNull )
	End Sub

	''' <summary>
	''' Same as IsNull with the IsNotNull operator.
	''' </summary>
	Public Sub SetWhere_Category_IsNotNull()
		 m_DataQuery.AddCriteria("Category", String.Empty, "String", DataqueryOps.IsNotNull )
	End Sub

 #End Region

 #Region "SubCategory"

	''' <summary>
	''' Blank text is ignored and other text is used untrimmed.
	''' </summary>
	Public Sub SetWhere_SubCategory_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 ' No trailing flag; EqualsNoCase below is the flagged form.
			 m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps._Equals )
		End If
	End Sub

	''' <summary>
	''' Refuses Nothing, empty and whitespace-only text, then adds the text unchanged.
	''' </summary>
	Public Sub SetWhere_SubCategory_NotEquals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrWhiteSpace(value) = False Then
			 m_DataQuery.AddCriteria("SubCategory", value,"String", DataqueryOps.NotEqual )
		End If
	End Sub

	''' <summary>
	''' Contains with the trailing True; only blank text is refused.
	''' </summary>
	Public Sub SetWhere_SubCategory_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps.Contains, True )
		End If
	End Sub

	''' <summary>
	''' Prefix passed untrimmed, with the trailing True.
	''' </summary>
	Public Sub SetWhere_SubCategory_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps.StartsWith, True )
		End If
	End Sub

	''' <summary>
	''' Same as StartsWith apart from the operator.
	''' </summary>
	Public Sub SetWhere_SubCategory_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps.EndsWith, True )
		End If
	End Sub

	''' <summary>
	''' Reached as well through the ENC option of SetWhere_SubCategory.
	''' </summary>
	Public Sub SetWhere_SubCategory_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps._Equals , True)
		End If
	End Sub

	''' <summary>
	''' An empty or unset option selects Equals. Unrecognised codes do nothing.
	''' </summary>
	Public Sub SetWhere_SubCategory(byval value as string , byval QueryOption as string)
		' For example, "X" with "EW" adds one flagged EndsWith criterion, while "X" with "Q" adds
		' nothing.
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			' The first matching branch wins and the rest are not tested.
			If QueryOption = "C" Then 
				 m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps.Contains, True )
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				 m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps._Equals )
			ElseIf QueryOption =  "SW"  Then 
				 m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps.StartsWith, True )
			ElseIf QueryOption = "EW"   Then 
				 m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps.EndsWith, True )
				
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				 m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps._Equals , True)
			End If
		End If
	End Sub


	''' <summary>
	''' An empty list adds nothing.
	''' </summary>
	Public Sub SetWhere_SubCategory_IN_List(ByVal values As List(Of String))
		' Subcategory names in the list are not trimmed or checked.
		If values.Count > 0 Then
			Dim qcrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qcrit.colname = "SubCategory"
			qcrit.op = DataqueryOps.InQuery
			qcrit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' String.Empty is passed because there is no caller input.
	''' </summary>
	Public Sub SetWhere_SubCategory_IsNull()
		 m_DataQuery.AddCriteria("SubCategory", String.Empty, "String", DataqueryOps.IsNull )
	End Sub

	''' <summary>
	''' Counterpart of IsNull.
	''' </summary>
	Public Sub SetWhere_SubCategory_IsNotNull()
		 m_DataQuery.AddCriteria("SubCategory", String.Empty, "String", DataqueryOps.IsNotNull )
	End Sub

 #End Region

 #Region "Store_ID"

	''' <summary>
	''' Zero and non-numeric text add no store filter.
	''' </summary>
	Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			' CDec can throw OverflowException for numeric text beyond the Decimal range.
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then  m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals )
		End If
	End Sub

	''' <summary>
	''' Zero is accepted here.
	''' </summary>
	Public Sub SetWhere_Store_ID_NotEquals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrWhiteSpace(value) = False Then
			If IsNumeric(value) Then  m_DataQuery.AddCriteria("Store_ID", CDec(value),"Decimal", DataqueryOps.NotEqual )
		End If
	End Sub

	Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			If IsNumeric(value) Then  m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan )
		End If
	End Sub

	Public Sub SetWhere_Store_ID_GreaterThanOrEqualTo(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThanOrEqualTo )
	End Sub

	Public Sub SetWhere_Store_ID_LessThan(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.LessThan )
	End Sub

	Public Sub SetWhere_Store_ID_LessThanOrEqualTo(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.LessThanOrEqualTo )
	End Sub

	''' <summary>
	''' Store numbers arrive as strings and are not checked as numbers here. An empty list is
	''' skipped.
	''' </summary>
	Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim qcrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qcrit.colname = "Store_ID"
			qcrit.op = DataqueryOps.InQuery
			qcrit.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Store_ID_IsNull()
		 m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull )
	End Sub

	Public Sub SetWhere_Store_ID_IsNotNull()
		 m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull )
	End Sub

 #End Region

 #Region "Vendor_Name_TX"

	''' <summary>
	''' Blank text adds nothing. Other text keeps its surrounding spaces.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 ' Same call as the E option of SetWhere_Vendor_Name_TX.
			 m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals )
		End If
	End Sub

	''' <summary>
	''' Blank test via IsNullOrWhiteSpace; accepted text is not trimmed.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_NotEquals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrWhiteSpace(value) = False Then
			 m_DataQuery.AddCriteria("Vendor_Name_TX", value,"String", DataqueryOps.NotEqual )
		End If
	End Sub

	''' <summary>
	''' Contains with the trailing True; a single character is enough to pass.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True )
		End If
	End Sub

	''' <summary>
	''' The prefix is used exactly as given.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True )
		End If
	End Sub

	''' <summary>
	''' Only the operator differs from StartsWith.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True )
		End If
	End Sub

	''' <summary>
	''' Same arguments the ENC option produces.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals , True)
		End If
	End Sub

	''' <summary>
	''' Option codes as in SetWhere_CustName. An empty or unset option means Equals.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX(byval value as string , byval QueryOption as string)
		' The blank check comes first, so an option code has no effect when the value is blank.
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			' Codes are compared as whole strings, so "CW" is not read as C and adds nothing.
			If QueryOption = "C" Then 
				 m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True )
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				 m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals )
			ElseIf QueryOption =  "SW"  Then 
				 m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True )
			ElseIf QueryOption = "EW"   Then 
				 m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True )
				
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				 m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals , True)
			End If
		End If
	End Sub


	''' <summary>
	''' Skipped when the list is empty. The list must not be Nothing.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_IN_List(ByVal values As List(Of String))
		' Vendor names in the list are attached untrimmed and unchecked.
		If values.Count > 0 Then
			Dim qcrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qcrit.colname = "Vendor_Name_TX"
			qcrit.op = DataqueryOps.InQuery
			qcrit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' No guard; String.Empty is passed under the String tag.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_IsNull()
		 m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNull )
	End Sub

	''' <summary>
	''' Counterpart of IsNull.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
		 m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull )
	End Sub

 #End Region

 #Region "Style_TX"

	''' <summary>
	''' Blank text is ignored.
	''' </summary>
	Public Sub SetWhere_Style_TX_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 ' Plain Equals with no trailing flag.
			 m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals )
		End If
	End Sub

	''' <summary>
	''' Whitespace-only style text is refused; other text goes in unchanged.
	''' </summary>
	Public Sub SetWhere_Style_TX_NotEquals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrWhiteSpace(value) = False Then
			 m_DataQuery.AddCriteria("Style_TX", value,"String", DataqueryOps.NotEqual )
		End If
	End Sub

	''' <summary>
	''' Contains with the trailing True.
	''' </summary>
	Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True )
		End If
	End Sub

	''' <summary>
	''' Untrimmed prefix with the trailing True.
	''' </summary>
	Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True )
		End If
	End Sub

	''' <summary>
	''' Same guard and flag as StartsWith.
	''' </summary>
	Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True )
		End If
	End Sub

	''' <summary>
	''' The ENC option of SetWhere_Style_TX makes this same call.
	''' </summary>
	Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals , True)
		End If
	End Sub

	''' <summary>
	''' Unknown codes add nothing. An empty or unset code means Equals.
	''' </summary>
	Public Sub SetWhere_Style_TX(byval value as string , byval QueryOption as string)
		' One call adds at most one criterion, chosen by the first branch whose code matches.
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			If QueryOption = "C" Then 
				 m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True )
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				 m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals )
			ElseIf QueryOption =  "SW"  Then 
				 m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True )
			ElseIf QueryOption = "EW"   Then 
				 m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True )
				
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				 m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals , True)
			End If
		End If
	End Sub


	''' <summary>
	''' Empty list skipped.
	''' </summary>
	Public Sub SetWhere_Style_TX_IN_List(ByVal values As List(Of String))
		' Only emptiness is checked; entries go in as given.
		If values.Count > 0 Then
			Dim qcrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qcrit.colname = "Style_TX"
			qcrit.op = DataqueryOps.InQuery
			qcrit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' No input and no guard.
	''' </summary>
	Public Sub SetWhere_Style_TX_IsNull()
		 m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNull )
	End Sub

	''' <summary>
	''' Counterpart of IsNull with IsNotNull.
	''' </summary>
	Public Sub SetWhere_Style_TX_IsNotNull()
		 m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNotNull )
	End Sub

 #End Region

 #Region "Size_TX"

	''' <summary>
	''' Blank text is ignored and other text is not trimmed.
	''' </summary>
	Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 ' Plain Equals; text such as " M" keeps its leading space.
			 m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals )
		End If
	End Sub

	''' <summary>
	''' IsNullOrWhiteSpace rejects the same inputs as the Trim test above.
	''' </summary>
	Public Sub SetWhere_Size_TX_NotEquals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrWhiteSpace(value) = False Then
			 m_DataQuery.AddCriteria("Size_TX", value,"String", DataqueryOps.NotEqual )
		End If
	End Sub

	''' <summary>
	''' Contains passes True as its last argument.
	''' </summary>
	Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True )
		End If
	End Sub

	''' <summary>
	''' Prefix passed untrimmed with the trailing True.
	''' </summary>
	Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True )
		End If
	End Sub

	''' <summary>
	''' Only the operator differs from StartsWith.
	''' </summary>
	Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True )
		End If
	End Sub

	''' <summary>
	''' Flagged Equals, also reached through the ENC option.
	''' </summary>
	Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals , True)
		End If
	End Sub

	''' <summary>
	''' Option codes as in SetWhere_CustName.
	''' </summary>
	Public Sub SetWhere_Size_TX(byval value as string , byval QueryOption as string)
		' An empty option and the literal E both reach the same Equals call without the flag.
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			' An unlisted code such as "X" falls through every branch and adds nothing.
			If QueryOption = "C" Then 
				 m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True )
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				 m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals )
			ElseIf QueryOption =  "SW"  Then 
				 m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True )
			ElseIf QueryOption = "EW"   Then 
				 m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True )
				
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				 m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals , True)
			End If
		End If
	End Sub


	''' <summary>
	''' An empty list adds nothing.
	''' </summary>
	Public Sub SetWhere_Size_TX_IN_List(ByVal values As List(Of String))
		' A list of one empty string still has Count 1 and is attached.
		If values.Count > 0 Then
			Dim qcrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qcrit.colname = "Size_TX"
			qcrit.op = DataqueryOps.InQuery
			qcrit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Each call passes String.Empty with the String tag.
	''' </summary>
	Public Sub SetWhere_Size_TX_IsNull()
		 m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNull )
	End Sub

	''' <summary>
	''' Counterpart of IsNull.
	''' </summary>
	Public Sub SetWhere_Size_TX_IsNotNull()
		 m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNotNull )
	End Sub

 #End Region

 #Region "Name_TX"

	''' <summary>
	''' Blank or whitespace-only text adds nothing.
	''' </summary>
	Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 ' No trailing flag; the E option of SetWhere_Name_TX makes this same call.
			 m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals )
		End If
	End Sub

	''' <summary>
	''' Refuses Nothing, empty and whitespace-only text.
	''' </summary>
	Public Sub SetWhere_Name_TX_NotEquals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrWhiteSpace(value) = False Then
			 m_DataQuery.AddCriteria("Name_TX", value,"String", DataqueryOps.NotEqual )
		End If
	End Sub

	''' <summary>
	''' Contains with the trailing True.
	''' </summary>
	Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True )
		End If
	End Sub

	''' <summary>
	''' The prefix is passed as given.
	''' </summary>
	Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True )
		End If
	End Sub

	''' <summary>
	''' Same guard and flag as StartsWith.
	''' </summary>
	Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True )
		End If
	End Sub

	''' <summary>
	''' Same call the ENC option makes.
	''' </summary>
	Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals , True)
		End If
	End Sub

	''' <summary>
	''' An empty or unset option means Equals. An unknown code adds nothing.
	''' </summary>
	Public Sub SetWhere_Name_TX(byval value as string , byval QueryOption as string)
		' The value and the option are checked separately. A valid code cannot rescue a blank
		' value, and a non-blank value with an unknown code adds nothing.
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			If QueryOption = "C" Then 
				 m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True )
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				 m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals )
			ElseIf QueryOption =  "SW"  Then 
				 m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True )
			ElseIf QueryOption = "EW"   Then 
				 m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True )
				
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				 m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals , True)
			End If
		End If
	End Sub


	''' <summary>
	''' Empty list skipped.
	''' </summary>
	Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
		' Names in the list are attached without trimming.
		If values.Count > 0 Then
			Dim qcrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qcrit.colname = "Name_TX"
			qcrit.op = DataqueryOps.InQuery
			qcrit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' No guard; String.Empty is passed as the value.
	''' </summary>
	Public Sub SetWhere_Name_TX_IsNull()
		 m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull )
	End Sub

	''' <summary>
	''' Counterpart of IsNull.
	''' </summary>
	Public Sub SetWhere_Name_TX_IsNotNull()
		 m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull )
	End Sub

 #End Region

 #Region "Color_ID"

	''' <summary>
	''' Zero and non-numeric text are ignored, so a colour ID of 0 cannot be matched through Equals.
	''' </summary>
	Public Sub SetWhere_Color_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			' "3" adds Color_ID Equals 3 as a Decimal. "abc" stops at IsNumeric, so CDbl never
			' sees it.
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then  m_DataQuery.AddCriteria("Color_ID", CDec(value), "Decimal", DataqueryOps._Equals )
		End If
	End Sub

	''' <summary>
	''' Zero is accepted here.
	''' </summary>
	Public Sub SetWhere_Color_ID_NotEquals(ByVal value As String)
		' "0" passes IsNumeric and is added as Color_ID NotEqual 0.
		If value IsNot Nothing AndAlso String.IsNullOrWhiteSpace(value) = False Then
			If IsNumeric(value) Then  m_DataQuery.AddCriteria("Color_ID", CDec(value),"Decimal", DataqueryOps.NotEqual )
		End If
	End Sub

	''' <summary>
	''' Screens the text but hands on the original string, not a Decimal.
	''' </summary>
	Public Sub SetWhere_Color_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			If IsNumeric(value) Then  m_DataQuery.AddCriteria("Color_ID", value, "Decimal", DataqueryOps.GreaterThan )
		End If
	End Sub

	''' <summary>
	''' Decimal input; zero and negative values are added as given.
	''' </summary>
	Public Sub SetWhere_Color_ID_GreaterThanOrEqualTo(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("Color_ID", value, "Decimal", DataqueryOps.GreaterThanOrEqualTo )
	End Sub

	''' <summary>
	''' No screening on the Decimal overload.
	''' </summary>
	Public Sub SetWhere_Color_ID_LessThan(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("Color_ID", value, "Decimal", DataqueryOps.LessThan )
	End Sub

	''' <summary>
	''' Inclusive counterpart of LessThan.
	''' </summary>
	Public Sub SetWhere_Color_ID_LessThanOrEqualTo(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("Color_ID", value, "Decimal", DataqueryOps.LessThanOrEqualTo )
	End Sub

	''' <summary>
	''' An empty list adds nothing. A Nothing list throws on Count.
	''' </summary>
	Public Sub SetWhere_Color_ID_IN_List(ByVal values As List(Of String))
		' Only emptiness is tested; entries stay strings.
		If values.Count > 0 Then
			Dim qcrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qcrit.colname = "Color_ID"
			qcrit.op = DataqueryOps.InQuery
			qcrit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' String.Empty is passed under the Decimal tag.
	''' </summary>
	Public Sub SetWhere_Color_ID_IsNull()
		 m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNull )
	End Sub

	''' <summary>
	''' Counterpart of IsNull.
	''' </summary>
	Public Sub SetWhere_Color_ID_IsNotNull()
		 m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull )
	End Sub

 #End Region

 #Region "Mfg_ID"

	''' <summary>
	''' Mfg_ID Equals skips zero and non-numeric text.
	''' </summary>
	Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			' Numeric text beyond the Decimal range, such as "1E30", passes both tests here and
			' makes CDec throw.
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then  m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", DataqueryOps._Equals )
		End If
	End Sub

	''' <summary>
	''' NotEquals accepts zero.
	''' </summary>
	Public Sub SetWhere_Mfg_ID_NotEquals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrWhiteSpace(value) = False Then
			' Zero is converted and added, unlike in Equals.
			If IsNumeric(value) Then  m_DataQuery.AddCriteria("Mfg_ID", CDec(value),"Decimal", DataqueryOps.NotEqual )
		End If
	End Sub

	''' <summary>
	''' Passes the checked text, not CDec(value), under the Decimal tag.
	''' </summary>
	Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			If IsNumeric(value) Then  m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.GreaterThan )
		End If
	End Sub

	''' <summary>
	''' No guard on the Decimal overloads; each call reaches AddCriteria.
	''' </summary>
	Public Sub SetWhere_Mfg_ID_GreaterThanOrEqualTo(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.GreaterThanOrEqualTo )
	End Sub

	''' <summary>
	''' Zero and negative bounds pass straight through.
	''' </summary>
	Public Sub SetWhere_Mfg_ID_LessThan(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.LessThan )
	End Sub

	''' <summary>
	''' Inclusive form of LessThan.
	''' </summary>
	Public Sub SetWhere_Mfg_ID_LessThanOrEqualTo(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.LessThanOrEqualTo )
	End Sub

	''' <summary>
	''' An empty list is skipped.
	''' </summary>
	Public Sub SetWhere_Mfg_ID_IN_List(ByVal values As List(Of String))
		' Manufacturer IDs in the list are not checked as numbers.
		If values.Count > 0 Then
			Dim qcrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qcrit.colname = "Mfg_ID"
			qcrit.op = DataqueryOps.InQuery
			qcrit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' No input and no check.
	''' </summary>
	Public Sub SetWhere_Mfg_ID_IsNull()
		 m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNull )
	End Sub

	''' <summary>
	''' Counterpart of IsNull.
	''' </summary>
	Public Sub SetWhere_Mfg_ID_IsNotNull()
		 m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull )
	End Sub

 #End Region

 #Region "ColorName"

	''' <summary>
	''' Blank colour names add nothing.
	''' </summary>
	Public Sub SetWhere_ColorName_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 ' No trailing flag; EqualsNoCase below passes True.
			 m_DataQuery.AddCriteria("ColorName", value, "String", DataqueryOps._Equals )
		End If
	End Sub

	''' <summary>
	''' Whitespace-only names are refused; others go in unchanged.
	''' </summary>
	Public Sub SetWhere_ColorName_NotEquals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrWhiteSpace(value) = False Then
			 m_DataQuery.AddCriteria("ColorName", value,"String", DataqueryOps.NotEqual )
		End If
	End Sub

	''' <summary>
	''' Contains with the trailing True.
	''' </summary>
	Public Sub SetWhere_ColorName_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("ColorName", value, "String", DataqueryOps.Contains, True )
		End If
	End Sub

	''' <summary>
	''' Untrimmed prefix with the trailing True.
	''' </summary>
	Public Sub SetWhere_ColorName_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("ColorName", value, "String", DataqueryOps.StartsWith, True )
		End If
	End Sub

	''' <summary>
	''' Only the operator differs from StartsWith.
	''' </summary>
	Public Sub SetWhere_ColorName_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("ColorName", value, "String", DataqueryOps.EndsWith, True )
		End If
	End Sub

	''' <summary>
	''' The ENC option of SetWhere_ColorName reaches this call.
	''' </summary>
	Public Sub SetWhere_ColorName_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("ColorName", value, "String", DataqueryOps._Equals , True)
		End If
	End Sub

	''' <summary>
	''' Option codes as in SetWhere_CustName.
	''' </summary>
	Public Sub SetWhere_ColorName(byval value as string , byval QueryOption as string)
		' Blank values are dropped before any option is read, so "C" with "  " adds nothing.
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			' First matching branch wins; at most one criterion per call.
			If QueryOption = "C" Then 
				 m_DataQuery.AddCriteria("ColorName", value, "String", DataqueryOps.Contains, True )
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				 m_DataQuery.AddCriteria("ColorName", value, "String", DataqueryOps._Equals )
			ElseIf QueryOption =  "SW"  Then 
				 m_DataQuery.AddCriteria("ColorName", value, "String", DataqueryOps.StartsWith, True )
			ElseIf QueryOption = "EW"   Then 
				 m_DataQuery.AddCriteria("ColorName", value, "String", DataqueryOps.EndsWith, True )
				
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				 m_DataQuery.AddCriteria("ColorName", value, "String", DataqueryOps._Equals , True)
			End If
		End If
	End Sub


	''' <summary>
	''' An empty list is skipped.
	''' </summary>
	Public Sub SetWhere_ColorName_IN_List(ByVal values As List(Of String))
		' Colour names in the list are attached untrimmed.
		If values.Count > 0 Then
			Dim qcrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qcrit.colname = "ColorName"
			qcrit.op = DataqueryOps.InQuery
			qcrit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' String.Empty is passed because there is no caller input.
	''' </summary>
	Public Sub SetWhere_ColorName_IsNull()
		 m_DataQuery.AddCriteria("ColorName", String.Empty, "String", DataqueryOps.IsNull )
	End Sub

	''' <summary>
	''' Counterpart of IsNull.
	''' </summary>
	Public Sub SetWhere_ColorName_IsNotNull()
		 m_DataQuery.AddCriteria("ColorName", String.Empty, "String", DataqueryOps.IsNotNull )
	End Sub

 #End Region

 #Region "Qty"

	''' <summary>
	''' A quantity of zero cannot be selected with Equals. GreaterThanOrEqualTo and
	''' LessThanOrEqualTo accept zero.
	''' </summary>
	Public Sub SetWhere_Qty_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			' A fractional quantity such as 2.5 is kept as Decimal and compared as given.
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then  m_DataQuery.AddCriteria("Qty", CDec(value), "Decimal", DataqueryOps._Equals )
		End If
	End Sub

	''' <summary>
	''' NotEquals 0 is accepted and adds a criterion.
	''' </summary>
	Public Sub SetWhere_Qty_NotEquals(ByVal value As String)
		' A negative quantity such as "-1" is accepted and added.
		If value IsNot Nothing AndAlso String.IsNullOrWhiteSpace(value) = False Then
			If IsNumeric(value) Then  m_DataQuery.AddCriteria("Qty", CDec(value),"Decimal", DataqueryOps.NotEqual )
		End If
	End Sub

	''' <summary>
	''' Blank and non-numeric text add nothing. Zero and negative bounds pass.
	''' </summary>
	Public Sub SetWhere_Qty_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			' Passes the screened text, so "3.75" is handed on as that string with the Decimal
			' tag.
			If IsNumeric(value) Then  m_DataQuery.AddCriteria("Qty", value, "Decimal", DataqueryOps.GreaterThan )
		End If
	End Sub

	''' <summary>
	''' No guard; every call adds a criterion.
	''' </summary>
	Public Sub SetWhere_Qty_GreaterThanOrEqualTo(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("Qty", value, "Decimal", DataqueryOps.GreaterThanOrEqualTo )
	End Sub

	''' <summary>
	''' Decimal input, so LessThan 0 is added without any check.
	''' </summary>
	Public Sub SetWhere_Qty_LessThan(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("Qty", value, "Decimal", DataqueryOps.LessThan )
	End Sub

	''' <summary>
	''' Inclusive counterpart of LessThan, equally unguarded.
	''' </summary>
	Public Sub SetWhere_Qty_LessThanOrEqualTo(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("Qty", value, "Decimal", DataqueryOps.LessThanOrEqualTo )
	End Sub

	''' <summary>
	''' An empty list is skipped. Quantities are passed as strings.
	''' </summary>
	Public Sub SetWhere_Qty_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			' The criterion is filled in place rather than passed to AddCriteria.
			Dim qcrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qcrit.colname = "Qty"
			qcrit.op = DataqueryOps.InQuery
			qcrit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' No guard; String.Empty is passed under the Decimal tag.
	''' </summary>
	Public Sub SetWhere_Qty_IsNull()
		 m_DataQuery.AddCriteria("Qty", String.Empty, "Decimal", DataqueryOps.IsNull )
	End Sub

	''' <summary>
	''' Counterpart of IsNull.
	''' </summary>
	Public Sub SetWhere_Qty_IsNotNull()
		 m_DataQuery.AddCriteria("Qty", String.Empty, "Decimal", DataqueryOps.IsNotNull )
	End Sub

 #End Region

 #Region "Custom"

	''' <summary>
	''' Blank text adds nothing.
	''' </summary>
	Public Sub SetWhere_Custom_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 ' Plain Equals with no trailing flag.
			 m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals )
		End If
	End Sub

	''' <summary>
	''' IsNullOrWhiteSpace rejects the same inputs as the Trim test.
	''' </summary>
	Public Sub SetWhere_Custom_NotEquals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrWhiteSpace(value) = False Then
			 m_DataQuery.AddCriteria("Custom", value,"String", DataqueryOps.NotEqual )
		End If
	End Sub

	''' <summary>
	''' Contains with the trailing True.
	''' </summary>
	Public Sub SetWhere_Custom_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.Contains, True )
		End If
	End Sub

	''' <summary>
	''' The prefix is passed as given.
	''' </summary>
	Public Sub SetWhere_Custom_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.StartsWith, True )
		End If
	End Sub

	''' <summary>
	''' Same guard and flag as StartsWith.
	''' </summary>
	Public Sub SetWhere_Custom_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.EndsWith, True )
		End If
	End Sub

	''' <summary>
	''' Same call the ENC option produces.
	''' </summary>
	Public Sub SetWhere_Custom_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals , True)
		End If
	End Sub

	''' <summary>
	''' An empty or unset option means Equals. Unknown codes add nothing.
	''' </summary>
	Public Sub SetWhere_Custom(byval value as string , byval QueryOption as string)
		' For example, "A" with "" adds plain Equals, and "A" with "ENC" adds Equals with the True
		' flag.
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			If QueryOption = "C" Then 
				 m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.Contains, True )
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				 m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals )
			ElseIf QueryOption =  "SW"  Then 
				 m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.StartsWith, True )
			ElseIf QueryOption = "EW"   Then 
				 m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.EndsWith, True )
				
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				 m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals , True)
			End If
		End If
	End Sub


	''' <summary>
	''' An empty list adds nothing.
	''' </summary>
	Public Sub SetWhere_Custom_IN_List(ByVal values As List(Of String))
		' Only emptiness is checked before the list is attached.
		If values.Count > 0 Then
			Dim qcrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qcrit.colname = "Custom"
			qcrit.op = DataqueryOps.InQuery
			qcrit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' No input and no check.
	''' </summary>
	Public Sub SetWhere_Custom_IsNull()
		 m_DataQuery.AddCriteria("Custom", String.Empty, "String", DataqueryOps.IsNull )
	End Sub

	''' <summary>
	''' Counterpart of IsNull.
	''' </summary>
	Public Sub SetWhere_Custom_IsNotNull()
		 m_DataQuery.AddCriteria("Custom", String.Empty, "String", DataqueryOps.IsNotNull )
	End Sub

 #End Region

 #Region "Cost_Nr"

	''' <summary>
	''' Zero and non-numeric text are ignored, so Equals cannot pick out zero-cost lines.
	''' </summary>
	Public Sub SetWhere_Cost_Nr_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			' Numeric text beyond the Decimal range makes CDec throw.
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then  m_DataQuery.AddCriteria("Cost_Nr", CDec(value), "Decimal", DataqueryOps._Equals )
		End If
	End Sub

	''' <summary>
	''' Zero is a valid value here.
	''' </summary>
	Public Sub SetWhere_Cost_Nr_NotEquals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrWhiteSpace(value) = False Then
			' Zero-cost text such as "0" is converted and added as Cost_Nr NotEqual 0.
			If IsNumeric(value) Then  m_DataQuery.AddCriteria("Cost_Nr", CDec(value),"Decimal", DataqueryOps.NotEqual )
		End If
	End Sub

	''' <summary>
	''' Screens blank and non-numeric text but hands on the original string.
	''' </summary>
	Public Sub SetWhere_Cost_Nr_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			If IsNumeric(value) Then  m_DataQuery.AddCriteria("Cost_Nr", value, "Decimal", DataqueryOps.GreaterThan )
		End If
	End Sub

	''' <summary>
	''' The Decimal overloads have no guard and accept zero.
	''' </summary>
	Public Sub SetWhere_Cost_Nr_GreaterThanOrEqualTo(ByVal value As Decimal)
		 ' Each call reaches AddCriteria with the given Decimal.
		 m_DataQuery.AddCriteria("Cost_Nr", value, "Decimal", DataqueryOps.GreaterThanOrEqualTo )
	End Sub

	''' <summary>
	''' Decimal input; nothing is screened.
	''' </summary>
	Public Sub SetWhere_Cost_Nr_LessThan(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("Cost_Nr", value, "Decimal", DataqueryOps.LessThan )
	End Sub

	''' <summary>
	''' Inclusive form of LessThan.
	''' </summary>
	Public Sub SetWhere_Cost_Nr_LessThanOrEqualTo(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("Cost_Nr", value, "Decimal", DataqueryOps.LessThanOrEqualTo )
	End Sub

	''' <summary>
	''' An empty list is skipped.
	''' </summary>
	Public Sub SetWhere_Cost_Nr_IN_List(ByVal values As List(Of String))
		' Cost values in the list stay strings and are not checked.
		If values.Count > 0 Then
			Dim qcrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qcrit.colname = "Cost_Nr"
			qcrit.op = DataqueryOps.InQuery
			qcrit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' String.Empty is passed under the Decimal tag.
	''' </summary>
	Public Sub SetWhere_Cost_Nr_IsNull()
		 m_DataQuery.AddCriteria("Cost_Nr", String.Empty, "Decimal", DataqueryOps.IsNull )
	End Sub

	''' <summary>
	''' Counterpart of IsNull.
	''' </summary>
	Public Sub SetWhere_Cost_Nr_IsNotNull()
		 m_DataQuery.AddCriteria("Cost_Nr", String.Empty, "Decimal", DataqueryOps.IsNotNull )
	End Sub

 #End Region

 #Region "Ref_Item_CD"

	''' <summary>
	''' Blank text is ignored. Non-blank text is used as given.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 ' No trailing flag; the E option of SetWhere_Ref_Item_CD makes the same call.
			 m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals )
		End If
	End Sub

	''' <summary>
	''' Whitespace-only codes are refused; others are added unchanged.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_NotEquals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrWhiteSpace(value) = False Then
			 m_DataQuery.AddCriteria("Ref_Item_CD", value,"String", DataqueryOps.NotEqual )
		End If
	End Sub

	''' <summary>
	''' Contains with the trailing True.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Contains, True )
		End If
	End Sub

	''' <summary>
	''' Untrimmed prefix with the trailing True.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.StartsWith, True )
		End If
	End Sub

	''' <summary>
	''' Only the operator differs from StartsWith.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.EndsWith, True )
		End If
	End Sub

	''' <summary>
	''' Reached as well through the ENC option.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals , True)
		End If
	End Sub

	''' <summary>
	''' Option codes as in SetWhere_CustName.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD(byval value as string , byval QueryOption as string)
		' The value is checked before the option, so the option never matters for blank input.
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			' Whole-string comparison: " C" or "c " match no branch.
			If QueryOption = "C" Then 
				 m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Contains, True )
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				 m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals )
			ElseIf QueryOption =  "SW"  Then 
				 m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.StartsWith, True )
			ElseIf QueryOption = "EW"   Then 
				 m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.EndsWith, True )
				
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				 m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals , True)
			End If
		End If
	End Sub


	''' <summary>
	''' An empty list adds nothing.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_IN_List(ByVal values As List(Of String))
		' Codes in the list are attached as given.
		If values.Count > 0 Then
			Dim qcrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qcrit.colname = "Ref_Item_CD"
			qcrit.op = DataqueryOps.InQuery
			qcrit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' No guard; String.Empty is passed as the value.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_IsNull()
		 m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", DataqueryOps.IsNull )
	End Sub

	''' <summary>
	''' Counterpart of IsNull.
	''' </summary>
	Public Sub SetWhere_Ref_Item_CD_IsNotNull()
		 m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", DataqueryOps.IsNotNull )
	End Sub

 #End Region

 #Region "Exclude_From_Report_YN"

	''' <summary>
	''' Blank text adds nothing. Other text is passed as given, so surrounding spaces are kept.
	''' </summary>
	Public Sub SetWhere_Exclude_From_Report_YN_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 ' Plain Equals, the same call the Is_Y and Is_N setters make with a fixed literal.
			 m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps._Equals )
		End If
	End Sub

	''' <summary>
	''' Whitespace-only text is refused; other text is added unchanged.
	''' </summary>
	Public Sub SetWhere_Exclude_From_Report_YN_NotEquals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrWhiteSpace(value) = False Then
			 m_DataQuery.AddCriteria("Exclude_From_Report_YN", value,"String", DataqueryOps.NotEqual )
		End If
	End Sub

	''' <summary>
	''' Contains with the trailing True; a one-character value passes.
	''' </summary>
	Public Sub SetWhere_Exclude_From_Report_YN_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps.Contains, True )
		End If
	End Sub

	''' <summary>
	''' Fixed value with no input, so every call adds Equals Y.
	''' </summary>
	Public Sub SetWhere_Exclude_From_Report_YN_Is_Y()
		 ' Same arguments as calling the Equals setter with "Y", without the blank check, which
		 ' "Y" would pass anyway.
		 m_DataQuery.AddCriteria("Exclude_From_Report_YN", "Y" , "String", DataqueryOps._Equals )
	End Sub

	''' <summary>
	''' Fixed value with no input, so every call adds Equals N.
	''' </summary>
	Public Sub SetWhere_Exclude_From_Report_YN_Is_N()
		 ' Same arguments as calling the Equals setter with "N".
		 m_DataQuery.AddCriteria("Exclude_From_Report_YN", "N" , "String", DataqueryOps._Equals )
	End Sub

	''' <summary>
	''' The prefix is passed untrimmed with the trailing True.
	''' </summary>
	Public Sub SetWhere_Exclude_From_Report_YN_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps.StartsWith, True )
		End If
	End Sub

	''' <summary>
	''' Same guard and flag as StartsWith.
	''' </summary>
	Public Sub SetWhere_Exclude_From_Report_YN_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps.EndsWith, True )
		End If
	End Sub

	''' <summary>
	''' Equals with the trailing True, also reached through the ENC option.
	''' </summary>
	Public Sub SetWhere_Exclude_From_Report_YN_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps._Equals , True)
		End If
	End Sub

	''' <summary>
	''' Option codes as in SetWhere_CustName. An empty or unset option means Equals.
	''' </summary>
	Public Sub SetWhere_Exclude_From_Report_YN(byval value as string , byval QueryOption as string)
		' A blank value adds nothing, so the option code is never read for it.
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			If QueryOption = "C" Then 
				 m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps.Contains, True )
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				 m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps._Equals )
			ElseIf QueryOption =  "SW"  Then 
				 m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps.StartsWith, True )
			ElseIf QueryOption = "EW"   Then 
				 m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps.EndsWith, True )
				
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				 m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps._Equals , True)
			End If
		End If
	End Sub


	''' <summary>
	''' An empty list is skipped.
	''' </summary>
	Public Sub SetWhere_Exclude_From_Report_YN_IN_List(ByVal values As List(Of String))
		' Flag values in the list are attached without checks.
		If values.Count > 0 Then
			Dim qcrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qcrit.colname = "Exclude_From_Report_YN"
			qcrit.op = DataqueryOps.InQuery
			qcrit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' No input; String.Empty is passed under the String tag.
	''' </summary>
	Public Sub SetWhere_Exclude_From_Report_YN_IsNull()
		 m_DataQuery.AddCriteria("Exclude_From_Report_YN", String.Empty, "String", DataqueryOps.IsNull )
	End Sub

	''' <summary>
	''' Counterpart of IsNull.
	''' </summary>
	Public Sub SetWhere_Exclude_From_Report_YN_IsNotNull()
		 m_DataQuery.AddCriteria("Exclude_From_Report_YN", String.Empty, "String", DataqueryOps.IsNotNull )
	End Sub

 #End Region

 #Region "Unit_Name_TX"

	''' <summary>
	''' Blank text adds nothing.
	''' </summary>
	Public Sub SetWhere_Unit_Name_TX_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 ' No trailing flag; EqualsNoCase below passes True.
			 m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals )
		End If
	End Sub

	''' <summary>
	''' IsNullOrWhiteSpace refuses the same inputs as the Trim test.
	''' </summary>
	Public Sub SetWhere_Unit_Name_TX_NotEquals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrWhiteSpace(value) = False Then
			 m_DataQuery.AddCriteria("Unit_Name_TX", value,"String", DataqueryOps.NotEqual )
		End If
	End Sub

	''' <summary>
	''' Contains with the trailing True.
	''' </summary>
	Public Sub SetWhere_Unit_Name_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Contains, True )
		End If
	End Sub

	''' <summary>
	''' The prefix is passed as given.
	''' </summary>
	Public Sub SetWhere_Unit_Name_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.StartsWith, True )
		End If
	End Sub

	''' <summary>
	''' Only the operator differs from StartsWith.
	''' </summary>
	Public Sub SetWhere_Unit_Name_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.EndsWith, True )
		End If
	End Sub

	''' <summary>
	''' The ENC option makes this same call.
	''' </summary>
	Public Sub SetWhere_Unit_Name_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals , True)
		End If
	End Sub

	''' <summary>
	''' Unknown option codes add nothing.
	''' </summary>
	Public Sub SetWhere_Unit_Name_TX(byval value as string , byval QueryOption as string)
		' For example, "kg" with "C" adds one flagged Contains criterion, and "kg" with "E" adds
		' unflagged Equals.
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			If QueryOption = "C" Then 
				 m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Contains, True )
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				 m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals )
			ElseIf QueryOption =  "SW"  Then 
				 m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.StartsWith, True )
			ElseIf QueryOption = "EW"   Then 
				 m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.EndsWith, True )
				
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				 m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals , True)
			End If
		End If
	End Sub


	''' <summary>
	''' Empty list skipped.
	''' </summary>
	Public Sub SetWhere_Unit_Name_TX_IN_List(ByVal values As List(Of String))
		' Unit names in the list are not trimmed.
		If values.Count > 0 Then
			Dim qcrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qcrit.colname = "Unit_Name_TX"
			qcrit.op = DataqueryOps.InQuery
			qcrit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' No guard; String.Empty is passed.
	''' </summary>
	Public Sub SetWhere_Unit_Name_TX_IsNull()
		 m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", DataqueryOps.IsNull )
	End Sub

	''' <summary>
	''' Counterpart of IsNull.
	''' </summary>
	Public Sub SetWhere_Unit_Name_TX_IsNotNull()
		 m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull )
	End Sub

 #End Region

 #Region "Expr1"

	''' <summary>
	''' Zero and non-numeric text add no Expr1 criterion.
	''' </summary>
	Public Sub SetWhere_Expr1_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			' CDec throws OverflowException for numeric text beyond the Decimal range.
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then  m_DataQuery.AddCriteria("Expr1", CDec(value), "Decimal", DataqueryOps._Equals )
		End If
	End Sub

	''' <summary>
	''' Zero is accepted here.
	''' </summary>
	Public Sub SetWhere_Expr1_NotEquals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrWhiteSpace(value) = False Then
			' "0" passes IsNumeric and adds Expr1 NotEqual 0.
			If IsNumeric(value) Then  m_DataQuery.AddCriteria("Expr1", CDec(value),"Decimal", DataqueryOps.NotEqual )
		End If
	End Sub

	''' <summary>
	''' Screens the text, then hands on the original string under the Decimal tag.
	''' </summary>
	Public Sub SetWhere_Expr1_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			If IsNumeric(value) Then  m_DataQuery.AddCriteria("Expr1", value, "Decimal", DataqueryOps.GreaterThan )
		End If
	End Sub

	''' <summary>
	''' Decimal input, so each call reaches AddCriteria.
	''' </summary>
	Public Sub SetWhere_Expr1_GreaterThanOrEqualTo(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("Expr1", value, "Decimal", DataqueryOps.GreaterThanOrEqualTo )
	End Sub

	''' <summary>
	''' Zero and negative bounds pass without checks.
	''' </summary>
	Public Sub SetWhere_Expr1_LessThan(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("Expr1", value, "Decimal", DataqueryOps.LessThan )
	End Sub

	''' <summary>
	''' Inclusive counterpart of LessThan.
	''' </summary>
	Public Sub SetWhere_Expr1_LessThanOrEqualTo(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("Expr1", value, "Decimal", DataqueryOps.LessThanOrEqualTo )
	End Sub

	''' <summary>
	''' An empty list is skipped.
	''' </summary>
	Public Sub SetWhere_Expr1_IN_List(ByVal values As List(Of String))
		' Only emptiness is tested; entries stay strings.
		If values.Count > 0 Then
			Dim qcrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qcrit.colname = "Expr1"
			qcrit.op = DataqueryOps.InQuery
			qcrit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' String.Empty is passed under the Decimal tag.
	''' </summary>
	Public Sub SetWhere_Expr1_IsNull()
		 m_DataQuery.AddCriteria("Expr1", String.Empty, "Decimal", DataqueryOps.IsNull )
	End Sub

	''' <summary>
	''' Counterpart of IsNull.
	''' </summary>
	Public Sub SetWhere_Expr1_IsNotNull()
		 m_DataQuery.AddCriteria("Expr1", String.Empty, "Decimal", DataqueryOps.IsNotNull )
	End Sub

 #End Region

 #Region "storename"

	''' <summary>
	''' Blank store names add nothing.
	''' </summary>
	Public Sub SetWhere_storename_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 ' Plain Equals; text keeps any surrounding spaces.
			 m_DataQuery.AddCriteria("storename", value, "String", DataqueryOps._Equals )
		End If
	End Sub

	''' <summary>
	''' Whitespace-only names are refused.
	''' </summary>
	Public Sub SetWhere_storename_NotEquals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrWhiteSpace(value) = False Then
			 m_DataQuery.AddCriteria("storename", value,"String", DataqueryOps.NotEqual )
		End If
	End Sub

	''' <summary>
	''' Contains with the trailing True.
	''' </summary>
	Public Sub SetWhere_storename_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("storename", value, "String", DataqueryOps.Contains, True )
		End If
	End Sub

	''' <summary>
	''' Untrimmed prefix with the trailing True.
	''' </summary>
	Public Sub SetWhere_storename_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("storename", value, "String", DataqueryOps.StartsWith, True )
		End If
	End Sub

	''' <summary>
	''' Same guard and flag as StartsWith.
	''' </summary>
	Public Sub SetWhere_storename_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("storename", value, "String", DataqueryOps.EndsWith, True )
		End If
	End Sub

	''' <summary>
	''' Same call as the ENC option.
	''' </summary>
	Public Sub SetWhere_storename_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("storename", value, "String", DataqueryOps._Equals , True)
		End If
	End Sub

	''' <summary>
	''' Option codes as in SetWhere_CustName.
	''' </summary>
	Public Sub SetWhere_storename(byval value as string , byval QueryOption as string)
		' A Nothing option equals String.Empty here, so it takes the E branch.
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			If QueryOption = "C" Then 
				 m_DataQuery.AddCriteria("storename", value, "String", DataqueryOps.Contains, True )
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				 m_DataQuery.AddCriteria("storename", value, "String", DataqueryOps._Equals )
			ElseIf QueryOption =  "SW"  Then 
				 m_DataQuery.AddCriteria("storename", value, "String", DataqueryOps.StartsWith, True )
			ElseIf QueryOption = "EW"   Then 
				 m_DataQuery.AddCriteria("storename", value, "String", DataqueryOps.EndsWith, True )
				
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				 m_DataQuery.AddCriteria("storename", value, "String", DataqueryOps._Equals , True)
			End If
		End If
	End Sub


	''' <summary>
	''' An empty list adds nothing.
	''' </summary>
	Public Sub SetWhere_storename_IN_List(ByVal values As List(Of String))
		' Store names in the list are attached as given.
		If values.Count > 0 Then
			Dim qcrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qcrit.colname = "storename"
			qcrit.op = DataqueryOps.InQuery
			qcrit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' No guard; String.Empty is passed under the String tag.
	''' </summary>
	Public Sub SetWhere_storename_IsNull()
		 m_DataQuery.AddCriteria("storename", String.Empty, "String", DataqueryOps.IsNull )
	End Sub

	''' <summary>
	''' Counterpart of IsNull.
	''' </summary>
	Public Sub SetWhere_storename_IsNotNull()
		 m_DataQuery.AddCriteria("storename", String.Empty, "String", DataqueryOps.IsNotNull )
	End Sub

 #End Region

 #Region "Sale_DT"

	''' <summary>
	''' Text that is not a date is dropped without an error. Unlike the numeric Equals setters, no
	''' particular value is skipped.
	''' </summary>
	Public Sub SetWhere_Sale_DT_Equals(ByVal value As String)
		' IsDate and CDate both follow the current culture, so the same text can be accepted under
		' one culture and skipped under another.
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			' CDate runs only after IsDate accepted the same text.
			If IsDate(value)  Then  m_DataQuery.AddCriteria("Sale_DT", CDate(value), "DateTime", DataqueryOps._Equals )
		End If
	End Sub

	''' <summary>
	''' Same guard as Equals: only text that IsDate accepts adds a criterion.
	''' </summary>
	Public Sub SetWhere_Sale_DT_NotEquals(ByVal value As String)
		' Whitespace-only text is rejected before IsDate is tried.
		If value IsNot Nothing AndAlso String.IsNullOrWhiteSpace(value) = False Then
			If IsDate(value)  Then  m_DataQuery.AddCriteria("Sale_DT", CDate(value), "DateTime", DataqueryOps.NotEqual )
		End If
	End Sub

		''' <summary>
		''' Shorthand for the three-argument overload with TruncDateField set to True.
		''' </summary>
		Public Sub SetWhere_Sale_DT_Range(ByVal StartValue as string ,byval EndValue as string )
		  ' Delegates without checks of its own, so all screening of both ends happens in the
		  ' three-argument overload.
		  SetWhere_Sale_DT_Range(startvalue,Endvalue,True)
		End Sub

	''' <summary>
	''' Handles the sale date as a range when both ends parse as dates. When only the start parses,
	''' it becomes a single-date Equals on the start. A start that is Nothing, blank or not a date
	''' adds nothing, even when the end is a valid date.
	''' </summary>
	Public Sub SetWhere_Sale_DT_Range(ByVal StartValue as string ,byval EndValue as string,Byval TruncDateField as Boolean)
		' EndValue gets no blank test of its own; its only check is the IsDate call below.
		If StartValue IsNot Nothing AndAlso String.IsNullOrEmpty(StartValue.Trim()) = False Then
			' IsDate returns False for Nothing, so a missing end never throws here. It falls
			' through to the single-date branch below.
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				' Each AddCriteria call in this class takes a single value, so the two-ended
				' Between criterion is assembled field by field on the object NewQueryCriteria
				' returns.
				Dim qcrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
				qcrit.colname = "Sale_DT"
				' CDate uses the current culture, the same one IsDate checked, so a start or end
				' that passed IsDate converts here.
				qcrit.value = CDate(StartValue)
				' The two ends are not compared. An end earlier than the start is stored in the
				' order given.
				qcrit.Endvalue = CDate(EndValue)
				qcrit.op = DataqueryOps.Between
				' TruncDateField is passed through unchanged. The two-argument overload always
				' passes True.
				qcrit.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
				' Only the start is usable, so this matches that one date instead of an open-ended
				' range. For example, a valid start with an empty end behaves like
				' SetWhere_Sale_DT_DateTrunc on the start when TruncDateField is True.
				Dim qcrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
				' Only value is set in this branch; Endvalue is left as NewQueryCriteria created
				' it.
				qcrit.colname = "Sale_DT"
				qcrit.value = CDate(StartValue)
				' Equals rather than Between, so a missing or unparsable end is not used at all.
				qcrit.op = DataqueryOps._Equals 
				' The two-argument overload passes True, so TruncDate is True in this branch as
				' well for its callers.
				qcrit.TruncDate = TruncDateField
				' This branch sets the datatype to DateTime explicitly, as
				' SetWhere_Sale_DT_DateTrunc does.
				qcrit.datatype = "DateTime"
			End If
		End If
	End Sub

	''' <summary>
	''' Builds the same criterion as the single-date branch of the range setter, but TruncDate is
	''' always True.
	''' </summary>
	Public Sub SetWhere_Sale_DT_DateTrunc(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			If IsDate(value) Then 
				Dim qcrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
				qcrit.colname = "Sale_DT"
				' CDate runs only after IsDate succeeded on the same text.
				qcrit.value = CDate(value)
				qcrit.op = DataqueryOps._Equals 
				qcrit.TruncDate = True
				qcrit.datatype = "DateTime"
			End If
		End If
	End Sub

	''' <summary>
	''' This takes a Date, not text, so there is no blank or parse check and every call adds a
	''' criterion.
	''' </summary>
	Public Sub SetWhere_Sale_DT_GreaterThan(ByVal value As Date)
		 m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", DataqueryOps.GreaterThan )
	End Sub

	''' <summary>
	''' Like GreaterThan, this has no guard. There is no OrEqualTo form for this column.
	''' </summary>
	Public Sub SetWhere_Sale_DT_LessThan(ByVal value As Date)
		 m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", DataqueryOps.LessThan )
	End Sub

	''' <summary>
	''' IsNull and IsNotNull take no input, so every call adds a criterion.
	''' </summary>
	Public Sub SetWhere_Sale_DT_IsNull()
		 m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNull )
	End Sub

	''' <summary>
	''' Counterpart of IsNull, also tagged DateTime.
	''' </summary>
	Public Sub SetWhere_Sale_DT_IsNotNull()
		 m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull )
	End Sub

 #End Region

 #Region "Ref_Customer_CD"

	''' <summary>
	''' Blank text adds nothing. Non-blank text is not trimmed.
	''' </summary>
	Public Sub SetWhere_Ref_Customer_CD_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 ' No trailing flag; the E option of SetWhere_Ref_Customer_CD makes the same call.
			 m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps._Equals )
		End If
	End Sub

	''' <summary>
	''' IsNullOrWhiteSpace refuses the same inputs as the Trim test.
	''' </summary>
	Public Sub SetWhere_Ref_Customer_CD_NotEquals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrWhiteSpace(value) = False Then
			 m_DataQuery.AddCriteria("Ref_Customer_CD", value,"String", DataqueryOps.NotEqual )
		End If
	End Sub

	''' <summary>
	''' Contains with the trailing True.
	''' </summary>
	Public Sub SetWhere_Ref_Customer_CD_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps.Contains, True )
		End If
	End Sub

	''' <summary>
	''' The prefix is passed untrimmed.
	''' </summary>
	Public Sub SetWhere_Ref_Customer_CD_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps.StartsWith, True )
		End If
	End Sub

	''' <summary>
	''' Only the operator differs from StartsWith.
	''' </summary>
	Public Sub SetWhere_Ref_Customer_CD_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps.EndsWith, True )
		End If
	End Sub

	''' <summary>
	''' Reached as well through the ENC option.
	''' </summary>
	Public Sub SetWhere_Ref_Customer_CD_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			 m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps._Equals , True)
		End If
	End Sub

	''' <summary>
	''' An empty or unset option means Equals. Unknown codes add nothing.
	''' </summary>
	Public Sub SetWhere_Ref_Customer_CD(byval value as string , byval QueryOption as string)
		' Blank values are dropped first; then at most one branch adds a criterion.
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			If QueryOption = "C" Then 
				 m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps.Contains, True )
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				 m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps._Equals )
			ElseIf QueryOption =  "SW"  Then 
				 m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps.StartsWith, True )
			ElseIf QueryOption = "EW"   Then 
				 m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps.EndsWith, True )
				
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				 m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps._Equals , True)
			End If
		End If
	End Sub


	''' <summary>
	''' Empty list skipped.
	''' </summary>
	Public Sub SetWhere_Ref_Customer_CD_IN_List(ByVal values As List(Of String))
		' Customer codes in the list are attached without checks.
		If values.Count > 0 Then
			Dim qcrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qcrit.colname = "Ref_Customer_CD"
			qcrit.op = DataqueryOps.InQuery
			qcrit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' No guard; String.Empty is passed as the value.
	''' </summary>
	Public Sub SetWhere_Ref_Customer_CD_IsNull()
		 m_DataQuery.AddCriteria("Ref_Customer_CD", String.Empty, "String", DataqueryOps.IsNull )
	End Sub

	''' <summary>
	''' Counterpart of IsNull.
	''' </summary>
	Public Sub SetWhere_Ref_Customer_CD_IsNotNull()
		 m_DataQuery.AddCriteria("Ref_Customer_CD", String.Empty, "String", DataqueryOps.IsNotNull )
	End Sub

 #End Region

 #Region "Sale_ID"

	''' <summary>
	''' Zero and non-numeric text add no Sale_ID criterion.
	''' </summary>
	Public Sub SetWhere_Sale_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			' For example, "42" adds Sale_ID Equals 42, while "0" or "abc" add nothing.
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then  m_DataQuery.AddCriteria("Sale_ID", CDec(value), "Decimal", DataqueryOps._Equals )
		End If
	End Sub

	''' <summary>
	''' Zero is accepted here.
	''' </summary>
	Public Sub SetWhere_Sale_ID_NotEquals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrWhiteSpace(value) = False Then
			' Zero is converted and added as Sale_ID NotEqual 0.
			If IsNumeric(value) Then  m_DataQuery.AddCriteria("Sale_ID", CDec(value),"Decimal", DataqueryOps.NotEqual )
		End If
	End Sub

	''' <summary>
	''' Screens the text, then passes the original string under the Decimal tag.
	''' </summary>
	Public Sub SetWhere_Sale_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			If IsNumeric(value) Then  m_DataQuery.AddCriteria("Sale_ID", value, "Decimal", DataqueryOps.GreaterThan )
		End If
	End Sub

	''' <summary>
	''' Decimal input, so no screening.
	''' </summary>
	Public Sub SetWhere_Sale_ID_GreaterThanOrEqualTo(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("Sale_ID", value, "Decimal", DataqueryOps.GreaterThanOrEqualTo )
	End Sub

	''' <summary>
	''' Zero and negative bounds pass straight through.
	''' </summary>
	Public Sub SetWhere_Sale_ID_LessThan(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("Sale_ID", value, "Decimal", DataqueryOps.LessThan )
	End Sub

	''' <summary>
	''' Inclusive counterpart of LessThan.
	''' </summary>
	Public Sub SetWhere_Sale_ID_LessThanOrEqualTo(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("Sale_ID", value, "Decimal", DataqueryOps.LessThanOrEqualTo )
	End Sub

	''' <summary>
	''' An empty list is skipped. A Nothing list throws on Count.
	''' </summary>
	Public Sub SetWhere_Sale_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			' The criterion is filled in place; AddCriteria is not called.
			Dim qcrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qcrit.colname = "Sale_ID"
			qcrit.op = DataqueryOps.InQuery
			qcrit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' String.Empty is passed under the Decimal tag.
	''' </summary>
	Public Sub SetWhere_Sale_ID_IsNull()
		 m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNull )
	End Sub

	''' <summary>
	''' Counterpart of IsNull.
	''' </summary>
	Public Sub SetWhere_Sale_ID_IsNotNull()
		 m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull )
	End Sub

 #End Region

 #Region "POS_SALE_NR"

	''' <summary>
	''' Zero and non-numeric text are ignored.
	''' </summary>
	Public Sub SetWhere_POS_SALE_NR_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			' Numeric text beyond the Decimal range makes CDec throw.
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then  m_DataQuery.AddCriteria("POS_SALE_NR", CDec(value), "Decimal", DataqueryOps._Equals )
		End If
	End Sub

	''' <summary>
	''' NotEquals accepts zero.
	''' </summary>
	Public Sub SetWhere_POS_SALE_NR_NotEquals(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrWhiteSpace(value) = False Then
			' "0" passes IsNumeric and is added as POS_SALE_NR NotEqual 0.
			If IsNumeric(value) Then  m_DataQuery.AddCriteria("POS_SALE_NR", CDec(value),"Decimal", DataqueryOps.NotEqual )
		End If
	End Sub

	''' <summary>
	''' Passes the screened text, not its Decimal value.
	''' </summary>
	Public Sub SetWhere_POS_SALE_NR_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			If IsNumeric(value) Then  m_DataQuery.AddCriteria("POS_SALE_NR", value, "Decimal", DataqueryOps.GreaterThan )
		End If
	End Sub

	''' <summary>
	''' Every call reaches AddCriteria with the given Decimal.
	''' </summary>
	Public Sub SetWhere_POS_SALE_NR_GreaterThanOrEqualTo(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("POS_SALE_NR", value, "Decimal", DataqueryOps.GreaterThanOrEqualTo )
	End Sub

	''' <summary>
	''' No screening on the Decimal overload.
	''' </summary>
	Public Sub SetWhere_POS_SALE_NR_LessThan(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("POS_SALE_NR", value, "Decimal", DataqueryOps.LessThan )
	End Sub

	''' <summary>
	''' Inclusive form of LessThan.
	''' </summary>
	Public Sub SetWhere_POS_SALE_NR_LessThanOrEqualTo(ByVal value As Decimal)
		 m_DataQuery.AddCriteria("POS_SALE_NR", value, "Decimal", DataqueryOps.LessThanOrEqualTo )
	End Sub

	''' <summary>
	''' An empty list adds nothing.
	''' </summary>
	Public Sub SetWhere_POS_SALE_NR_IN_List(ByVal values As List(Of String))
		' Only emptiness is tested; sale numbers in the list stay strings.
		If values.Count > 0 Then
			Dim qcrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qcrit.colname = "POS_SALE_NR"
			qcrit.op = DataqueryOps.InQuery
			qcrit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Every call adds the criterion.
	''' </summary>
	Public Sub SetWhere_POS_SALE_NR_IsNull()
		 m_DataQuery.AddCriteria("POS_SALE_NR", String.Empty, "Decimal", DataqueryOps.IsNull )
	End Sub

	''' <summary>
	''' Counterpart of IsNull with the IsNotNull operator.
	''' </summary>
	Public Sub SetWhere_POS_SALE_NR_IsNotNull()
		 m_DataQuery.AddCriteria("POS_SALE_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull )
	End Sub

 #End Region


#End Region

End Class
