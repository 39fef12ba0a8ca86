''' <summary>
'''Class:	V_SalesTaxTotalReportQueryHelper
''' </summary>
Public Class V_SalesTaxTotalReportQueryHelper
	Inherits GalriVik.BaseQueryHelper

	#Region "Where Methods"
	#Region "Amnt_Taxable_NR"
			''' <summary>
			''' Adds an equality test on this column only for a non-blank numeric string, converted
			''' to Decimal; "12.50" becomes 12.5, while "0", "0.00", blank or "abc" add nothing, so
			''' zero can't be searched through this method.
			''' </summary>
			Public Sub SetWhere_Amnt_Taxable_NR_Equals(ByVal value As String)
				If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
					m_DataQuery.AddCriteria("Amnt_Taxable_NR", CDec(value), "Decimal", DataqueryOps._Equals)
				End If
			End Sub
			''' <summary>
			''' Unlike the Equals method, zero is accepted here, so "0" filters for values above
			''' zero; the string is passed on as given rather than converted to Decimal.
			''' </summary>
			Public Sub SetWhere_Amnt_Taxable_NR_GreaterThan(ByVal value As String)
				If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
					m_DataQuery.AddCriteria("Amnt_Taxable_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
				End If
			End Sub
		''' <summary>
		''' Builds the criterion from a new object returned by the shared query's NewQueryCriteria
		''' instead of calling AddCriteria, and hands over the list itself as the IN values; an
		''' empty list adds nothing.
		''' </summary>
		Public Sub SetWhere_Amnt_Taxable_NR_IN_List(ByVal values As List(Of String))
			If values.Count > 0 Then
				Dim qcrit As GalriVik.DataQueryCriteria

				qcrit = Me.DataQuery.NewQueryCriteria

				qcrit.colname = "Amnt_Taxable_NR"
				qcrit.op = GalriVik.DataqueryOps.InQuery
				qcrit.StaticInValues = values
			End If
		End Sub

			''' <summary>
			''' String.Empty fills the value slot because a null test compares against no value.
			''' </summary>
			Public Sub SetWhere_Amnt_Taxable_NR_IsNull()
				m_DataQuery.AddCriteria("Amnt_Taxable_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
			End Sub
			Public Sub SetWhere_Amnt_Taxable_NR_IsNotNull()
				m_DataQuery.AddCriteria("Amnt_Taxable_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
			End Sub
	#End Region
	#Region "Tax_NR"
			''' <summary>
			''' Same rule as the other Decimal equality filters: a value that parses to zero is
			''' treated as no filter.
			''' </summary>
			Public Sub SetWhere_Tax_NR_Equals(ByVal value As String)
				If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
					m_DataQuery.AddCriteria("Tax_NR", CDec(value), "Decimal", DataqueryOps._Equals)
				End If
			End Sub
			''' <summary>
			''' Zero is allowed here, and the raw string goes to the query unconverted.
			''' </summary>
			Public Sub SetWhere_Tax_NR_GreaterThan(ByVal value As String)
				If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
					m_DataQuery.AddCriteria("Tax_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
				End If
			End Sub
		''' <summary>
		''' Only the list's Count is checked, so the strings are passed through unvalidated as the
		''' IN values.
		''' </summary>
		Public Sub SetWhere_Tax_NR_IN_List(ByVal values As List(Of String))
			If values.Count > 0 Then
				Dim qcrit As GalriVik.DataQueryCriteria

				qcrit = Me.DataQuery.NewQueryCriteria

				qcrit.colname = "Tax_NR"
				qcrit.op = GalriVik.DataqueryOps.InQuery
				qcrit.StaticInValues = values
			End If
		End Sub

			Public Sub SetWhere_Tax_NR_IsNull()
				m_DataQuery.AddCriteria("Tax_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
			End Sub
			Public Sub SetWhere_Tax_NR_IsNotNull()
				m_DataQuery.AddCriteria("Tax_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
			End Sub
	#End Region
	#Region "Tax_Rate_NR"
			''' <summary>
			''' A zero rate is skipped like any other zero here, so "0" adds no criterion.
			''' </summary>
			Public Sub SetWhere_Tax_Rate_NR_Equals(ByVal value As String)
				If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
					m_DataQuery.AddCriteria("Tax_Rate_NR", CDec(value), "Decimal", DataqueryOps._Equals)
				End If
			End Sub
			Public Sub SetWhere_Tax_Rate_NR_GreaterThan(ByVal value As String)
				If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
					m_DataQuery.AddCriteria("Tax_Rate_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
				End If
			End Sub
		''' <summary>
		''' The same list object becomes the criterion's IN values, so later changes to it by the
		''' caller are seen by the criterion.
		''' </summary>
		Public Sub SetWhere_Tax_Rate_NR_IN_List(ByVal values As List(Of String))
			If values.Count > 0 Then
				Dim qcrit As GalriVik.DataQueryCriteria

				qcrit = Me.DataQuery.NewQueryCriteria

				qcrit.colname = "Tax_Rate_NR"
				qcrit.op = GalriVik.DataqueryOps.InQuery
				qcrit.StaticInValues = values
			End If
		End Sub

			Public Sub SetWhere_Tax_Rate_NR_IsNull()
				m_DataQuery.AddCriteria("Tax_Rate_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
			End Sub
			Public Sub SetWhere_Tax_Rate_NR_IsNotNull()
				m_DataQuery.AddCriteria("Tax_Rate_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
			End Sub
	#End Region
	#Region "name_tx"
			''' <summary>
			''' Blank or whitespace-only text adds no criterion, but a non-blank value keeps its
			''' spaces because only the check trims it.
			''' </summary>
			Public Sub SetWhere_name_tx_Equals(ByVal value As String)
				If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
					m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps._Equals)
				End If
			End Sub
			''' <summary>
			''' The trailing True is the same flag EqualsNoCase passes, and StartsWith and EndsWith
			''' pass it too.
			''' </summary>
			Public Sub SetWhere_name_tx_Contains(ByVal value As String)
				If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
					m_DataQuery.AddCriteria("name_tx", value, "String", GalriVik.DataqueryOps.Contains, True)
				End If
			End Sub

			Public Sub SetWhere_name_tx_StartsWith(ByVal value As String)
				If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
					m_DataQuery.AddCriteria("name_tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
				End If
			End Sub
			Public Sub SetWhere_name_tx_EndsWith(ByVal value As String)
				If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
					m_DataQuery.AddCriteria("name_tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
				End If
			End Sub
			''' <summary>
			''' Differs from the Equals method only by passing True as the last argument.
			''' </summary>
			Public Sub SetWhere_name_tx_EqualsNoCase(ByVal value As String)
				If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
					m_DataQuery.AddCriteria("name_tx", value, "String", GalriVik.DataqueryOps._Equals, True)
				End If
			End Sub
			''' <summary>
			''' Picks the operator from a short code; any code not listed below adds no criterion
			''' even when the value is filled in.
			''' </summary>
			Public Sub SetWhere_name_tx(ByVal value As String, ByVal QueryOption As String)
				If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
					If QueryOption = "C" Then
						m_DataQuery.AddCriteria("name_tx", value, "String", GalriVik.DataqueryOps.Contains, True)
					ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
						m_DataQuery.AddCriteria("name_tx", value, "String", GalriVik.DataqueryOps._Equals)
					ElseIf QueryOption = "SW" Then
						m_DataQuery.AddCriteria("name_tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
					ElseIf QueryOption = "EW" Then
						m_DataQuery.AddCriteria("name_tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
					ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
						m_DataQuery.AddCriteria("name_tx", value, "String", GalriVik.DataqueryOps._Equals, True)
					End If
				End If
			End Sub

		''' <summary>
		''' No check is made that the list's strings are non-blank; they are passed through as
		''' given.
		''' </summary>
		Public Sub SetWhere_name_tx_IN_List(ByVal values As List(Of String))
			If values.Count > 0 Then
				Dim qcrit As GalriVik.DataQueryCriteria

				qcrit = Me.DataQuery.NewQueryCriteria

				qcrit.colname = "name_tx"
				qcrit.op = GalriVik.DataqueryOps.InQuery
				qcrit.StaticInValues = values
			End If
		End Sub

			Public Sub SetWhere_name_tx_IsNull()
				m_DataQuery.AddCriteria("name_tx", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
			End Sub
			Public Sub SetWhere_name_tx_IsNotNull()
				m_DataQuery.AddCriteria("name_tx", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
			End Sub
	#End Region
	#Region "Sale_DT"
			''' <summary>
			''' The string must pass IsDate and is converted with CDate before becoming a DateTime
			''' equality test; unparseable text adds nothing.
			''' </summary>
			Public Sub SetWhere_Sale_DT_Equals(ByVal value As String)
				If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value)) Then
					m_DataQuery.AddCriteria("Sale_DT", CDate(value), "DateTime", DataqueryOps._Equals)
				End If
			End Sub

			''' <summary>
			''' Passes True for TruncDateField, so callers using this overload always get the
			''' truncating form.
			''' </summary>
			Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
				SetWhere_Sale_DT_Range(StartValue, EndValue, True)
			End Sub
		''' <summary>
		''' Needs a non-blank start; the end decides between a range and a single-day equality test.
		''' </summary>
		Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
				If (StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim())) Then
					' When both parse, a Between criterion runs from start to end, and TruncDate
					' carries the caller's choice.
					If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
						Dim dq As GalriVik.DataQueryCriteria
						dq = m_DataQuery.NewQueryCriteria
						dq.colname = "Sale_DT"
						dq.value = CDate(StartValue)
						dq.Endvalue = CDate(EndValue)
						dq.op = GalriVik.DataqueryOps.Between
						dq.TruncDate = TruncDateField
					ElseIf IsDate(StartValue) Then
						Dim dq As GalriVik.DataQueryCriteria
						dq = m_DataQuery.NewQueryCriteria
						dq.colname = "Sale_DT"
						dq.value = CDate(StartValue)
						dq.op = GalriVik.DataqueryOps._Equals '=
						dq.TruncDate = TruncDateField
						dq.DataType = "DateTime"
					End If
				End If
			End Sub
			''' <summary>
			''' The same as the single-start branch of the range method, but TruncDate is always set
			''' to True.
			''' </summary>
			Public Sub SetWhere_Sale_DT_DateTrunc(ByVal value As String)
				If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value)) Then
					Dim dq As GalriVik.DataQueryCriteria
					dq = m_DataQuery.NewQueryCriteria
					dq.colname = "Sale_DT"
					dq.value = CDate(value)
					dq.op = GalriVik.DataqueryOps._Equals '=
					dq.TruncDate = True
					dq.DataType = "DateTime"
				End If
			End Sub
			''' <summary>
			''' Takes a Date rather than a string, so there is no parse or blank check, and the
			''' value goes straight into the criterion.
			''' </summary>
			Public Sub SetWhere_Sale_DT_GreaterThan(ByVal value As Date)
				m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
			End Sub
			Public Sub SetWhere_Sale_DT_LessThan(ByVal value As Date)
				m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
			End Sub
			''' <summary>
			''' IsNull and IsNotNull need no comparison value, hence String.Empty with the DateTime
			''' type.
			''' </summary>
			Public Sub SetWhere_Sale_DT_IsNull()
				m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
			End Sub
			Public Sub SetWhere_Sale_DT_IsNotNull()
				m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
			End Sub
	#End Region
	#Region "Store_ID"
			''' <summary>
			''' An ID of "0" is ignored like any other zero, so it adds no filter.
			''' </summary>
			Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
				If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
					m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
				End If
			End Sub
			''' <summary>
			''' The raw string is passed with the Decimal type, and zero is accepted here.
			''' </summary>
			Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
				If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
					m_DataQuery.AddCriteria("Store_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
				End If
			End Sub
		''' <summary>
		''' Creates the IN criterion through NewQueryCriteria and sets it up in place; nothing is
		''' added when the list has no items.
		''' </summary>
		Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
			If values.Count > 0 Then
				Dim qcrit As GalriVik.DataQueryCriteria

				qcrit = Me.DataQuery.NewQueryCriteria

				qcrit.colname = "Store_ID"
				qcrit.op = GalriVik.DataqueryOps.InQuery
				qcrit.StaticInValues = values
			End If
		End Sub

			Public Sub SetWhere_Store_ID_IsNull()
				m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
			End Sub
			Public Sub SetWhere_Store_ID_IsNotNull()
				m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
			End Sub

	#End Region
	#End Region

End Class
