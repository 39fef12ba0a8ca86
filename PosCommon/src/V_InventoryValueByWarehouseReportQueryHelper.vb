' Builds the WHERE conditions for an inventory-value-by-warehouse report query by adding criteria
' to the m_DataQuery object inherited from BaseQueryHelper. Each public setter targets one column
' (Amnt_Nr, Dept_ID, Dept, Warehouse_ID, Warehouse_Name_TX) and, after its input checks pass,
' passes AddCriteria the column name, a value, a type tag ("Decimal" for numeric columns, "String"
' for text) and an operator. A null or blank value makes the value-taking setters return without
' touching the query, so callers can pass raw form input and simply skip unfilled fields. Callers
' combine setters by calling several on the same instance before the query runs.
Imports GalriVik

Public Class V_InventoryValueByWarehouseReportQueryHelper
	Inherits BaseQueryHelper

	#Region "数量 Amnt_Nr"

	#Region "数量 Amnt_Nr == value"
	''' <summary>
	''' Adds an exact-match condition only when the text is non-blank and numeric and its value is
	''' not zero; for example "12.5" adds Amnt_Nr = 12.5, while "0" or "0.00" converts to 0 and adds
	''' nothing, so this setter cannot filter for a zero amount.
	''' </summary>
	Public Sub SetWhere_Amnt_Nr_Equals(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				' The string is converted with CDec here, so the criterion carries a Decimal
				' value, unlike the GreaterThan setter which passes the text unchanged.
				m_DataQuery.AddCriteria("Amnt_Nr", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub
	#End Region

	#Region "数量 Amnt_Nr > value"
	''' <summary>
	''' Unlike the Equals setter there is no zero check, so "0" adds Amnt_Nr &gt; 0; the value goes
	''' to AddCriteria as the original string alongside the "Decimal" type tag.
	''' </summary>
	Public Sub SetWhere_Amnt_Nr_GreaterThan(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Amnt_Nr", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	#End Region

	#Region "数量 Amnt_Nr IN (value1, value2, ..., valuen)"
	''' <summary>
	''' With a non-empty list this creates a criteria object from DataQuery.NewQueryCriteria and
	''' sets its column, the InQuery operator and the caller's list as StaticInValues; an empty list
	''' creates nothing.
	''' </summary>
	Public Sub SetWhere_Amnt_Nr_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim c As DataQueryCriteria
			c = DataQuery.NewQueryCriteria
			c.colname = "Amnt_Nr"
			c.op = DataqueryOps.InQuery
			c.StaticInValues = values
		End If
	End Sub
	#End Region


	#Region "数量 Amnt_Nr is null"
	''' <summary>
	''' Takes no input; the IsNull operator expresses the whole condition, and String.Empty is what
	''' goes in the value argument.
	''' </summary>
	Public Sub SetWhere_Amnt_Nr_IsNull()
		m_DataQuery.AddCriteria("Amnt_Nr", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	#End Region

	#Region "数量 Amnt_Nr is not null"
	Public Sub SetWhere_Amnt_Nr_IsNotNull()
		m_DataQuery.AddCriteria("Amnt_Nr", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	#End Region

	#End Region

	#Region "部门代码 Dept_ID"

	#Region "部门代码 Dept_ID == value"
	''' <summary>
	''' Same rules as the Amnt_Nr Equals setter: blank, non-numeric or zero input such as "0" adds
	''' nothing, and "7" adds Dept_ID = 7 as a Decimal.
	''' </summary>
	Public Sub SetWhere_Dept_ID_Equals(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub
	#End Region

	#Region "部门代码 Dept_ID > value"
	''' <summary>
	''' The numeric check here is the only validation; negative text such as "-1" passes IsNumeric
	''' and adds Dept_ID &gt; -1.
	''' </summary>
	Public Sub SetWhere_Dept_ID_GreaterThan(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	#End Region

	#Region "部门代码 Dept_ID IN (value1, value2, ..., valuen)"
	Public Sub SetWhere_Dept_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim c As DataQueryCriteria
			c = DataQuery.NewQueryCriteria
			c.colname = "Dept_ID"
			c.op = DataqueryOps.InQuery
			c.StaticInValues = values
		End If
	End Sub
	#End Region


	#Region "部门代码 Dept_ID is null"
	Public Sub SetWhere_Dept_ID_IsNull()
		m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	#End Region

	#Region "部门代码 Dept_ID is not null"
	Public Sub SetWhere_Dept_ID_IsNotNull()
		m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	#End Region

	#End Region

	#Region "部门 Dept"

	#Region "部门 Dept == value"
	''' <summary>
	''' Trim is used only to decide whether the value is blank; the untrimmed text goes to
	''' AddCriteria, so " North " is matched with its spaces.
	''' </summary>
	Public Sub SetWhere_Dept_Equals(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	#End Region

	#Region "部门 Dept LIKE '%value%'"
	''' <summary>
	''' The value is handed over as typed; no wildcard characters are added here, only the Contains
	''' operator is chosen.
	''' </summary>
	Public Sub SetWhere_Dept_Contains(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	#End Region

	#Region "部门 Dept LIKE 'value%'"
	Public Sub SetWhere_Dept_StartsWith(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	#End Region

	#Region "部门 Dept LIKE '%value'"
	Public Sub SetWhere_Dept_EndsWith(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	#End Region

	#Region "部门 Dept EqualsNoCase value"
	''' <summary>
	''' Differs from SetWhere_Dept_Equals only by the trailing True argument passed to AddCriteria.
	''' </summary>
	Public Sub SetWhere_Dept_EqualsNoCase(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	#End Region

	#Region "部门 Dept QueryOption,可接收的参数有C(包含),E(等于),SW(以..开始),EW(以..结束),ENC(等于-不区分大小写)"
	''' <summary>
	''' Chooses the operator from a short code, so one UI control can drive every match mode: "C"
	''' contains, "E" exact, "SW" starts with, "EW" ends with, "ENC" exact with the True flag; a
	''' code outside these adds no condition.
	''' </summary>
	Public Sub SetWhere_Dept(value As String, QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	#End Region

	#Region "部门 Dept IN (value1, value2, ..., valuen)"
	Public Sub SetWhere_Dept_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim c As DataQueryCriteria
			c = DataQuery.NewQueryCriteria
			c.colname = "Dept"
			c.op = DataqueryOps.InQuery
			c.StaticInValues = values
		End If
	End Sub
	#End Region


	#Region "部门 Dept is null"
	Public Sub SetWhere_Dept_IsNull()
		m_DataQuery.AddCriteria("Dept", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	#End Region

	#Region "部门 Dept is not null"
	Public Sub SetWhere_Dept_IsNotNull()
		m_DataQuery.AddCriteria("Dept", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	#End Region

	#End Region

	#Region "库位代码 Warehouse_ID"

	#Region "库位代码 Warehouse_ID == value"
	''' <summary>
	''' A zero warehouse code such as "0" is skipped the same way as a zero amount, so this setter
	''' cannot select warehouse 0.
	''' </summary>
	Public Sub SetWhere_Warehouse_ID_Equals(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			If CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub
	#End Region

	#Region "库位代码 Warehouse_ID > value"
	Public Sub SetWhere_Warehouse_ID_GreaterThan(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			' The text is passed unconverted; IsNumeric has already confirmed it parses, e.g.
			' "100" adds Warehouse_ID > 100.
			m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	#End Region

	#Region "库位代码 Warehouse_ID IN (value1, value2, ..., valuen)"
	Public Sub SetWhere_Warehouse_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim c As DataQueryCriteria
			c = DataQuery.NewQueryCriteria
			c.colname = "Warehouse_ID"
			c.op = DataqueryOps.InQuery
			c.StaticInValues = values
		End If
	End Sub
	#End Region


	#Region "库位代码 Warehouse_ID is null"
	Public Sub SetWhere_Warehouse_ID_IsNull()
		m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	#End Region

	#Region "库位代码 Warehouse_ID is not null"
	Public Sub SetWhere_Warehouse_ID_IsNotNull()
		m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	#End Region

	#End Region

	#Region "库位 Warehouse_Name_TX"

	#Region "库位 Warehouse_Name_TX == value"
	''' <summary>
	''' Case handling is the same as for Dept: this call omits the True flag that the EqualsNoCase
	''' variant passes.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_Equals(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	#End Region

	#Region "库位 Warehouse_Name_TX LIKE '%value%'"
	Public Sub SetWhere_Warehouse_Name_TX_Contains(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	#End Region

	#Region "库位 Warehouse_Name_TX LIKE 'value%'"
	Public Sub SetWhere_Warehouse_Name_TX_StartsWith(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub
	#End Region

	#Region "库位 Warehouse_Name_TX LIKE '%value'"
	Public Sub SetWhere_Warehouse_Name_TX_EndsWith(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	#End Region

	#Region "库位 Warehouse_Name_TX EqualsNoCase value"
	Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	#End Region

	#Region "库位 Warehouse_Name_TX QueryOption,可接收的参数有C(包含),E(等于),SW(以..开始),EW(以..结束),ENC(等于-不区分大小写)"
	''' <summary>
	''' Same dispatch as SetWhere_Dept but on Warehouse_Name_TX; for example ("Main", "SW") adds a
	''' StartsWith condition with the True flag, and ("Main", "X") adds nothing.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX(value As String, QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	#End Region

	#Region "库位 Warehouse_Name_TX IN (value1, value2, ..., valuen)"
	Public Sub SetWhere_Warehouse_Name_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim c As DataQueryCriteria
			c = DataQuery.NewQueryCriteria
			c.colname = "Warehouse_Name_TX"
			c.op = DataqueryOps.InQuery
			c.StaticInValues = values
		End If
	End Sub
	#End Region


	#Region "库位 Warehouse_Name_TX is null"
	''' <summary>
	''' The "String" type tag here differs from the Decimal columns' null checks only in the tag;
	''' the value argument is again String.Empty.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	#End Region

	#Region "库位 Warehouse_Name_TX is not null"
	Public Sub SetWhere_Warehouse_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	#End Region

	#End Region


End Class
