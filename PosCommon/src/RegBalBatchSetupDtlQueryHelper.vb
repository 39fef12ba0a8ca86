' Collects filter conditions for a query over batch setup detail rows by turning loosely typed
' input, mostly strings, into criteria on the inherited m_DataQuery. Each public method touches
' one column. It either calls AddCriteria with a column name, a value, a data type name and a
' DataqueryOps operator, or fills a criterion through NewQueryCriteria when it needs a truncation
' flag or an end value. The methods keep no state of their own: each call that passes its guard
' adds one more criterion, so several calls build up several criteria on the same m_DataQuery, and
' a call whose input fails its guard adds nothing.
Imports GalriVik

''' <summary>
''' Relies on BaseQueryHelper for m_DataQuery; nothing here creates or clears it, so criteria from
''' earlier calls on the same instance stay in place.
''' </summary>
Public Class RegBalBatchSetupDtlQueryHelper
	Inherits BaseQueryHelper

#Region "REG_BAL_BATCH_SETUP_DTL_ID Query Where Functions"

	''' <summary>
	''' Adds an equality test only for non-blank numeric text whose value is not zero, so "0" or
	''' "0.00" means no filter rather than a match on zero, while "42" becomes CDec 42 under the
	''' "Decimal" type name. Blankness is checked on the trimmed text, but IsNumeric and CDec see
	''' the original string.
	''' </summary>
	Public Sub SetWhere_Reg_Bal_Batch_Setup_Dtl_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso _
				Not String.IsNullOrEmpty(value.Trim) AndAlso _
						IsNumeric(value) _
							AndAlso CDbl(value) <> 0 Then

			' A numeric string beyond Decimal's range, such as "1E30", passes IsNumeric and the
			' CDbl zero test but makes CDec throw OverflowException.
			Me.m_DataQuery.AddCriteria("Reg_Bal_Batch_Setup_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' There is no zero test here, unlike the Equals variant, so "0" adds a greater-than-zero
	''' criterion; the value goes to AddCriteria as the original string, not a converted Decimal.
	''' </summary>
	Public Sub SetWhere_Reg_Bal_Batch_Setup_Dtl_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso _
				Not String.IsNullOrEmpty(value.Trim) AndAlso _
						IsNumeric(value) Then

			Me.m_DataQuery.AddCriteria("Reg_Bal_Batch_Setup_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' Takes no input and adds the criterion unconditionally, with String.Empty filling the value
	''' argument.
	''' </summary>
	Public Sub SetWhere_Reg_Bal_Batch_Setup_Dtl_ID_IsNull()
		Me.m_DataQuery.AddCriteria("Reg_Bal_Batch_Setup_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

#End Region

#Region "REG_BAL_BATCH_SETUP_ID Query Where Functions"

	''' <summary>
	''' Same guards as the detail ID methods: a zero, blank or non-numeric string leaves this column
	''' unfiltered.
	''' </summary>
	Public Sub SetWhere_Reg_Bal_Batch_Setup_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso _
				Not String.IsNullOrEmpty(value.Trim) AndAlso _
						IsNumeric(value) _
							AndAlso CDbl(value) <> 0 Then

			Me.m_DataQuery.AddCriteria("Reg_Bal_Batch_Setup_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Reg_Bal_Batch_Setup_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso _
				Not String.IsNullOrEmpty(value.Trim) AndAlso _
						IsNumeric(value) Then

			Me.m_DataQuery.AddCriteria("Reg_Bal_Batch_Setup_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	Public Sub SetWhere_Reg_Bal_Batch_Setup_ID_IsNull()
		Me.m_DataQuery.AddCriteria("Reg_Bal_Batch_Setup_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

#End Region

#Region "REF_SALE_PAY_CD Query Where Functions"

	''' <summary>
	''' Whitespace-only input counts as blank because the check uses value.Trim, but a non-blank
	''' value is passed untrimmed, so " AB " keeps its spaces. This plain equality passes no
	''' trailing argument to AddCriteria.
	''' </summary>
	Public Sub SetWhere_Ref_Sale_Pay_CD_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			Me.m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the trailing AddCriteria
	''' argument.
	''' </summary>
	Public Sub SetWhere_Ref_Sale_Pay_CD_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			Me.m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Ref_Sale_Pay_CD_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			Me.m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Ref_Sale_Pay_CD_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			Me.m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Builds the same criterion as SetWhere_Ref_Sale_Pay_CD_Equals except for the trailing True
	''' argument.
	''' </summary>
	Public Sub SetWhere_Ref_Sale_Pay_CD_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			Me.m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Chooses the operator from a short option code: "C" contains, "E" equals, "SW" starts-with,
	''' "EW" ends-with, "ENC" equals with the True flag. Any other code, for example "X", adds
	''' nothing.
	''' </summary>
	Public Sub SetWhere_Ref_Sale_Pay_CD(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				Me.m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				Me.m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				Me.m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				Me.m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				Me.m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Ref_Sale_Pay_CD_IsNull()
		Me.m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

#End Region

#Region "REF_CARD_CO_CD Query Where Functions"

	''' <summary>
	''' Mirrors the Ref_Sale_Pay_CD methods on another column, with the same trim-only-for-the-check
	''' rule and the same trailing True argument on the non-exact operators.
	''' </summary>
	Public Sub SetWhere_Ref_Card_Co_CD_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			Me.m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Ref_Card_Co_CD_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			Me.m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Ref_Card_Co_CD_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			Me.m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Ref_Card_Co_CD_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			Me.m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Ref_Card_Co_CD_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			Me.m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Option codes, including the handling of empty or Nothing options, match
	''' SetWhere_Ref_Sale_Pay_CD.
	''' </summary>
	Public Sub SetWhere_Ref_Card_Co_CD(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				Me.m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				Me.m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				Me.m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				Me.m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				Me.m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Ref_Card_Co_CD_IsNull()
		Me.m_DataQuery.AddCriteria("Ref_Card_Co_CD", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

#End Region

#Region "STORE_ID Query Where Functions"

	''' <summary>
	''' A zero store number means no filter. CDbl does the zero test and CDec builds the stored
	''' value, so "-0" and "0.0" are skipped as well.
	''' </summary>
	Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso _
				Not String.IsNullOrEmpty(value.Trim) AndAlso _
						IsNumeric(value) _
							AndAlso CDbl(value) <> 0 Then

			Me.m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Keeps "0" as a real bound and passes the text unconverted.
	''' </summary>
	Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso _
				Not String.IsNullOrEmpty(value.Trim) AndAlso _
						IsNumeric(value) Then

			Me.m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	Public Sub SetWhere_Store_ID_IsNull()
		Me.m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

#End Region

#Region "REG_NO_NR Query Where Functions"

	''' <summary>
	''' Same numeric rule as the other ID columns: "3" adds equality to 3, while "", "abc" or "0"
	''' add nothing.
	''' </summary>
	Public Sub SetWhere_Reg_No_Nr_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso _
				Not String.IsNullOrEmpty(value.Trim) AndAlso _
						IsNumeric(value) _
							AndAlso CDbl(value) <> 0 Then

			Me.m_DataQuery.AddCriteria("Reg_No_Nr", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Reg_No_Nr_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso _
				Not String.IsNullOrEmpty(value.Trim) AndAlso _
						IsNumeric(value) Then

			Me.m_DataQuery.AddCriteria("Reg_No_Nr", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	Public Sub SetWhere_Reg_No_Nr_IsNull()
		Me.m_DataQuery.AddCriteria("Reg_No_Nr", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

#End Region

#Region "ORDER_NR Query Where Functions"

	Public Sub SetWhere_Order_NR_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso _
				Not String.IsNullOrEmpty(value.Trim) AndAlso _
						IsNumeric(value) _
							AndAlso CDbl(value) <> 0 Then

			Me.m_DataQuery.AddCriteria("Order_NR", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' As with the other GreaterThan methods, the raw string is passed and zero is allowed.
	''' </summary>
	Public Sub SetWhere_Order_NR_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso _
				Not String.IsNullOrEmpty(value.Trim) AndAlso _
						IsNumeric(value) Then

			Me.m_DataQuery.AddCriteria("Order_NR", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	Public Sub SetWhere_Order_NR_IsNull()
		Me.m_DataQuery.AddCriteria("Order_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

#End Region

#Region "CREAT_DT Query Where Functions"

	''' <summary>
	''' IsDate guards CDate, so unparsable text is ignored instead of throwing. Both parse with the
	''' current culture, so one string can yield different dates under different culture settings.
	''' This path sets no TruncDate flag, unlike DateTrunc and Range.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)

		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
			Me.m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Shorthand for the three-argument overload with TruncDateField set to True.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		SetWhere_Creat_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' Only StartValue is checked for blank. If it is blank or not a date, nothing is added,
	''' whatever EndValue holds.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
			' With both ends parseable, one Between criterion carries the start in value and the
			' end in Endvalue. The two are not ordered or swapped, so a start later than the end
			' is passed as given.
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				With m_DataQuery.NewQueryCriteria
					.colname = "Creat_DT"
					.value = CDate(StartValue)
					.Endvalue = CDate(EndValue)
					.op = DataqueryOps.Between
					.TruncDate = TruncDateField
				End With
			ElseIf IsDate(StartValue) Then
				With m_DataQuery.NewQueryCriteria
					.colname = "Creat_DT"
					.value = CDate(StartValue)
					.op = DataqueryOps._Equals
					.TruncDate = TruncDateField
					.DataType = "DateTime"
				End With
			End If
		End If
	End Sub

	''' <summary>
	''' Same criterion as the Range fallback with TruncDate forced to True, for callers that have a
	''' single date.
	''' </summary>
	Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
			With m_DataQuery.NewQueryCriteria
				.colname = "Creat_DT"
				.value = CDate(value)
				.op = DataqueryOps._Equals
				.TruncDate = True
				.DataType = "DateTime"
			End With
		End If
	End Sub

	''' <summary>
	''' Takes a DateTime, not text, so there is no parse or blank guard and every call adds a
	''' criterion, including one for DateTime.MinValue.
	''' </summary>
	Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
		Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' Unconditional, with String.Empty in the value argument under the "DateTime" type name.
	''' </summary>
	Public Sub SetWhere_Creat_DT_IsNull()
		Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
	End Sub

#End Region

#Region "CREAT_BY Query Where Functions"

	''' <summary>
	''' Creator text filters follow the same pattern as the code columns above, including passing
	''' the untrimmed value.
	''' </summary>
	Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Dispatch matches SetWhere_Ref_Sale_Pay_CD: unknown codes add nothing, and an empty or
	''' Nothing code means plain equality.
	''' </summary>
	Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Creat_BY_IsNull()
		Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

#End Region

#Region "MOD_DT Query Where Functions"

	''' <summary>
	''' Parsed and guarded like SetWhere_Creat_DT_Equals, so invalid text adds nothing.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)

		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
			Me.m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		SetWhere_Mod_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' Same rules as the Creat_DT range: StartValue decides whether anything is added, and EndValue
	''' only chooses Between over equality.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				With m_DataQuery.NewQueryCriteria
					.colname = "Mod_DT"
					.value = CDate(StartValue)
					.Endvalue = CDate(EndValue)
					.op = DataqueryOps.Between
					.TruncDate = TruncDateField
				End With
			ElseIf IsDate(StartValue) Then
				With m_DataQuery.NewQueryCriteria
					.colname = "Mod_DT"
					.value = CDate(StartValue)
					.op = DataqueryOps._Equals
					.TruncDate = TruncDateField
					.DataType = "DateTime"
				End With
			End If
		End If
	End Sub

	''' <summary>
	''' Truncated equality on Mod_DT, equivalent to the Range overload's one-date fallback with
	''' TruncDateField True.
	''' </summary>
	Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
			With m_DataQuery.NewQueryCriteria
				.colname = "Mod_DT"
				.value = CDate(value)
				.op = DataqueryOps._Equals
				.TruncDate = True
				.DataType = "DateTime"
			End With
		End If
	End Sub

	''' <summary>
	''' No guard: every DateTime, including its default value, becomes a criterion.
	''' </summary>
	Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
		Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub

	Public Sub SetWhere_Mod_DT_IsNull()
		Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
	End Sub

#End Region

#Region "MOD_BY Query Where Functions"

	''' <summary>
	''' Modifier text filters match the creator ones; whitespace-only input counts as blank and adds
	''' nothing.
	''' </summary>
	Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Unrecognised option codes are ignored without error, so an unexpected code such as "S"
	''' leaves Mod_BY unfiltered.
	''' </summary>
	Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Adds the null test without any input check.
	''' </summary>
	Public Sub SetWhere_Mod_BY_IsNull()
		Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

#End Region

End Class
