' Turns caller-supplied filter values into WHERE criteria for a cost-change query, one column at a
' time, by adding them to the m_DataQuery object that comes from GalriVik.BaseQueryHelper. Numeric
' ID columns (Tax5_ID, Tax6_ID, Category_ID, Sub_Category_ID) take a string, check that it is
' numeric and pass it with the "Decimal" type label. Text columns use the "String" label and offer
' equals, contains, starts-with, ends-with, a variant with a trailing True flag, a version that
' picks the operator from a short code, an IN list and null tests. Blank or whitespace-only input
' adds nothing, so a caller can pass every search-form field and only the filled ones become
' criteria.
Option Explicit On

Partial Public Class CostChange2QueryHelper
    Inherits GalriVik.BaseQueryHelper

	'------------------------------------------------------------------------
	'Methods to set Where Clauses for each  Data Fields

#Region "Tax5_ID"
	''' <summary>
	''' Adds "Tax5_ID = n" only when the text is non-blank, numeric and not zero. "0", "0.00" and ""
	''' therefore add no criterion, so zero means "no filter". For " 7 ", IsNumeric succeeds and
	''' CDec gives 7, which becomes the Decimal operand.
	''' </summary>
	Public Sub SetWhere_Tax5_ID_Equals(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			If IsNumeric(value) Then
				If CDbl(value) <> 0 Then
					' CDbl is used only for the zero test and CDec supplies the stored operand. A
					' numeric string beyond the Decimal range, such as "1E30", passes IsNumeric
					' and CDbl but makes CDec throw an OverflowException.
					m_DataQuery.AddCriteria("Tax5_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
				End If
			End If
		End If
	End Sub
	''' <summary>
	''' Unlike Equals, this has no zero test, so "0" adds "Tax5_ID &gt; 0". The operand is the raw
	''' string, not a converted number, labelled "Decimal" for AddCriteria to interpret. "-1" and
	''' "1e2" both pass IsNumeric and are forwarded unchanged.
	''' </summary>
	Public Sub SetWhere_Tax5_ID_GreaterThan(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Tax5_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	''' <summary>
	''' values.Count is read before any other check, so a Nothing list raises a
	''' NullReferenceException, while an empty list returns without building a criteria object.
	''' </summary>
	Public Sub SetWhere_Tax5_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			' Gets a fresh criteria object from DataQuery.NewQueryCriteria, not from
			' m_DataQuery.AddCriteria, and fills in the column name, the InQuery operator and the
			' caller's list of strings as the static IN values.
			Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
			dqc.colname = "Tax5_ID"
			dqc.op = GalriVik.DataqueryOps.InQuery
			dqc.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Needs no input and runs with no guard, so each call requests a null test on Tax5_ID.
	''' String.Empty stands in for the unused operand, and the "Decimal" label matches the column's
	''' other filters.
	''' </summary>
	Public Sub SetWhere_Tax5_ID_IsNull()
		'if BooleanColumn, then the "Value" is ignored and should be False
		m_DataQuery.AddCriteria("Tax5_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Mirror of the null test above with the IsNotNull operator; it also takes no input and always
	''' calls AddCriteria.
	''' </summary>
	Public Sub SetWhere_Tax5_ID_IsNotNull()
		'if BooleanColumn, then the "Value" is ignored and should be True
		m_DataQuery.AddCriteria("Tax5_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region

#Region "Tax6_ID"
	''' <summary>
	''' Same guards as the Tax5_ID equality filter. For example, "3.0" is numeric and nonzero, so
	''' CDec(3.0) becomes the operand, while "abc" fails IsNumeric and adds nothing.
	''' </summary>
	Public Sub SetWhere_Tax6_ID_Equals(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			If IsNumeric(value) Then
				If CDbl(value) <> 0 Then
					m_DataQuery.AddCriteria("Tax6_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
				End If
			End If
		End If
	End Sub
	''' <summary>
	''' Passes the untouched string as the operand, so " 12 " goes to AddCriteria with its spaces;
	''' only the non-blank and IsNumeric checks stand between the caller and the query.
	''' </summary>
	Public Sub SetWhere_Tax6_ID_GreaterThan(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Tax6_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	''' <summary>
	''' Empty list means no IN filter; the list object itself is assigned to StaticInValues.
	''' </summary>
	Public Sub SetWhere_Tax6_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
			dqc.colname = "Tax6_ID"
			dqc.op = GalriVik.DataqueryOps.InQuery
			dqc.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Unconditional null test on Tax6_ID using the same empty operand convention as the other null
	''' filters.
	''' </summary>
	Public Sub SetWhere_Tax6_ID_IsNull()
		'if BooleanColumn, then the "Value" is ignored and should be False
		m_DataQuery.AddCriteria("Tax6_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Tax6_ID_IsNotNull()
		'if BooleanColumn, then the "Value" is ignored and should be True
		m_DataQuery.AddCriteria("Tax6_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region

#Region "Category_ID"
	''' <summary>
	''' Category_ID equality follows the nonzero rule, so a caller that uses 0 for "any category"
	''' gets no criterion rather than "Category_ID = 0".
	''' </summary>
	Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			If IsNumeric(value) Then
				' The CDbl test runs before CDec, so "0" and "-0" both stop here, while "-5" is
				' nonzero and adds "Category_ID = -5".
				If CDbl(value) <> 0 Then
					m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
				End If
			End If
		End If
	End Sub
	''' <summary>
	''' Unlike equality, zero is accepted here: "0" adds "Category_ID &gt; 0", which a caller can
	''' use to require a positive ID.
	''' </summary>
	Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	''' <summary>
	''' The IN values stay strings even though the other Category_ID filters use the "Decimal"
	''' label.
	''' </summary>
	Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
			dqc.colname = "Category_ID"
			dqc.op = GalriVik.DataqueryOps.InQuery
			dqc.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Unconditional IsNull request for Category_ID with an empty operand.
	''' </summary>
	Public Sub SetWhere_Category_ID_IsNull()
		'if BooleanColumn, then the "Value" is ignored and should be False
		m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Category_ID_IsNotNull()
		'if BooleanColumn, then the "Value" is ignored and should be True
		m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region

#Region "Sub_Category_ID"
	''' <summary>
	''' Same numeric-equality pattern for Sub_Category_ID: non-blank, IsNumeric, nonzero, then CDec
	''' as the operand.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			If IsNumeric(value) Then
				If CDbl(value) <> 0 Then
					m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
				End If
			End If
		End If
	End Sub
	''' <summary>
	''' Forwards the raw numeric string with the GreaterThan operator; no range or zero check is
	''' applied.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	''' <summary>
	''' Reads Count directly, so the caller must pass a list object, possibly empty, never Nothing.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
			dqc.colname = "Sub_Category_ID"
			dqc.op = GalriVik.DataqueryOps.InQuery
			dqc.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Adds a null test on Sub_Category_ID whenever called.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_IsNull()
		'if BooleanColumn, then the "Value" is ignored and should be False
		m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Sub_Category_ID_IsNotNull()
		'if BooleanColumn, then the "Value" is ignored and should be True
		m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region

#Region "Discontinued_YN"
	''' <summary>
	''' Plain equality with no trailing flag. The blank check trims, but the value passed on is the
	''' original, so " Y " is compared with its spaces, while "   " is rejected.
	''' </summary>
	Public Sub SetWhere_Discontinued_YN_Equals(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Contains, StartsWith and EndsWith all pass True as the fifth AddCriteria argument, which
	''' plain Equals omits.
	''' </summary>
	Public Sub SetWhere_Discontinued_YN_Contains(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	''' <summary>
	''' Same guard as the other text filters; only the operator differs from Contains.
	''' </summary>
	Public Sub SetWhere_Discontinued_YN_StartsWith(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	''' <summary>
	''' EndsWith variant; a whitespace-only value is dropped before it reaches AddCriteria.
	''' </summary>
	Public Sub SetWhere_Discontinued_YN_EndsWith(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' The only difference from SetWhere_Discontinued_YN_Equals is the trailing True argument to
	''' AddCriteria.
	''' </summary>
	Public Sub SetWhere_Discontinued_YN_EqualsNoCase(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Dispatches on a short option code so one call site can serve any text operator. Codes are
	''' matched exactly by Select Case, and a code outside the listed cases, such as "X", falls
	''' through and adds no criterion.
	''' </summary>
	Public Sub SetWhere_Discontinued_YN(ByVal value As String, ByVal QueryOption As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			' A Nothing QueryOption compares equal to String.Empty under VB string comparison, so
			' it reaches the same branch as an empty code.
			Select Case QueryOption
				Case "C"	'CONTAINS
					m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
				' An empty or Nothing option selects plain equality without the trailing flag,
				' which gives callers that never set a code a default.
				Case "E", String.Empty	'EQUALS
					m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps._Equals)
				Case "SW"	'STARTS WITH
					m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
				Case "EW"	'ENDS WITH
					m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
				' "ENC" maps to the same call as SetWhere_Discontinued_YN_EqualsNoCase.
				Case "ENC", String.Empty	'EQUALS NO CASE
					m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
			End Select
		End If
	End Sub
	''' <summary>
	''' Builds an IN criteria object for Discontinued_YN from the list when it has at least one
	''' entry.
	''' </summary>
	Public Sub SetWhere_Discontinued_YN_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
			dqc.colname = "Discontinued_YN"
			dqc.op = GalriVik.DataqueryOps.InQuery
			dqc.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Text columns use the "String" label even for the null test, which still passes an empty
	''' operand.
	''' </summary>
	Public Sub SetWhere_Discontinued_YN_IsNull()
		'if BooleanColumn, then the "Value" is ignored and should be False
		m_DataQuery.AddCriteria("Discontinued_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Discontinued_YN_IsNotNull()
		'if BooleanColumn, then the "Value" is ignored and should be True
		m_DataQuery.AddCriteria("Discontinued_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region

#Region "TransmitToScale_YN"
	''' <summary>
	''' Untrimmed value is forwarded; only its trimmed form decides whether anything is added.
	''' </summary>
	Public Sub SetWhere_TransmitToScale_YN_Equals(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Contains with the trailing True argument; "Y" would match any stored value holding that
	''' letter anywhere.
	''' </summary>
	Public Sub SetWhere_TransmitToScale_YN_Contains(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	''' <summary>
	''' StartsWith on the caller's value as given.
	''' </summary>
	Public Sub SetWhere_TransmitToScale_YN_StartsWith(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	''' <summary>
	''' EndsWith on the caller's value as given.
	''' </summary>
	Public Sub SetWhere_TransmitToScale_YN_EndsWith(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' Equality plus the trailing True argument, identical to the "ENC" branch below.
	''' </summary>
	Public Sub SetWhere_TransmitToScale_YN_EqualsNoCase(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Code-driven dispatcher: "C", "E", "SW", "EW" and "ENC" select an operator, while an empty or
	''' Nothing code means plain equality.
	''' </summary>
	Public Sub SetWhere_TransmitToScale_YN(ByVal value As String, ByVal QueryOption As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			Select Case QueryOption
				Case "C"	'CONTAINS
					m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
				' Reached for "E", for an empty string and for Nothing.
				Case "E", String.Empty	'EQUALS
					m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps._Equals)
				Case "SW"	'STARTS WITH
					m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
				Case "EW"	'ENDS WITH
					m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
				Case "ENC", String.Empty	'EQUALS NO CASE
					m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
			End Select
		End If
	End Sub
	''' <summary>
	''' A Nothing list throws at the Count check; an empty list is ignored.
	''' </summary>
	Public Sub SetWhere_TransmitToScale_YN_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
			dqc.colname = "TransmitToScale_YN"
			dqc.op = GalriVik.DataqueryOps.InQuery
			dqc.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Requests a null test on TransmitToScale_YN regardless of any other filters already added.
	''' </summary>
	Public Sub SetWhere_TransmitToScale_YN_IsNull()
		'if BooleanColumn, then the "Value" is ignored and should be False
		m_DataQuery.AddCriteria("TransmitToScale_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null counterpart, also unconditional.
	''' </summary>
	Public Sub SetWhere_TransmitToScale_YN_IsNotNull()
		'if BooleanColumn, then the "Value" is ignored and should be True
		m_DataQuery.AddCriteria("TransmitToScale_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region

#Region "CalculateQtyFromPrice_YN"
	''' <summary>
	''' Equality filter on CalculateQtyFromPrice_YN; null, empty and whitespace-only values are
	''' skipped.
	''' </summary>
	Public Sub SetWhere_CalculateQtyFromPrice_YN_Equals(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Contains filter with the trailing True argument.
	''' </summary>
	Public Sub SetWhere_CalculateQtyFromPrice_YN_Contains(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	''' <summary>
	''' StartsWith filter with the trailing True argument.
	''' </summary>
	Public Sub SetWhere_CalculateQtyFromPrice_YN_StartsWith(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	''' <summary>
	''' EndsWith filter with the trailing True argument.
	''' </summary>
	Public Sub SetWhere_CalculateQtyFromPrice_YN_EndsWith(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' Same as the Equals filter except for the trailing True argument.
	''' </summary>
	Public Sub SetWhere_CalculateQtyFromPrice_YN_EqualsNoCase(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Operator chosen from the code in QueryOption; with QueryOption "SW" and value "N", this adds
	''' a StartsWith criterion on CalculateQtyFromPrice_YN.
	''' </summary>
	Public Sub SetWhere_CalculateQtyFromPrice_YN(ByVal value As String, ByVal QueryOption As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			Select Case QueryOption
				Case "C"	'CONTAINS
					m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
				Case "E", String.Empty	'EQUALS
					m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", GalriVik.DataqueryOps._Equals)
				Case "SW"	'STARTS WITH
					m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
				Case "EW"	'ENDS WITH
					m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
				Case "ENC", String.Empty	'EQUALS NO CASE
					m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
			End Select
		End If
	End Sub
	''' <summary>
	''' IN-list criteria object for CalculateQtyFromPrice_YN, built only for a non-empty list.
	''' </summary>
	Public Sub SetWhere_CalculateQtyFromPrice_YN_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
			dqc.colname = "CalculateQtyFromPrice_YN"
			dqc.op = GalriVik.DataqueryOps.InQuery
			dqc.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Unconditional null test on CalculateQtyFromPrice_YN.
	''' </summary>
	Public Sub SetWhere_CalculateQtyFromPrice_YN_IsNull()
		'if BooleanColumn, then the "Value" is ignored and should be False
		m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_CalculateQtyFromPrice_YN_IsNotNull()
		'if BooleanColumn, then the "Value" is ignored and should be True
		m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region

#Region "SendSpecialPrices_YN"
	''' <summary>
	''' Equality filter on SendSpecialPrices_YN with the shared blank-value guard.
	''' </summary>
	Public Sub SetWhere_SendSpecialPrices_YN_Equals(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Contains filter; the value is not trimmed before being passed.
	''' </summary>
	Public Sub SetWhere_SendSpecialPrices_YN_Contains(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_SendSpecialPrices_YN_StartsWith(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	''' <summary>
	''' EndsWith filter; the value is not trimmed before being passed.
	''' </summary>
	Public Sub SetWhere_SendSpecialPrices_YN_EndsWith(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	Public Sub SetWhere_SendSpecialPrices_YN_EqualsNoCase(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Same code table as the other dispatchers. Lowercase codes such as "c" are not listed and so
	''' add nothing.
	''' </summary>
	Public Sub SetWhere_SendSpecialPrices_YN(ByVal value As String, ByVal QueryOption As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			Select Case QueryOption
				Case "C"	'CONTAINS
					m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
				Case "E", String.Empty	'EQUALS
					m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", GalriVik.DataqueryOps._Equals)
				Case "SW"	'STARTS WITH
					m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
				Case "EW"	'ENDS WITH
					m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
				Case "ENC", String.Empty	'EQUALS NO CASE
					m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
			End Select
		End If
	End Sub
	''' <summary>
	''' Non-empty list required; Nothing raises a NullReferenceException at Count.
	''' </summary>
	Public Sub SetWhere_SendSpecialPrices_YN_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
			dqc.colname = "SendSpecialPrices_YN"
			dqc.op = GalriVik.DataqueryOps.InQuery
			dqc.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Unconditional null test on SendSpecialPrices_YN.
	''' </summary>
	Public Sub SetWhere_SendSpecialPrices_YN_IsNull()
		'if BooleanColumn, then the "Value" is ignored and should be False
		m_DataQuery.AddCriteria("SendSpecialPrices_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_SendSpecialPrices_YN_IsNotNull()
		'if BooleanColumn, then the "Value" is ignored and should be True
		m_DataQuery.AddCriteria("SendSpecialPrices_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region

#Region "PLU_TX"
	''' <summary>
	''' Equality on PLU_TX. A code such as " 00123" is forwarded with its leading space, because
	''' only the trimmed copy is checked for blankness.
	''' </summary>
	Public Sub SetWhere_PLU_TX_Equals(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Contains on PLU_TX with the trailing True argument, for partial code searches.
	''' </summary>
	Public Sub SetWhere_PLU_TX_Contains(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	''' <summary>
	''' StartsWith on PLU_TX. With "00", values beginning with those two characters match.
	''' </summary>
	Public Sub SetWhere_PLU_TX_StartsWith(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	''' <summary>
	''' EndsWith on PLU_TX with the trailing True argument.
	''' </summary>
	Public Sub SetWhere_PLU_TX_EndsWith(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' PLU_TX equality with the trailing True argument.
	''' </summary>
	Public Sub SetWhere_PLU_TX_EqualsNoCase(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Option-code dispatcher for PLU_TX. With value "12" and option "C", this adds a Contains
	''' criterion; with option "" it adds plain equality.
	''' </summary>
	Public Sub SetWhere_PLU_TX(ByVal value As String, ByVal QueryOption As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			Select Case QueryOption
				Case "C"	'CONTAINS
					m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
				Case "E", String.Empty	'EQUALS
					m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps._Equals)
				Case "SW"	'STARTS WITH
					m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
				Case "EW"	'ENDS WITH
					m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
				Case "ENC", String.Empty	'EQUALS NO CASE
					m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
			End Select
		End If
	End Sub
	''' <summary>
	''' IN filter over a list of PLU_TX strings, skipped when the list is empty.
	''' </summary>
	Public Sub SetWhere_PLU_TX_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
			dqc.colname = "PLU_TX"
			dqc.op = GalriVik.DataqueryOps.InQuery
			dqc.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on PLU_TX, added whenever called.
	''' </summary>
	Public Sub SetWhere_PLU_TX_IsNull()
		'if BooleanColumn, then the "Value" is ignored and should be False
		m_DataQuery.AddCriteria("PLU_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Not-null test on PLU_TX, added whenever called.
	''' </summary>
	Public Sub SetWhere_PLU_TX_IsNotNull()
		'if BooleanColumn, then the "Value" is ignored and should be True
		m_DataQuery.AddCriteria("PLU_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region

#Region "Override_Desc_YN"
	''' <summary>
	''' Equality filter on Override_Desc_YN with the shared blank guard.
	''' </summary>
	Public Sub SetWhere_Override_Desc_YN_Equals(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Contains filter on Override_Desc_YN with the trailing True argument.
	''' </summary>
	Public Sub SetWhere_Override_Desc_YN_Contains(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Override_Desc_YN_StartsWith(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Override_Desc_YN_EndsWith(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' Equality with the trailing True argument, as in the "ENC" branch of the dispatcher below.
	''' </summary>
	Public Sub SetWhere_Override_Desc_YN_EqualsNoCase(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Option-code dispatcher for Override_Desc_YN using the same codes and defaults as the other
	''' text columns.
	''' </summary>
	Public Sub SetWhere_Override_Desc_YN(ByVal value As String, ByVal QueryOption As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			Select Case QueryOption
				Case "C"	'CONTAINS
					m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
				Case "E", String.Empty	'EQUALS
					m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps._Equals)
				Case "SW"	'STARTS WITH
					m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
				Case "EW"	'ENDS WITH
					m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
				Case "ENC", String.Empty	'EQUALS NO CASE
					m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
			End Select
		End If
	End Sub
	''' <summary>
	''' Builds the IN criteria object for Override_Desc_YN from a non-empty list.
	''' </summary>
	Public Sub SetWhere_Override_Desc_YN_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
			dqc.colname = "Override_Desc_YN"
			dqc.op = GalriVik.DataqueryOps.InQuery
			dqc.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Null test on Override_Desc_YN with an empty operand.
	''' </summary>
	Public Sub SetWhere_Override_Desc_YN_IsNull()
		'if BooleanColumn, then the "Value" is ignored and should be False
		m_DataQuery.AddCriteria("Override_Desc_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Override_Desc_YN_IsNotNull()
		'if BooleanColumn, then the "Value" is ignored and should be True
		m_DataQuery.AddCriteria("Override_Desc_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region

#Region "Scale_Desc_TX"
	''' <summary>
	''' Scale_Desc_TX has only this equality filter here. Input that is blank after trimming adds
	''' nothing, and other input is passed unchanged without the trailing flag.
	''' </summary>
	Public Sub SetWhere_Scale_Desc_TX_Equals(ByVal value As String)
		If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
			m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

#End Region

End Class
