Partial Public Class V_ItemLocatorQueryHelper
	Inherits GalriVik.BaseQueryHelper

#Region "Min_Qty_Nr Property"

#Region "Query Methods"
'Methods to set the WHERE clause in the data query.

	''' <summary>
	''' Query Where Min_Qty_Nr Is Null
	''' </summary>
	Public Sub SetWhere_Min_Qty_Nr_IsNull()
		' This takes no input and adds its criterion on every call. String.Empty only fills the
		' value argument.
		m_DataQuery.AddCriteria("Min_Qty_Nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Query Where Min_Qty_Nr Is Not Null
	''' </summary>
	Public Sub SetWhere_Min_Qty_Nr_IsNotNull()
		m_DataQuery.AddCriteria("Min_Qty_Nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region 'Query Methods

#End Region 'Min_Qty_Nr Property

#Region "Invoice_Qty Property"

#Region "Query Methods"
'Methods to set the WHERE clause in the data query.

	''' <summary>
	''' Query Where Invoice_Qty Equals specified value
	''' </summary>
	Public Sub SetWhere_Invoice_Qty_Equals(ByVal value As String)
		' The Nothing test must come before Trim, which throws on Nothing. Whitespace-only input
		' adds no criterion.
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then
				If IsNumeric(value) Then
					' A value equal to zero adds no criterion, so "0", "0.00" and "-0" leave the
					' search unfiltered. To match zero, use the IN_List variant. IsNumeric runs
					' first so that CDbl never receives text it cannot convert.
					If Not CDbl(value) = 0 Then
						m_DataQuery.AddCriteria("Invoice_Qty", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
					End If
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Query Where Invoice_Qty is Greater Than specified value
	''' </summary>
	Public Sub SetWhere_Invoice_Qty_GreaterThan(ByVal value As String)
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then
				If IsNumeric(value) Then
					' Unlike Equals, zero is accepted here, so "0" gives a greater-than-zero
					' filter. The string is passed as given, not converted to Decimal.
					m_DataQuery.AddCriteria("Invoice_Qty", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Query Where invoice_qty is in the List Values
	''' </summary>
	Public Sub SetWhere_Invoice_Qty_IN_List(ByVal values As List(Of String))
		' values must not be Nothing, because Count is read without a check and would throw. An
		' empty list adds nothing. The items are not checked for being numeric, although the other
		' filters on this column pass "Decimal".
		If values.Count > 0 Then
			' This builds the criterion through NewQueryCriteria rather than AddCriteria, and it
			' sets no type name, unlike the other filters on this column.
			Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			qc.colname = "Invoice_Qty"
			qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Query Where Invoice_Qty Is Null
	''' </summary>
	Public Sub SetWhere_Invoice_Qty_IsNull()
		' This takes no input and adds its criterion on every call. String.Empty only fills the
		' value argument.
		m_DataQuery.AddCriteria("Invoice_Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Query Where Invoice_Qty Is Not Null
	''' </summary>
	Public Sub SetWhere_Invoice_Qty_IsNotNull()
		m_DataQuery.AddCriteria("Invoice_Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region 'Query Methods

#End Region 'Invoice_Qty Property

#Region "PrimaryCaseOrder_Qty Property"

#Region "Query Methods"
'Methods to set the WHERE clause in the data query.

	''' <summary>
	''' Query Where PrimaryCaseOrder_Qty Equals specified value
	''' </summary>
	Public Sub SetWhere_PrimaryCaseOrder_Qty_Equals(ByVal value As String)
		' Zero adds no criterion, as with Invoice_Qty. IsNumeric guards the CDbl call.
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then
				If IsNumeric(value) Then
					If Not CDbl(value) = 0 Then
						m_DataQuery.AddCriteria("PrimaryCaseOrder_Qty", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
					End If
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Query Where PrimaryCaseOrder_Qty is Greater Than specified value
	''' </summary>
	Public Sub SetWhere_PrimaryCaseOrder_Qty_GreaterThan(ByVal value As String)
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then
				' Zero is accepted, and the raw string is passed rather than a Decimal.
				If IsNumeric(value) Then
					m_DataQuery.AddCriteria("PrimaryCaseOrder_Qty", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Query Where PrimaryCaseOrder_Qty is in the List Values
	''' </summary>
	Public Sub SetWhere_PrimaryCaseOrder_Qty_IN_List(ByVal values As List(Of String))
		' values must not be Nothing. An empty list adds nothing, and the items are not checked
		' for being numeric.
		If values.Count > 0 Then
			Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			qc.colname = "PrimaryCaseOrder_Qty"
			qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Query Where PrimaryCaseOrder_Qty Is Null
	''' </summary>
	Public Sub SetWhere_PrimaryCaseOrder_Qty_IsNull()
		m_DataQuery.AddCriteria("PrimaryCaseOrder_Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Query Where PrimaryCaseOrder_Qty Is Not Null
	''' </summary>
	Public Sub SetWhere_PrimaryCaseOrder_Qty_IsNotNull()
		m_DataQuery.AddCriteria("PrimaryCaseOrder_Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region 'Query Methods

#End Region 'PrimaryCaseOrder_Qty Property

#Region "Custom Property"

#Region "Query Methods"
'Methods to set the WHERE clause in the data query.

	''' <summary>
	''' Query Where Custom Equals specified value
	''' </summary>
	Public Sub SetWhere_Custom_Equals(ByVal value As String)
		' Nothing and whitespace-only values are skipped. Trim is used only for that test, so the
		' value is sent untrimmed and " abc" is searched with its leading space.
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then
				' There is no trailing True here. That flag is the only difference from
				' EqualsNoCase below.
				m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Query Where Custom Contains specified value
	''' </summary>
	Public Sub SetWhere_Custom_Contains(ByVal value As String)
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then
				' The partial matches and EqualsNoCase all pass the trailing True, and the plain
				' Equals does not.
				m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps.Contains, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Query Where Custom Starts With specified value
	''' </summary>
	Public Sub SetWhere_Custom_StartsWith(ByVal value As String)
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then
				m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps.Startswith, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Query Where Custom Ends With specified value
	''' </summary>
	Public Sub SetWhere_Custom_EndsWith(ByVal value As String)
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then
				m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Query Where Custom Equals specified value No Case
	''' </summary>
	Public Sub SetWhere_Custom_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then
				m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Query By Custom property and caller controlled Query Option
	''' </summary>
	Public Sub SetWhere_Custom(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then

				' Options are tested in this order: "C" contains, "E" or empty exact, "SW" prefix,
				' "EW" suffix, "ENC" exact with the trailing True. In Visual Basic a QueryOption
				' of Nothing compares equal to String.Empty, so it takes the exact branch. Any
				' other code adds no criterion at all.
				If QueryOption = "C" Then
					m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps.Contains, True)
				ElseIf (QueryOption = "E") Or QueryOption = String.Empty Then
					m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps._Equals)
				ElseIf QueryOption = "SW" Then
					m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps.Startswith, True)
				ElseIf QueryOption = "EW" Then
					m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps.EndsWith, True)
				ElseIf (QueryOption = "ENC") Or QueryOption = String.Empty Then
					m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps._Equals, True)
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Query Where Custom is in the List Values
	''' </summary>
	Public Sub SetWhere_Custom_IN_List(ByVal values As List(Of String))
		' values must not be Nothing. An empty list adds nothing, and the items are sent without
		' trimming or checks.
		If values.Count > 0 Then
			Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			qc.colname = "Custom"
			qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Query Where Custom Is Null
	''' </summary>
	Public Sub SetWhere_Custom_IsNull()
		' This takes no input and adds its criterion on every call. String.Empty only fills the
		' value argument.
		m_DataQuery.AddCriteria("Custom", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Query Where Custom Is Not Null
	''' </summary>
	Public Sub SetWhere_Custom_IsNotNull()
		m_DataQuery.AddCriteria("Custom", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region 'Query Methods

#End Region 'Custom Property

#Region "Unit_Name_TX Property"
#Region "Query Methods"
'Methods to set the WHERE clause in the data query.

	''' <summary>
	''' Query Where Unit_Name_TX Equals specified value
	''' </summary>
	Public Sub SetWhere_Unit_Name_TX_Equals(ByVal value As String)
		' Nothing and whitespace-only values are skipped, and the value is sent untrimmed.
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then
				m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Query Where Unit_Name_TX Contains specified value
	''' </summary>
	Public Sub SetWhere_Unit_Name_TX_Contains(ByVal value As String)
		' This passes the trailing True, as every partial match does.
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then
				m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Query Where Unit_Name_TX Starts With specified value
	''' </summary>
	Public Sub SetWhere_Unit_Name_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then
				m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Query Where Unit_Name_TX Ends With specified value
	''' </summary>
	Public Sub SetWhere_Unit_Name_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then
				m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Query Where Unit_Name_TX Equals specified value No Case
	''' </summary>
	Public Sub SetWhere_Unit_Name_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then
				m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Query By Unit_Name_TX property and caller controlled Query Option
	''' </summary>
	Public Sub SetWhere_Unit_Name_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then

				' Same option order as the Custom version. Nothing or empty gives the exact match,
				' and an unknown code adds nothing.
				If QueryOption = "C" Then
					m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
				ElseIf (QueryOption = "E") Or QueryOption = String.Empty Then
					m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
				ElseIf QueryOption = "SW" Then
					m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
				ElseIf QueryOption = "EW" Then
					m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
				ElseIf (QueryOption = "ENC") Or QueryOption = String.Empty Then
					m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Query Where Unit_Name_TX is in the List Values
	''' </summary>
	Public Sub SetWhere_Unit_Name_TX_IN_List(ByVal values As List(Of String))
		' values must not be Nothing. An empty list adds nothing.
		If values.Count > 0 Then
			Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			qc.colname = "Unit_Name_TX"
			qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Query Where Unit_Name_TX Is Null
	''' </summary>
	Public Sub SetWhere_Unit_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Query Where Unit_Name_TX Is Not Null
	''' </summary>
	Public Sub SetWhere_Unit_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region 'Query Methods

#End Region 'Unit_Name_TX Property

#Region "Mfg_Type_Name_TX Property"
#Region "Query Methods"
'Methods to set the WHERE clause in the data query.

	''' <summary>
	''' Query Where Mfg_Type_Name_TX Equals specified value
	''' </summary>
	Public Sub SetWhere_Mfg_Type_Name_TX_Equals(ByVal value As String)
		' Nothing and whitespace-only values are skipped, and the value is sent untrimmed.
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then
				m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Query Where Mfg_Type_Name_TX Contains specified value
	''' </summary>
	Public Sub SetWhere_Mfg_Type_Name_TX_Contains(ByVal value As String)
		' This passes the trailing True, as every partial match does.
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then
				m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Query Where Mfg_Type_Name_TX Starts With specified value
	''' </summary>
	Public Sub SetWhere_Mfg_Type_Name_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then
				m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Query Where Mfg_Type_Name_TX Ends With specified value
	''' </summary>
	Public Sub SetWhere_Mfg_Type_Name_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then
				m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Query Where Mfg_Type_Name_TX Equals specified value No Case
	''' </summary>
	Public Sub SetWhere_Mfg_Type_Name_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then
				m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Query By Mfg_Type_Name_TX property and caller controlled Query Option
	''' </summary>
	Public Sub SetWhere_Mfg_Type_Name_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then

				' Same option order as the Custom version. Nothing or empty gives the exact match,
				' and an unknown code adds nothing.
				If QueryOption = "C" Then
					m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
				ElseIf (QueryOption = "E") Or QueryOption = String.Empty Then
					m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
				ElseIf QueryOption = "SW" Then
					m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
				ElseIf QueryOption = "EW" Then
					m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
				ElseIf (QueryOption = "ENC") Or QueryOption = String.Empty Then
					m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Query Where Mfg_Type_Name_TX is in the List Values
	''' </summary>
	Public Sub SetWhere_Mfg_Type_Name_TX_IN_List(ByVal values As List(Of String))
		' values must not be Nothing. An empty list adds nothing.
		If values.Count > 0 Then
			Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			qc.colname = "Mfg_Type_Name_TX"
			qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Query Where Mfg_Type_Name_TX Is Null
	''' </summary>
	Public Sub SetWhere_Mfg_Type_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Mfg_Type_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Query Where Mfg_Type_Name_TX Is Not Null
	''' </summary>
	Public Sub SetWhere_Mfg_Type_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Mfg_Type_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region 'Query Methods

#End Region 'Mfg_Type_Name_TX Property

#Region "Mfg_Type_CD Property"
#Region "Query Methods"
'Methods to set the WHERE clause in the data query.

	''' <summary>
	''' Query Where Mfg_Type_CD Equals specified value
	''' </summary>
	Public Sub SetWhere_Mfg_Type_CD_Equals(ByVal value As String)
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then
				' Zero adds no criterion, so Mfg_Type_CD cannot be matched exactly against zero
				' here.
				If IsNumeric(value) Then
					If Not CDbl(value) = 0 Then
						m_DataQuery.AddCriteria("Mfg_Type_CD", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
					End If
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Query Where Mfg_Type_CD is Greater Than specified value
	''' </summary>
	Public Sub SetWhere_Mfg_Type_CD_GreaterThan(ByVal value As String)
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then
				' Zero is accepted, and the raw string is passed rather than a Decimal.
				If IsNumeric(value) Then
					m_DataQuery.AddCriteria("Mfg_Type_CD", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Query Where mfg_type_cd is in the List Values
	''' </summary>
	Public Sub SetWhere_Mfg_Type_CD_IN_List(ByVal values As List(Of String))
		' values must not be Nothing. An empty list adds nothing, and the items are not checked
		' for being numeric.
		If values.Count > 0 Then
			Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			qc.colname = "Mfg_Type_CD"
			qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Query Where Mfg_Type_CD Is Null
	''' </summary>
	Public Sub SetWhere_Mfg_Type_CD_IsNull()
		m_DataQuery.AddCriteria("Mfg_Type_CD", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Query Where Mfg_Type_CD Is Not Null
	''' </summary>
	Public Sub SetWhere_Mfg_Type_CD_IsNotNull()
		m_DataQuery.AddCriteria("Mfg_Type_CD", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region 'Query Methods

#End Region 'Mfg_Type_CD Property

#Region "Deposit_Item_ID Property"
#Region "Query Methods"
'Methods to set the WHERE clause in the data query.

	''' <summary>
	''' Query Where Deposit_Item_ID Equals specified value
	''' </summary>
	Public Sub SetWhere_Deposit_Item_ID_Equals(ByVal value As String)
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then
				' Zero adds no criterion, so Deposit_Item_ID cannot be matched exactly against
				' zero here.
				If IsNumeric(value) Then
					If Not CDbl(value) = 0 Then
						m_DataQuery.AddCriteria("Deposit_Item_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
					End If
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Query Where Deposit_Item_ID is Greater Than specified value
	''' </summary>
	Public Sub SetWhere_Deposit_Item_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then
				' Zero is accepted, and the raw string is passed rather than a Decimal.
				If IsNumeric(value) Then
					m_DataQuery.AddCriteria("Deposit_Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Query Where deposit_item_id is in the List Values
	''' </summary>
	Public Sub SetWhere_Deposit_Item_ID_IN_List(ByVal values As List(Of String))
		' values must not be Nothing. An empty list adds nothing, and the items are not checked
		' for being numeric.
		If values.Count > 0 Then
			Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			qc.colname = "Deposit_Item_ID"
			qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Query Where Deposit_Item_ID Is Null
	''' </summary>
	Public Sub SetWhere_Deposit_Item_ID_IsNull()
		m_DataQuery.AddCriteria("Deposit_Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Query Where Deposit_Item_ID Is Not Null
	''' </summary>
	Public Sub SetWhere_Deposit_Item_ID_IsNotNull()
		m_DataQuery.AddCriteria("Deposit_Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region 'Query Methods

#End Region 'Deposit_Item_ID Property

#Region "Tax1_ID Property"
#Region "Query Methods"
'Methods to set the WHERE clause in the data query.

	''' <summary>
	''' Query Where Tax1_ID Equals specified value
	''' </summary>
	Public Sub SetWhere_Tax1_ID_Equals(ByVal value As String)
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then
				' Zero adds no criterion, so Tax1_ID cannot be matched exactly against zero here.
				If IsNumeric(value) Then
					If Not CDbl(value) = 0 Then
						m_DataQuery.AddCriteria("Tax1_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
					End If
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Query Where Tax1_ID is Greater Than specified value
	''' </summary>
	Public Sub SetWhere_Tax1_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then
				' Zero is accepted, and the raw string is passed rather than a Decimal.
				If IsNumeric(value) Then
					m_DataQuery.AddCriteria("Tax1_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Query Where tax1_id is in the List Values
	''' </summary>
	Public Sub SetWhere_Tax1_ID_IN_List(ByVal values As List(Of String))
		' values must not be Nothing. An empty list adds nothing, and the items are not checked
		' for being numeric.
		If values.Count > 0 Then
			Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			qc.colname = "Tax1_ID"
			qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Query Where Tax1_ID Is Null
	''' </summary>
	Public Sub SetWhere_Tax1_ID_IsNull()
		m_DataQuery.AddCriteria("Tax1_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Query Where Tax1_ID Is Not Null
	''' </summary>
	Public Sub SetWhere_Tax1_ID_IsNotNull()
		m_DataQuery.AddCriteria("Tax1_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region 'Query Methods

#End Region 'Tax1_ID Property

#Region "Tax2_ID Property"
#Region "Query Methods"
'Methods to set the WHERE clause in the data query.

	''' <summary>
	''' Query Where Tax2_ID Equals specified value
	''' </summary>
	Public Sub SetWhere_Tax2_ID_Equals(ByVal value As String)
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then
				' Zero adds no criterion, so Tax2_ID cannot be matched exactly against zero here.
				If IsNumeric(value) Then
					If Not CDbl(value) = 0 Then
						m_DataQuery.AddCriteria("Tax2_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
					End If
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Query Where Tax2_ID is Greater Than specified value
	''' </summary>
	Public Sub SetWhere_Tax2_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then
				' Zero is accepted, and the raw string is passed rather than a Decimal.
				If IsNumeric(value) Then
					m_DataQuery.AddCriteria("Tax2_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Query Where tax2_id is in the List Values
	''' </summary>
	Public Sub SetWhere_Tax2_ID_IN_List(ByVal values As List(Of String))
		' values must not be Nothing. An empty list adds nothing, and the items are not checked
		' for being numeric.
		If values.Count > 0 Then
			Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			qc.colname = "Tax2_ID"
			qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Query Where Tax2_ID Is Null
	''' </summary>
	Public Sub SetWhere_Tax2_ID_IsNull()
		m_DataQuery.AddCriteria("Tax2_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Query Where Tax2_ID Is Not Null
	''' </summary>
	Public Sub SetWhere_Tax2_ID_IsNotNull()
		m_DataQuery.AddCriteria("Tax2_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region 'Query Methods

#End Region 'Tax2_ID Property

#Region "Tax3_ID Property"
#Region "Query Methods"
'Methods to set the WHERE clause in the data query.

	''' <summary>
	''' Query Where Tax3_ID Equals specified value
	''' </summary>
	Public Sub SetWhere_Tax3_ID_Equals(ByVal value As String)
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then
				' Zero adds no criterion, so Tax3_ID cannot be matched exactly against zero here.
				If IsNumeric(value) Then
					If Not CDbl(value) = 0 Then
						m_DataQuery.AddCriteria("Tax3_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
					End If
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Query Where Tax3_ID is Greater Than specified value
	''' </summary>
	Public Sub SetWhere_Tax3_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then
				' Zero is accepted, and the raw string is passed rather than a Decimal.
				If IsNumeric(value) Then
					m_DataQuery.AddCriteria("Tax3_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Query Where tax3_id is in the List Values
	''' </summary>
	Public Sub SetWhere_Tax3_ID_IN_List(ByVal values As List(Of String))
		' values must not be Nothing. An empty list adds nothing, and the items are not checked
		' for being numeric.
		If values.Count > 0 Then
			Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			qc.colname = "Tax3_ID"
			qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Query Where Tax3_ID Is Null
	''' </summary>
	Public Sub SetWhere_Tax3_ID_IsNull()
		m_DataQuery.AddCriteria("Tax3_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Query Where Tax3_ID Is Not Null
	''' </summary>
	Public Sub SetWhere_Tax3_ID_IsNotNull()
		m_DataQuery.AddCriteria("Tax3_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region 'Query Methods

#End Region 'Tax3_ID Property

#Region "Tax4_ID Property"
#Region "Query Methods"
'Methods to set the WHERE clause in the data query.

	''' <summary>
	''' Query Where Tax4_ID Equals specified value
	''' </summary>
	Public Sub SetWhere_Tax4_ID_Equals(ByVal value As String)
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then
				' Zero adds no criterion, so Tax4_ID cannot be matched exactly against zero here.
				If IsNumeric(value) Then
					If Not CDbl(value) = 0 Then
						m_DataQuery.AddCriteria("Tax4_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
					End If
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Query Where Tax4_ID is Greater Than specified value
	''' </summary>
	Public Sub SetWhere_Tax4_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then
				' Zero is accepted, and the raw string is passed rather than a Decimal.
				If IsNumeric(value) Then
					m_DataQuery.AddCriteria("Tax4_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Query Where tax4_id is in the List Values
	''' </summary>
	Public Sub SetWhere_Tax4_ID_IN_List(ByVal values As List(Of String))
		' values must not be Nothing. An empty list adds nothing, and the items are not checked
		' for being numeric.
		If values.Count > 0 Then
			Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			qc.colname = "Tax4_ID"
			qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Query Where Tax4_ID Is Null
	''' </summary>
	Public Sub SetWhere_Tax4_ID_IsNull()
		m_DataQuery.AddCriteria("Tax4_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Query Where Tax4_ID Is Not Null
	''' </summary>
	Public Sub SetWhere_Tax4_ID_IsNotNull()
		m_DataQuery.AddCriteria("Tax4_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region 'Query Methods

#End Region 'Tax4_ID Property

#Region "Tax5_ID Property"
#Region "Query Methods"
'Methods to set the WHERE clause in the data query.

	''' <summary>
	''' Query Where Tax5_ID Equals specified value
	''' </summary>
	Public Sub SetWhere_Tax5_ID_Equals(ByVal value As String)
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then
				' Zero adds no criterion, so Tax5_ID cannot be matched exactly against zero here.
				If IsNumeric(value) Then
					If Not CDbl(value) = 0 Then
						m_DataQuery.AddCriteria("Tax5_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
					End If
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Query Where Tax5_ID is Greater Than specified value
	''' </summary>
	Public Sub SetWhere_Tax5_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then
				' Zero is accepted, and the raw string is passed rather than a Decimal.
				If IsNumeric(value) Then
					m_DataQuery.AddCriteria("Tax5_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Query Where tax5_id is in the List Values
	''' </summary>
	Public Sub SetWhere_Tax5_ID_IN_List(ByVal values As List(Of String))
		' values must not be Nothing. An empty list adds nothing, and the items are not checked
		' for being numeric.
		If values.Count > 0 Then
			Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			qc.colname = "Tax5_ID"
			qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Query Where Tax5_ID Is Null
	''' </summary>
	Public Sub SetWhere_Tax5_ID_IsNull()
		m_DataQuery.AddCriteria("Tax5_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Query Where Tax5_ID Is Not Null
	''' </summary>
	Public Sub SetWhere_Tax5_ID_IsNotNull()
		m_DataQuery.AddCriteria("Tax5_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region 'Query Methods

#End Region 'Tax5_ID Property

#Region "Tax6_ID Property"
#Region "Query Methods"
'Methods to set the WHERE clause in the data query.

	''' <summary>
	''' Query Where Tax6_ID Equals specified value
	''' </summary>
	Public Sub SetWhere_Tax6_ID_Equals(ByVal value As String)
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then
				' Zero adds no criterion, so Tax6_ID cannot be matched exactly against zero here.
				If IsNumeric(value) Then
					If Not CDbl(value) = 0 Then
						m_DataQuery.AddCriteria("Tax6_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
					End If
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Query Where Tax6_ID is Greater Than specified value
	''' </summary>
	Public Sub SetWhere_Tax6_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then
				' Zero is accepted, and the raw string is passed rather than a Decimal.
				If IsNumeric(value) Then
					m_DataQuery.AddCriteria("Tax6_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Query Where tax6_id is in the List Values
	''' </summary>
	Public Sub SetWhere_Tax6_ID_IN_List(ByVal values As List(Of String))
		' values must not be Nothing. An empty list adds nothing, and the items are not checked
		' for being numeric.
		If values.Count > 0 Then
			Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			qc.colname = "Tax6_ID"
			qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Query Where Tax6_ID Is Null
	''' </summary>
	Public Sub SetWhere_Tax6_ID_IsNull()
		m_DataQuery.AddCriteria("Tax6_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Query Where Tax6_ID Is Not Null
	''' </summary>
	Public Sub SetWhere_Tax6_ID_IsNotNull()
		m_DataQuery.AddCriteria("Tax6_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region 'Query Methods

#End Region 'Tax6_ID Property

#Region "Ref_Custom_ID Property"
#Region "Query Methods"
'Methods to set the WHERE clause in the data query.

	''' <summary>
	''' Query Where Ref_Custom_ID Equals specified value
	''' </summary>
	Public Sub SetWhere_Ref_Custom_ID_Equals(ByVal value As String)
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then
				' Zero adds no criterion, so Ref_Custom_ID cannot be matched exactly against zero
				' here.
				If IsNumeric(value) Then
					If Not CDbl(value) = 0 Then
						m_DataQuery.AddCriteria("Ref_Custom_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
					End If
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Query Where Ref_Custom_ID is Greater Than specified value
	''' </summary>
	Public Sub SetWhere_Ref_Custom_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing Then
			If Not String.IsNullOrEmpty(value.Trim()) Then
				' Zero is accepted, and the raw string is passed rather than a Decimal.
				If IsNumeric(value) Then
					m_DataQuery.AddCriteria("Ref_Custom_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Query Where ref_custom_id is in the List Values
	''' </summary>
	Public Sub SetWhere_Ref_Custom_ID_IN_List(ByVal values As List(Of String))
		' values must not be Nothing. An empty list adds nothing, and the items are not checked
		' for being numeric.
		If values.Count > 0 Then
			Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
			qc.colname = "Ref_Custom_ID"
			qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Query Where Ref_Custom_ID Is Null
	''' </summary>
	Public Sub SetWhere_Ref_Custom_ID_IsNull()
		m_DataQuery.AddCriteria("Ref_Custom_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Query Where Ref_Custom_ID Is Not Null
	''' </summary>
	Public Sub SetWhere_Ref_Custom_ID_IsNotNull()
		m_DataQuery.AddCriteria("Ref_Custom_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region 'Query Methods

#End Region 'Ref_Custom_ID Property

End Class
