' Builds filter criteria for a report query over purchase-order item rows with their locations, by
' adding conditions to the query object inherited from BaseQueryHelper. Five columns are filtered
' as decimals (PO_ID, Qty_NR, Case_NR, Inventory_Qty_NR, Location_Order_Nr) and five as text
' (Ref_PO_Sts_CD, Location_TX, UPC, Item_Desc_TX, Comments_TX). Most methods call
' m_DataQuery.AddCriteria with a column name, a value, a type label and an operator. The In and
' IN_List methods instead take a criterion from DataQuery.NewQueryCriteria and fill in its fields.
' Each call adds its own condition, so a caller narrows the query by calling several setters
' before the query is run.
Option Strict On
Imports GalriVik

Public Class V_POItemsWithLocationsReportQueryHelper
	Inherits BaseQueryHelper
	Public Sub New()
		MyBase.New()
	End Sub
	''' <summary>
	''' Adds nothing for Nothing, blank or non-numeric input, and also for zero, because CDbl(value)
	''' &lt;&gt; 0 is part of the guard. For example "0" or "0.00" adds no criterion, while "12"
	''' adds PO_ID = 12 after CDec converts it. Callers who need to match zero must use another
	''' setter, such as the In method with a single value.
	''' </summary>
	Public Sub SetWhere_PO_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then MyBase.m_DataQuery.AddCriteria("PO_ID", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	''' <summary>
	''' Unlike Equals there is no zero check, so "0" adds PO_ID &lt;&gt; 0. IsNullOrWhiteSpace
	''' rejects the same blank input that the Trim-based guard in Equals rejects.
	''' </summary>
	Public Sub SetWhere_PO_ID_NotEquals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) AndAlso IsNumeric(value) Then MyBase.m_DataQuery.AddCriteria("PO_ID", CDec(value), "Decimal", DataqueryOps.NotEqual)
	End Sub
	''' <summary>
	''' Passes the caller's string itself, not a CDec result, under the "Decimal" label. The
	''' strict-typed GreaterThanOrEqualTo and LessThan setters below take a Decimal instead.
	''' </summary>
	Public Sub SetWhere_PO_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then MyBase.m_DataQuery.AddCriteria("PO_ID", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	''' <summary>
	''' Takes a Decimal, so there is no guard. Every call adds a condition, including for 0.
	''' </summary>
	Public Sub SetWhere_PO_ID_GreaterThanOrEqualTo(ByVal value As Decimal)
		MyBase.m_DataQuery.AddCriteria("PO_ID", value, "Decimal", DataqueryOps.GreaterThanOrEqualTo)
	End Sub
	Public Sub SetWhere_PO_ID_LessThan(ByVal value As Decimal)
		MyBase.m_DataQuery.AddCriteria("PO_ID", value, "Decimal", DataqueryOps.LessThan)
	End Sub
	Public Sub SetWhere_PO_ID_LessThanOrEqualTo(ByVal value As Decimal)
		MyBase.m_DataQuery.AddCriteria("PO_ID", value, "Decimal", DataqueryOps.LessThanOrEqualTo)
	End Sub
	''' <summary>
	''' Kept for older callers and forwards the list to the generic In method with T = String.
	''' Unlike the text-column IN_List methods, a Nothing list is tolerated here because the generic
	''' method checks for it.
	''' </summary>
	<Obsolete("Use SetWhere_PO_ID_In instead")>
	Public Sub SetWhere_PO_ID_IN_List(ByVal values As List(Of String))
		SetWhere_PO_ID_In(values)
	End Sub
	''' <summary>
	''' Adds nothing when values is Nothing or empty. Otherwise it configures a new criterion from
	''' NewQueryCriteria in place as an IN test on PO_ID, using each element's ToString. For example
	''' {3, Nothing, 7} yields the in-list "3", "7". If Any is true but every element is Nothing or
	''' DBNull, the criterion is still created, with an empty in-list.
	''' </summary>
	Public Sub SetWhere_PO_ID_In(Of T)(values As IEnumerable(Of T))

		If values IsNot Nothing AndAlso values.Any Then
			Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qc.colname = "PO_ID"
			qc.op = DataqueryOps.InQuery
			' The in-list holds strings, so the criterion is labelled "String" even though the
			' single-value PO_ID setters use "Decimal".
			qc.DataType = "String"
			' Clearing first makes sure the in-list holds only the values from this call, whatever
			' the new criterion started with.
			qc.StaticInValues.Clear()
			For Each v In values
				' IsDBNull lets values taken straight from data rows be passed without being
				' filtered first. Those values are dropped along with Nothing.
				If v IsNot Nothing AndAlso Not IsDBNull(v) Then
					qc.StaticInValues.Add(v.ToString)
				End If
			Next
		End If
	End Sub
	''' <summary>
	''' A null test needs no operand, so String.Empty is passed as the value, along with the
	''' column's usual "Decimal" label.
	''' </summary>
	Public Sub SetWhere_PO_ID_IsNull()
		MyBase.m_DataQuery.AddCriteria("PO_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_PO_ID_IsNotNull()
		MyBase.m_DataQuery.AddCriteria("PO_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Whitespace-only input is ignored because of the Trim check, but the value is passed
	''' untrimmed. For example "  A " is matched with its spaces.
	''' </summary>
	Public Sub SetWhere_Ref_PO_Sts_CD_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then MyBase.m_DataQuery.AddCriteria("Ref_PO_Sts_CD", value, "String", DataqueryOps._Equals)
	End Sub
	''' <summary>
	''' IsNullOrWhiteSpace gives the same acceptance rule as the Trim check in the Equals setter.
	''' </summary>
	Public Sub SetWhere_Ref_PO_Sts_CD_NotEquals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) Then MyBase.m_DataQuery.AddCriteria("Ref_PO_Sts_CD", value, "String", DataqueryOps.NotEqual)
	End Sub
	''' <summary>
	''' Contains, StartsWith, EndsWith and EqualsNoCase all pass a trailing True to AddCriteria,
	''' which the plain Equals and NotEquals setters leave out.
	''' </summary>
	Public Sub SetWhere_Ref_PO_Sts_CD_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then MyBase.m_DataQuery.AddCriteria("Ref_PO_Sts_CD", value, "String", DataqueryOps.Contains, True)
	End Sub
	Public Sub SetWhere_Ref_PO_Sts_CD_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then MyBase.m_DataQuery.AddCriteria("Ref_PO_Sts_CD", value, "String", DataqueryOps.StartsWith, True)
	End Sub
	Public Sub SetWhere_Ref_PO_Sts_CD_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then MyBase.m_DataQuery.AddCriteria("Ref_PO_Sts_CD", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	''' <summary>
	''' Same column, value and operator as Equals. The only difference is the trailing True
	''' argument.
	''' </summary>
	Public Sub SetWhere_Ref_PO_Sts_CD_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then MyBase.m_DataQuery.AddCriteria("Ref_PO_Sts_CD", value, "String", DataqueryOps._Equals, True)
	End Sub
	''' <summary>
	''' Picks the operator from a short code: "C" for Contains, "E" for Equals, "SW" for StartsWith,
	''' "EW" for EndsWith and "ENC" for Equals with the True flag. Any other code, such as "X", adds
	''' nothing. A blank value adds nothing whatever the code.
	''' </summary>
	Public Sub SetWhere_Ref_PO_Sts_CD(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				MyBase.m_DataQuery.AddCriteria("Ref_PO_Sts_CD", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				' Reached for "E" and for String.Empty. Under Visual Basic string comparison a
				' Nothing QueryOption also equals String.Empty, so omitting the option gives a
				' plain equality match.
				MyBase.m_DataQuery.AddCriteria("Ref_PO_Sts_CD", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				MyBase.m_DataQuery.AddCriteria("Ref_PO_Sts_CD", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				MyBase.m_DataQuery.AddCriteria("Ref_PO_Sts_CD", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				MyBase.m_DataQuery.AddCriteria("Ref_PO_Sts_CD", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' values must not be Nothing, since Count is read directly. An empty list adds nothing. The
	''' caller's list is assigned as the criterion's in-list as it stands, without Nothing filtering
	''' or a DataType, unlike the generic In methods of the numeric columns.
	''' </summary>
	Public Sub SetWhere_Ref_PO_Sts_CD_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qc.colname = "Ref_PO_Sts_CD"
			qc.op = DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Ref_PO_Sts_CD_IsNull()
		MyBase.m_DataQuery.AddCriteria("Ref_PO_Sts_CD", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Ref_PO_Sts_CD_IsNotNull()
		MyBase.m_DataQuery.AddCriteria("Ref_PO_Sts_CD", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Location_TX follows the same rules as Ref_PO_Sts_CD. A blank or whitespace value is skipped
	''' and the value is passed untrimmed.
	''' </summary>
	Public Sub SetWhere_Location_TX_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then MyBase.m_DataQuery.AddCriteria("Location_TX", value, "String", DataqueryOps._Equals)
	End Sub
	Public Sub SetWhere_Location_TX_NotEquals(ByVal value As String)
		' Rejects Nothing and whitespace-only input, like the Equals guard. "A" adds Location_TX
		' <> "A".
		If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) Then MyBase.m_DataQuery.AddCriteria("Location_TX", value, "String", DataqueryOps.NotEqual)
	End Sub
	Public Sub SetWhere_Location_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then MyBase.m_DataQuery.AddCriteria("Location_TX", value, "String", DataqueryOps.Contains, True)
	End Sub
	Public Sub SetWhere_Location_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then MyBase.m_DataQuery.AddCriteria("Location_TX", value, "String", DataqueryOps.StartsWith, True)
	End Sub
	Public Sub SetWhere_Location_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then MyBase.m_DataQuery.AddCriteria("Location_TX", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	Public Sub SetWhere_Location_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then MyBase.m_DataQuery.AddCriteria("Location_TX", value, "String", DataqueryOps._Equals, True)
	End Sub
	''' <summary>
	''' Uses the same code mapping as SetWhere_Ref_PO_Sts_CD. For example ("North", "SW") adds a
	''' StartsWith test with the True flag, and ("North", Nothing) adds a plain equality test.
	''' </summary>
	Public Sub SetWhere_Location_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				MyBase.m_DataQuery.AddCriteria("Location_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				MyBase.m_DataQuery.AddCriteria("Location_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				MyBase.m_DataQuery.AddCriteria("Location_TX", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				MyBase.m_DataQuery.AddCriteria("Location_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				MyBase.m_DataQuery.AddCriteria("Location_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' A Nothing list fails when Count is read, and an empty list adds nothing. Otherwise the given
	''' list becomes the IN values for Location_TX.
	''' </summary>
	Public Sub SetWhere_Location_TX_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qc.colname = "Location_TX"
			qc.op = DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Passes String.Empty as the value and the "String" label, since a null test has no operand.
	''' </summary>
	Public Sub SetWhere_Location_TX_IsNull()
		MyBase.m_DataQuery.AddCriteria("Location_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Location_TX_IsNotNull()
		MyBase.m_DataQuery.AddCriteria("Location_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' UPC is filtered with the "String" label, so the given text is compared as text rather than
	''' converted to a number.
	''' </summary>
	Public Sub SetWhere_UPC_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then MyBase.m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps._Equals)
	End Sub
	Public Sub SetWhere_UPC_NotEquals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) Then MyBase.m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps.NotEqual)
	End Sub
	''' <summary>
	''' Partial matches pass the True flag. For example "0123" adds a Contains test for that text on
	''' UPC.
	''' </summary>
	Public Sub SetWhere_UPC_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then MyBase.m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps.Contains, True)
	End Sub
	Public Sub SetWhere_UPC_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then MyBase.m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps.StartsWith, True)
	End Sub
	Public Sub SetWhere_UPC_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then MyBase.m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	Public Sub SetWhere_UPC_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then MyBase.m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps._Equals, True)
	End Sub
	''' <summary>
	''' Uses the same code mapping as the other text columns. Unrecognised codes, or a blank value,
	''' add no UPC condition.
	''' </summary>
	Public Sub SetWhere_UPC(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				MyBase.m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				MyBase.m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				MyBase.m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				MyBase.m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				MyBase.m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' Assigns the caller's list as the in-list for UPC once Count is above zero. The list itself
	''' must not be Nothing.
	''' </summary>
	Public Sub SetWhere_UPC_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qc.colname = "UPC"
			qc.op = DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' UPC null tests take no value, so String.Empty stands in as the value passed to AddCriteria.
	''' </summary>
	Public Sub SetWhere_UPC_IsNull()
		MyBase.m_DataQuery.AddCriteria("UPC", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_UPC_IsNotNull()
		MyBase.m_DataQuery.AddCriteria("UPC", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Item_Desc_TX uses the same text guards. Null, empty or whitespace-only input adds nothing.
	''' </summary>
	Public Sub SetWhere_Item_Desc_TX_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then MyBase.m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", DataqueryOps._Equals)
	End Sub
	Public Sub SetWhere_Item_Desc_TX_NotEquals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) Then MyBase.m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", DataqueryOps.NotEqual)
	End Sub
	Public Sub SetWhere_Item_Desc_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then MyBase.m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", DataqueryOps.Contains, True)
	End Sub
	Public Sub SetWhere_Item_Desc_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then MyBase.m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", DataqueryOps.StartsWith, True)
	End Sub
	Public Sub SetWhere_Item_Desc_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then MyBase.m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	''' <summary>
	''' The only difference from SetWhere_Item_Desc_TX_Equals is the trailing True argument to
	''' AddCriteria.
	''' </summary>
	Public Sub SetWhere_Item_Desc_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then MyBase.m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", DataqueryOps._Equals, True)
	End Sub
	''' <summary>
	''' Uses the same code mapping as the other text columns. For example ("bolt", "C") adds a
	''' Contains test with the True flag on Item_Desc_TX.
	''' </summary>
	Public Sub SetWhere_Item_Desc_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				MyBase.m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				MyBase.m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				MyBase.m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				MyBase.m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				MyBase.m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' Assigns the caller's list directly once Count is above zero. A Nothing list is not guarded
	''' against.
	''' </summary>
	Public Sub SetWhere_Item_Desc_TX_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qc.colname = "Item_Desc_TX"
			qc.op = DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Item_Desc_TX_IsNull()
		MyBase.m_DataQuery.AddCriteria("Item_Desc_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Item_Desc_TX_IsNotNull()
		MyBase.m_DataQuery.AddCriteria("Item_Desc_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Zero is filtered out by the CDbl check, so "0" adds no Qty_NR condition, while "5" adds
	''' Qty_NR = 5 as a Decimal.
	''' </summary>
	Public Sub SetWhere_Qty_NR_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then MyBase.m_DataQuery.AddCriteria("Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	''' <summary>
	''' No zero check here, so "0" does add Qty_NR &lt;&gt; 0.
	''' </summary>
	Public Sub SetWhere_Qty_NR_NotEquals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) AndAlso IsNumeric(value) Then MyBase.m_DataQuery.AddCriteria("Qty_NR", CDec(value), "Decimal", DataqueryOps.NotEqual)
	End Sub
	''' <summary>
	''' Passes the numeric string itself rather than a CDec result, as with the other GreaterThan
	''' setters.
	''' </summary>
	Public Sub SetWhere_Qty_NR_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then MyBase.m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	''' <summary>
	''' The Decimal parameter means no validation is needed, and 0 is accepted.
	''' </summary>
	Public Sub SetWhere_Qty_NR_GreaterThanOrEqualTo(ByVal value As Decimal)
		MyBase.m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", DataqueryOps.GreaterThanOrEqualTo)
	End Sub
	Public Sub SetWhere_Qty_NR_LessThan(ByVal value As Decimal)
		MyBase.m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", DataqueryOps.LessThan)
	End Sub
	Public Sub SetWhere_Qty_NR_LessThanOrEqualTo(ByVal value As Decimal)
		MyBase.m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", DataqueryOps.LessThanOrEqualTo)
	End Sub
	''' <summary>
	''' Forwards a List(Of String) to the generic In method. A Nothing list is ignored there rather
	''' than failing.
	''' </summary>
	<Obsolete("Use SetWhere_Qty_NR_In instead")>
	Public Sub SetWhere_Qty_NR_IN_List(ByVal values As List(Of String))
		SetWhere_Qty_NR_In(values)
	End Sub
	''' <summary>
	''' Works like SetWhere_PO_ID_In. For example {1, 2, 2} yields the in-list "1", "2", "2",
	''' because duplicates are not removed.
	''' </summary>
	Public Sub SetWhere_Qty_NR_In(Of T)(values As IEnumerable(Of T))

		If values IsNot Nothing AndAlso values.Any Then
			Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qc.colname = "Qty_NR"
			qc.op = DataqueryOps.InQuery
			qc.DataType = "String"
			qc.StaticInValues.Clear()
			For Each v In values
				If v IsNot Nothing AndAlso Not IsDBNull(v) Then
					qc.StaticInValues.Add(v.ToString)
				End If
			Next
		End If
	End Sub
	''' <summary>
	''' Passes String.Empty as the value, since the null test has no operand.
	''' </summary>
	Public Sub SetWhere_Qty_NR_IsNull()
		MyBase.m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Qty_NR_IsNotNull()
		MyBase.m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' As with the other numeric Equals setters, "0" and blank or non-numeric strings add no
	''' Case_NR condition.
	''' </summary>
	Public Sub SetWhere_Case_NR_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then MyBase.m_DataQuery.AddCriteria("Case_NR", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	Public Sub SetWhere_Case_NR_NotEquals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) AndAlso IsNumeric(value) Then MyBase.m_DataQuery.AddCriteria("Case_NR", CDec(value), "Decimal", DataqueryOps.NotEqual)
	End Sub
	''' <summary>
	''' The validated string is passed through as-is under the "Decimal" label.
	''' </summary>
	Public Sub SetWhere_Case_NR_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then MyBase.m_DataQuery.AddCriteria("Case_NR", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	Public Sub SetWhere_Case_NR_GreaterThanOrEqualTo(ByVal value As Decimal)
		MyBase.m_DataQuery.AddCriteria("Case_NR", value, "Decimal", DataqueryOps.GreaterThanOrEqualTo)
	End Sub
	''' <summary>
	''' No guard. Every call adds Case_NR &lt; value, for any Decimal passed.
	''' </summary>
	Public Sub SetWhere_Case_NR_LessThan(ByVal value As Decimal)
		MyBase.m_DataQuery.AddCriteria("Case_NR", value, "Decimal", DataqueryOps.LessThan)
	End Sub
	Public Sub SetWhere_Case_NR_LessThanOrEqualTo(ByVal value As Decimal)
		MyBase.m_DataQuery.AddCriteria("Case_NR", value, "Decimal", DataqueryOps.LessThanOrEqualTo)
	End Sub
	''' <summary>
	''' Forwards to SetWhere_Case_NR_In, which skips a Nothing or empty list.
	''' </summary>
	<Obsolete("Use SetWhere_Case_NR_In instead")>
	Public Sub SetWhere_Case_NR_IN_List(ByVal values As List(Of String))
		SetWhere_Case_NR_In(values)
	End Sub
	''' <summary>
	''' Builds an IN criterion from each element's ToString, skipping Nothing and DBNull. It adds
	''' nothing for a Nothing or empty sequence.
	''' </summary>
	Public Sub SetWhere_Case_NR_In(Of T)(values As IEnumerable(Of T))

		If values IsNot Nothing AndAlso values.Any Then
			Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qc.colname = "Case_NR"
			qc.op = DataqueryOps.InQuery
			qc.DataType = "String"
			qc.StaticInValues.Clear()
			For Each v In values
				If v IsNot Nothing AndAlso Not IsDBNull(v) Then
					qc.StaticInValues.Add(v.ToString)
				End If
			Next
		End If
	End Sub
	''' <summary>
	''' A null test needs no value, so String.Empty is sent with the "Decimal" label.
	''' </summary>
	Public Sub SetWhere_Case_NR_IsNull()
		MyBase.m_DataQuery.AddCriteria("Case_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Case_NR_IsNotNull()
		MyBase.m_DataQuery.AddCriteria("Case_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Accepts only non-blank numeric strings other than zero. For example "-3" adds
	''' Inventory_Qty_NR = -3, but "0" adds nothing.
	''' </summary>
	Public Sub SetWhere_Inventory_Qty_NR_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then MyBase.m_DataQuery.AddCriteria("Inventory_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	Public Sub SetWhere_Inventory_Qty_NR_NotEquals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) AndAlso IsNumeric(value) Then MyBase.m_DataQuery.AddCriteria("Inventory_Qty_NR", CDec(value), "Decimal", DataqueryOps.NotEqual)
	End Sub
	''' <summary>
	''' Passes the string value, not a converted Decimal, for the greater-than test.
	''' </summary>
	Public Sub SetWhere_Inventory_Qty_NR_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then MyBase.m_DataQuery.AddCriteria("Inventory_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	Public Sub SetWhere_Inventory_Qty_NR_GreaterThanOrEqualTo(ByVal value As Decimal)
		MyBase.m_DataQuery.AddCriteria("Inventory_Qty_NR", value, "Decimal", DataqueryOps.GreaterThanOrEqualTo)
	End Sub
	Public Sub SetWhere_Inventory_Qty_NR_LessThan(ByVal value As Decimal)
		MyBase.m_DataQuery.AddCriteria("Inventory_Qty_NR", value, "Decimal", DataqueryOps.LessThan)
	End Sub
	''' <summary>
	''' No validation, because the parameter is already a Decimal.
	''' </summary>
	Public Sub SetWhere_Inventory_Qty_NR_LessThanOrEqualTo(ByVal value As Decimal)
		MyBase.m_DataQuery.AddCriteria("Inventory_Qty_NR", value, "Decimal", DataqueryOps.LessThanOrEqualTo)
	End Sub
	''' <summary>
	''' Forwards a List(Of String) to the generic In method for Inventory_Qty_NR.
	''' </summary>
	<Obsolete("Use SetWhere_Inventory_Qty_NR_In instead")>
	Public Sub SetWhere_Inventory_Qty_NR_IN_List(ByVal values As List(Of String))
		SetWhere_Inventory_Qty_NR_In(values)
	End Sub
	''' <summary>
	''' Same flow as SetWhere_PO_ID_In, applied to Inventory_Qty_NR, with the in-list labelled
	''' "String".
	''' </summary>
	Public Sub SetWhere_Inventory_Qty_NR_In(Of T)(values As IEnumerable(Of T))

		If values IsNot Nothing AndAlso values.Any Then
			Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qc.colname = "Inventory_Qty_NR"
			qc.op = DataqueryOps.InQuery
			qc.DataType = "String"
			qc.StaticInValues.Clear()
			For Each v In values
				If v IsNot Nothing AndAlso Not IsDBNull(v) Then
					qc.StaticInValues.Add(v.ToString)
				End If
			Next
		End If
	End Sub
	''' <summary>
	''' Passes String.Empty as the value for the operand-free null test.
	''' </summary>
	Public Sub SetWhere_Inventory_Qty_NR_IsNull()
		MyBase.m_DataQuery.AddCriteria("Inventory_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Inventory_Qty_NR_IsNotNull()
		MyBase.m_DataQuery.AddCriteria("Inventory_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Comments_TX follows the text-column guard. Input that is empty after Trim is ignored, but
	''' the value is passed untrimmed.
	''' </summary>
	Public Sub SetWhere_Comments_TX_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then MyBase.m_DataQuery.AddCriteria("Comments_TX", value, "String", DataqueryOps._Equals)
	End Sub
	Public Sub SetWhere_Comments_TX_NotEquals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) Then MyBase.m_DataQuery.AddCriteria("Comments_TX", value, "String", DataqueryOps.NotEqual)
	End Sub
	''' <summary>
	''' The Contains test on Comments_TX carries the True flag, like the other partial-match
	''' setters.
	''' </summary>
	Public Sub SetWhere_Comments_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then MyBase.m_DataQuery.AddCriteria("Comments_TX", value, "String", DataqueryOps.Contains, True)
	End Sub
	Public Sub SetWhere_Comments_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then MyBase.m_DataQuery.AddCriteria("Comments_TX", value, "String", DataqueryOps.StartsWith, True)
	End Sub
	Public Sub SetWhere_Comments_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then MyBase.m_DataQuery.AddCriteria("Comments_TX", value, "String", DataqueryOps.EndsWith, True)
	End Sub
	Public Sub SetWhere_Comments_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then MyBase.m_DataQuery.AddCriteria("Comments_TX", value, "String", DataqueryOps._Equals, True)
	End Sub
	''' <summary>
	''' Uses the same code mapping as the other text columns. A blank comment value adds nothing,
	''' whatever QueryOption is.
	''' </summary>
	Public Sub SetWhere_Comments_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				MyBase.m_DataQuery.AddCriteria("Comments_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				MyBase.m_DataQuery.AddCriteria("Comments_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				MyBase.m_DataQuery.AddCriteria("Comments_TX", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				MyBase.m_DataQuery.AddCriteria("Comments_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				MyBase.m_DataQuery.AddCriteria("Comments_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' Comments_TX IN filtering assigns the caller's list directly and needs a non-Nothing list.
	''' </summary>
	Public Sub SetWhere_Comments_TX_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qc.colname = "Comments_TX"
			qc.op = DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Passes String.Empty as the value, since a null test has no operand.
	''' </summary>
	Public Sub SetWhere_Comments_TX_IsNull()
		MyBase.m_DataQuery.AddCriteria("Comments_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Comments_TX_IsNotNull()
		MyBase.m_DataQuery.AddCriteria("Comments_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Zero is excluded by the CDbl check, so Location_Order_Nr = 0 cannot be requested through
	''' this setter.
	''' </summary>
	Public Sub SetWhere_Location_Order_Nr_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then MyBase.m_DataQuery.AddCriteria("Location_Order_Nr", CDec(value), "Decimal", DataqueryOps._Equals)
	End Sub
	Public Sub SetWhere_Location_Order_Nr_NotEquals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) AndAlso IsNumeric(value) Then MyBase.m_DataQuery.AddCriteria("Location_Order_Nr", CDec(value), "Decimal", DataqueryOps.NotEqual)
	End Sub
	''' <summary>
	''' The string passes IsNumeric and is then sent unconverted under the "Decimal" label.
	''' </summary>
	Public Sub SetWhere_Location_Order_Nr_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then MyBase.m_DataQuery.AddCriteria("Location_Order_Nr", value, "Decimal", DataqueryOps.GreaterThan)
	End Sub
	Public Sub SetWhere_Location_Order_Nr_GreaterThanOrEqualTo(ByVal value As Decimal)
		MyBase.m_DataQuery.AddCriteria("Location_Order_Nr", value, "Decimal", DataqueryOps.GreaterThanOrEqualTo)
	End Sub
	Public Sub SetWhere_Location_Order_Nr_LessThan(ByVal value As Decimal)
		MyBase.m_DataQuery.AddCriteria("Location_Order_Nr", value, "Decimal", DataqueryOps.LessThan)
	End Sub
	''' <summary>
	''' No guard, so any Decimal, including 0, adds Location_Order_Nr &lt;= value.
	''' </summary>
	Public Sub SetWhere_Location_Order_Nr_LessThanOrEqualTo(ByVal value As Decimal)
		MyBase.m_DataQuery.AddCriteria("Location_Order_Nr", value, "Decimal", DataqueryOps.LessThanOrEqualTo)
	End Sub
	''' <summary>
	''' Forwards a List(Of String) to the generic In method for Location_Order_Nr.
	''' </summary>
	<Obsolete("Use SetWhere_Location_Order_Nr_In instead")>
	Public Sub SetWhere_Location_Order_Nr_IN_List(ByVal values As List(Of String))
		SetWhere_Location_Order_Nr_In(values)
	End Sub
	''' <summary>
	''' Same flow as the other generic In methods. For example {10, 20} yields the in-list "10",
	''' "20", and Nothing or DBNull elements are dropped.
	''' </summary>
	Public Sub SetWhere_Location_Order_Nr_In(Of T)(values As IEnumerable(Of T))

		If values IsNot Nothing AndAlso values.Any Then
			Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
			qc.colname = "Location_Order_Nr"
			qc.op = DataqueryOps.InQuery
			qc.DataType = "String"
			qc.StaticInValues.Clear()
			For Each v In values
				If v IsNot Nothing AndAlso Not IsDBNull(v) Then
					qc.StaticInValues.Add(v.ToString)
				End If
			Next
		End If
	End Sub
	''' <summary>
	''' Passes String.Empty as the value along with the "Decimal" label, since the null test has no
	''' operand.
	''' </summary>
	Public Sub SetWhere_Location_Order_Nr_IsNull()
		MyBase.m_DataQuery.AddCriteria("Location_Order_Nr", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Location_Order_Nr_IsNotNull()
		MyBase.m_DataQuery.AddCriteria("Location_Order_Nr", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
End Class
