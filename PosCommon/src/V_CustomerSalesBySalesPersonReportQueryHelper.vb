''' <summary>
''' Turns filter input, mostly raw strings, into criteria on the inherited m_DataQuery, one column
''' per method, for a query over customers, items, invoices, prices, departments and sale dates.
''' Numeric columns get equality, greater-than, in-list and null tests. Text columns get equality
''' and pattern tests plus a dispatcher keyed by an option code, and the two date columns add range
''' and truncated-day tests. Single-value string input is screened first, so blank text, and for
''' numbers or dates text that does not parse, adds nothing rather than raising. Every method here
''' only creates criteria, and none removes one.
''' </summary>
Public Class V_CustomerSalesBySalesPersonReportQueryHelper
	Inherits GalriVik.BaseQueryHelper
	''' <summary>
	''' Nothing is prepared here. Every method uses m_DataQuery without assigning it, so the base
	''' type must have it ready before any SetWhere call.
	''' </summary>
	Public Sub New()
	End Sub
	''' <summary>
	''' A value counts only if it is not Nothing or blank, passes IsNumeric and is non-zero as a
	''' Double. VB's &lt;&gt; treats Nothing as an empty string, so Nothing stops at the first test
	''' and Trim is never called on it. For "42" the criterion gets the Decimal 42, while "0",
	''' "0.00", "  " and "abc" all add nothing, so this method cannot filter on zero.
	''' </summary>
	Public Sub SetWhere_Cust_ID_Equals(value As String)
		' The zero test converts to Double but the stored value is a Decimal. A digit string past
		' Decimal's range, such as thirty-two nines, passes here and then throws on the conversion
		' in the next line.
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso CType(value, [Double]) <> 0 Then
			m_DataQuery.AddCriteria("Cust_ID", CType(value, [Decimal]), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' For "-5" this adds a GreaterThan criterion holding the text "-5", while "abc", blank and
	''' Nothing input add nothing.
	''' </summary>
	Public Sub SetWhere_Cust_ID_GreaterThan(value As String)
		' Zero is accepted here, unlike in Equals. The string goes to the engine untrimmed and
		' unconverted, with "Decimal" as its type and op GreaterThan.
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' Count is read directly, so values must not be Nothing, and an empty list adds nothing.
	''' Unlike Equals, the entries are not trimmed, tested with IsNumeric or screened for zero, so
	''' "0" and "abc" go into the list as given.
	''' </summary>
	Public Sub SetWhere_Cust_ID_IN_List(values As Generic.List(Of String))
		If values.Count > 0 Then
			' The criterion comes from DataQuery.NewQueryCriteria and only its column, op InQuery
			' and values are set here. No data type is given, so the list entries stay strings.
			Dim newcriteria = DataQuery.NewQueryCriteria()
			newcriteria.colname = "Cust_ID"
			newcriteria.op = DataqueryOps.InQuery
			newcriteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Cust_ID_IsNull()
		' This takes no input, so every call adds a null test. String.Empty only fills the value
		' argument, and the column, type and op IsNull carry the filter.
		m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Cust_ID_IsNotNull()
		' This is the counterpart of IsNull with op IsNotNull. Calling both on the same column adds
		' two opposing criteria.
		m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' This uses the same blank test as the numeric methods but does no parsing. The text goes on
	''' untrimmed, so " Smith" keeps its leading space. It omits the trailing True, and that is all
	''' that separates it from EqualsNoCase.
	''' </summary>
	Public Sub SetWhere_CustName_Equals(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("CustName", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' A value of only spaces adds nothing, but for "  an " the spaces around the text stay in the
	''' Contains value.
	''' </summary>
	Public Sub SetWhere_CustName_Contains(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			' Op Contains with the trailing True is shared by every Contains method and by the C
			' option of the dispatching method below.
			m_DataQuery.AddCriteria("CustName", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	''' <summary>
	''' This has the same screening as Contains, and the value goes to op Startswith as typed,
	''' surrounding spaces included.
	''' </summary>
	Public Sub SetWhere_CustName_StartsWith(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("CustName", value, "String", DataqueryOps.Startswith, True)
		End If
	End Sub
	''' <summary>
	''' This mirrors StartsWith with op EndsWith, and blank or Nothing input adds nothing.
	''' </summary>
	Public Sub SetWhere_CustName_EndsWith(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("CustName", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	Public Sub SetWhere_CustName_EqualsNoCase(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			' This differs from the plain Equals only by the trailing
			' True argument.
			m_DataQuery.AddCriteria("CustName", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Maps an option code onto the same AddCriteria calls the single-purpose methods make: "C" for
	''' Contains, "E" for Equals, "SW" for StartsWith, "EW" for EndsWith and "ENC" for Equals with
	''' the trailing True. The value check runs first, so a blank value adds nothing whatever the
	''' option. Any other code, such as "X", falls through every branch and adds nothing.
	''' </summary>
	Public Sub SetWhere_CustName(value As String, QueryOption As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("CustName", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("CustName", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("CustName", value, "String", DataqueryOps.Startswith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("CustName", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("CustName", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' This has the same shape as the Cust_ID list method. Names are passed as given, with no
	''' trimming or blank check on each entry, and Count requires a non-Nothing list.
	''' </summary>
	Public Sub SetWhere_CustName_IN_List(values As Generic.List(Of String))
		If values.Count > 0 Then
			Dim newcriteria = DataQuery.NewQueryCriteria()
			newcriteria.colname = "CustName"
			newcriteria.op = DataqueryOps.InQuery
			newcriteria.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' This takes no input, and the "String" tag matches the tag the other CustName methods use for
	''' this column.
	''' </summary>
	Public Sub SetWhere_CustName_IsNull()
		m_DataQuery.AddCriteria("CustName", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_CustName_IsNotNull()
		m_DataQuery.AddCriteria("CustName", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' This follows the Cust_ID_Equals rules: "7" adds the Decimal 7, while "0", blank or
	''' non-numeric text adds nothing.
	''' </summary>
	Public Sub SetWhere_Sale_Dtl_ID_Equals(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso CType(value, [Double]) <> 0 Then
			m_DataQuery.AddCriteria("Sale_Dtl_ID", CType(value, [Decimal]), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Zero passes here, so "0" adds GreaterThan with the text "0", and only blank, Nothing or
	''' non-numeric input is dropped.
	''' </summary>
	Public Sub SetWhere_Sale_Dtl_ID_GreaterThan(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Sale_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' Entries go in as strings exactly as supplied, and an empty list adds nothing.
	''' </summary>
	Public Sub SetWhere_Sale_Dtl_ID_IN_List(values As Generic.List(Of String))
		If values.Count > 0 Then
			Dim newcriteria = DataQuery.NewQueryCriteria()
			newcriteria.colname = "Sale_Dtl_ID"
			newcriteria.op = DataqueryOps.InQuery
			newcriteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Sale_Dtl_ID_IsNull()
		m_DataQuery.AddCriteria("Sale_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Sale_Dtl_ID_IsNotNull()
		m_DataQuery.AddCriteria("Sale_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Item text is matched as given with no trimming, so "AB1 " and "AB1" are passed as different
	''' values.
	''' </summary>
	Public Sub SetWhere_Sku_TX_Equals(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Blank input adds nothing, and any other text, even a single character, becomes a Contains
	''' criterion.
	''' </summary>
	Public Sub SetWhere_Sku_TX_Contains(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Sku_TX_StartsWith(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps.Startswith, True)
		End If
	End Sub
	Public Sub SetWhere_Sku_TX_EndsWith(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' This is the same call as Sku_TX_Equals apart from the trailing True.
	''' </summary>
	Public Sub SetWhere_Sku_TX_EqualsNoCase(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' This uses the same option codes as SetWhere_CustName. An empty or Nothing option acts as
	''' "E", and an unknown code adds nothing.
	''' </summary>
	Public Sub SetWhere_Sku_TX(value As String, QueryOption As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps.Startswith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' The list is passed without checking its entries, so blank strings inside it are kept.
	''' </summary>
	Public Sub SetWhere_Sku_TX_IN_List(values As Generic.List(Of String))
		If values.Count > 0 Then
			Dim newcriteria = DataQuery.NewQueryCriteria()
			newcriteria.colname = "Sku_TX"
			newcriteria.op = DataqueryOps.InQuery
			newcriteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Sku_TX_IsNull()
		m_DataQuery.AddCriteria("Sku_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Sku_TX_IsNotNull()
		m_DataQuery.AddCriteria("Sku_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Name_TX is a column separate from CustName and Name. Each has its own methods, and a call
	''' here sets nothing on the others.
	''' </summary>
	Public Sub SetWhere_Name_TX_Equals(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Name_TX_Contains(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Name_TX_StartsWith(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
		End If
	End Sub
	Public Sub SetWhere_Name_TX_EndsWith(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Name_TX_EqualsNoCase(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Option "SW" with "Ab" adds a Startswith criterion with the trailing True. Option "E" with
	''' the same value adds a plain Equals, and option "ENC" adds Equals with True.
	''' </summary>
	Public Sub SetWhere_Name_TX(value As String, QueryOption As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' Count is read without a Nothing check. The entries are not screened, so duplicates in the
	''' list stay in it.
	''' </summary>
	Public Sub SetWhere_Name_TX_IN_List(values As Generic.List(Of String))
		If values.Count > 0 Then
			Dim newcriteria = DataQuery.NewQueryCriteria()
			newcriteria.colname = "Name_TX"
			newcriteria.op = DataqueryOps.InQuery
			newcriteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' IsNumeric and CType follow the current culture, so the decimal separator must match it.
	''' "12.50" reaches the query as a Decimal, and a zero price cannot be searched with this
	''' method.
	''' </summary>
	Public Sub SetWhere_ExtPrice_Equals(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso CType(value, [Double]) <> 0 Then
			m_DataQuery.AddCriteria("ExtPrice", CType(value, [Decimal]), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Zero is allowed, so "0" adds ExtPrice GreaterThan, and the string itself, not a Decimal, is
	''' what is passed.
	''' </summary>
	Public Sub SetWhere_ExtPrice_GreaterThan(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("ExtPrice", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' Price entries stay strings and are not checked with IsNumeric, unlike the single-value price
	''' methods.
	''' </summary>
	Public Sub SetWhere_ExtPrice_IN_List(values As Generic.List(Of String))
		If values.Count > 0 Then
			Dim newcriteria = DataQuery.NewQueryCriteria()
			newcriteria.colname = "ExtPrice"
			newcriteria.op = DataqueryOps.InQuery
			newcriteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_ExtPrice_IsNull()
		m_DataQuery.AddCriteria("ExtPrice", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_ExtPrice_IsNotNull()
		m_DataQuery.AddCriteria("ExtPrice", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Quantities follow the same rule: "3" adds the Decimal 3 and "0" adds nothing. Within this
	''' class a zero quantity can be matched only through Qty_IN_List with "0" as an entry.
	''' </summary>
	Public Sub SetWhere_Qty_Equals(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso CType(value, [Double]) <> 0 Then
			m_DataQuery.AddCriteria("Qty", CType(value, [Decimal]), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' "0" passes here and adds Qty GreaterThan "0", while "abc" adds nothing.
	''' </summary>
	Public Sub SetWhere_Qty_GreaterThan(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Qty", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' An empty list adds nothing, and a Nothing list fails on Count.
	''' </summary>
	Public Sub SetWhere_Qty_IN_List(values As Generic.List(Of String))
		If values.Count > 0 Then
			Dim newcriteria = DataQuery.NewQueryCriteria()
			newcriteria.colname = "Qty"
			newcriteria.op = DataqueryOps.InQuery
			newcriteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Qty_IsNull()
		m_DataQuery.AddCriteria("Qty", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Qty_IsNotNull()
		m_DataQuery.AddCriteria("Qty", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Cost values use the same zero rule as the other numeric Equals methods, so "0" adds nothing
	''' and "1.5" adds the Decimal 1.5.
	''' </summary>
	Public Sub SetWhere_Cost_Nr_Equals(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso CType(value, [Double]) <> 0 Then
			m_DataQuery.AddCriteria("Cost_Nr", CType(value, [Decimal]), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Only blank and non-numeric text is rejected, and the value stays the untrimmed string.
	''' </summary>
	Public Sub SetWhere_Cost_Nr_GreaterThan(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Cost_Nr", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' The cost entries are strings with no numeric check.
	''' </summary>
	Public Sub SetWhere_Cost_Nr_IN_List(values As Generic.List(Of String))
		If values.Count > 0 Then
			Dim newcriteria = DataQuery.NewQueryCriteria()
			newcriteria.colname = "Cost_Nr"
			newcriteria.op = DataqueryOps.InQuery
			newcriteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Cost_Nr_IsNull()
		m_DataQuery.AddCriteria("Cost_Nr", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Cost_Nr_IsNotNull()
		m_DataQuery.AddCriteria("Cost_Nr", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Invoice numbers are text here, so "0042" is passed with its leading zeros, unlike the
	''' numeric Invoice_ID methods below.
	''' </summary>
	Public Sub SetWhere_InvoiceNo_TX_Equals(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_InvoiceNo_TX_Contains(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_InvoiceNo_TX_StartsWith(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.Startswith, True)
		End If
	End Sub
	Public Sub SetWhere_InvoiceNo_TX_EndsWith(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	Public Sub SetWhere_InvoiceNo_TX_EqualsNoCase(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Option "C" with "104" adds a Contains criterion with the trailing True, and option "EW" adds
	''' EndsWith. A blank value adds nothing whatever the option.
	''' </summary>
	Public Sub SetWhere_InvoiceNo_TX(value As String, QueryOption As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.Startswith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' Invoice numbers in the list are passed as given, with no trimming.
	''' </summary>
	Public Sub SetWhere_InvoiceNo_TX_IN_List(values As Generic.List(Of String))
		If values.Count > 0 Then
			Dim newcriteria = DataQuery.NewQueryCriteria()
			newcriteria.colname = "InvoiceNo_TX"
			newcriteria.op = DataqueryOps.InQuery
			newcriteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_InvoiceNo_TX_IsNull()
		m_DataQuery.AddCriteria("InvoiceNo_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_InvoiceNo_TX_IsNotNull()
		m_DataQuery.AddCriteria("InvoiceNo_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' IsDate screens the text before CDate converts it, so unparsable text adds nothing instead of
	''' throwing. Both follow the current culture's date rules. The parsed DateTime, time part
	''' included, is passed with type "DateTime" and op Equals, and this call sets no TruncDate.
	''' </summary>
	Public Sub SetWhere_Invoice_DT_Equals(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
			m_DataQuery.AddCriteria("Invoice_DT", CDate(value), "DateTime", DataqueryOps._Equals)
		End If
	End Sub
    ''' <summary>
    ''' The two-argument form always asks for truncation by passing True.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Invoice_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Only StartValue is checked for blankness, so a blank or Nothing start adds nothing even when
    ''' EndValue is a valid date. If the start parses but the end does not, for example an end of
    ''' "abc" or Nothing, the method falls back to a single Equals on the start. A half-filled range
    ''' therefore becomes a one-point filter.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
		If (StartValue <> vbNullString AndAlso Not String.IsNullOrEmpty(StartValue.Trim())) Then
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				' Both dates parsed, so a single criterion with op Between carries the start in
				' value and the end in Endvalue. The start and end are not swapped or checked for
				' order.
				Dim newcriteria = m_DataQuery.NewQueryCriteria()
				newcriteria.colname = "Invoice_DT"
				newcriteria.value = CDate(StartValue)
				newcriteria.Endvalue = CDate(EndValue)
				newcriteria.op = DataqueryOps.Between
				newcriteria.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
                Dim newcriteria = m_DataQuery.NewQueryCriteria()
                newcriteria.colname = "Invoice_DT"
                newcriteria.value = CDate(StartValue)
                newcriteria.op = DataqueryOps._Equals
                newcriteria.TruncDate = TruncDateField
                ' This branch sets DataType to "DateTime", while the Between branch leaves
                ' DataType as NewQueryCriteria provides it.
                newcriteria.DataType = "DateTime"
            End If
		End If
	End Sub
	''' <summary>
	''' Builds the same criterion as the Range fallback branch but with TruncDate fixed at True. It
	''' goes through m_DataQuery.NewQueryCriteria rather than AddCriteria, and blank, Nothing or
	''' non-date text adds nothing.
	''' </summary>
	Public Sub SetWhere_Invoice_DT_DateTrunc(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
			Dim newcriteria = m_DataQuery.NewQueryCriteria()
			newcriteria.colname = "Invoice_DT"
			newcriteria.value = CDate(value)
			newcriteria.op = DataqueryOps._Equals
			newcriteria.TruncDate = True
			newcriteria.DataType = "DateTime"
		End If
	End Sub
	''' <summary>
	''' This takes a DateTime rather than text, so there is no screening, and every call passes its
	''' value on, a default DateTime included.
	''' </summary>
	Public Sub SetWhere_Invoice_DT_GreaterThan(value As DateTime)
		m_DataQuery.AddCriteria("Invoice_DT", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub
	''' <summary>
	''' This is the LessThan counterpart of GreaterThan. Combining the two gives an open range
	''' without the Between criterion.
	''' </summary>
	Public Sub SetWhere_Invoice_DT_LessThan(value As DateTime)
		m_DataQuery.AddCriteria("Invoice_DT", value, "DateTime", DataqueryOps.LessThan)
	End Sub
	Public Sub SetWhere_Invoice_DT_IsNull()
		m_DataQuery.AddCriteria("Invoice_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Invoice_DT_IsNotNull()
		m_DataQuery.AddCriteria("Invoice_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' This is the numeric counterpart of the InvoiceNo_TX methods: "104" becomes the Decimal 104,
	''' and zero or non-numeric text adds nothing.
	''' </summary>
	Public Sub SetWhere_Invoice_ID_Equals(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso CType(value, [Double]) <> 0 Then
			m_DataQuery.AddCriteria("Invoice_ID", CType(value, [Decimal]), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' "0" is accepted and passed as text, and blank input adds nothing.
	''' </summary>
	Public Sub SetWhere_Invoice_ID_GreaterThan(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Invoice_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' Entries are not checked as numbers even though this column is tagged Decimal elsewhere.
	''' </summary>
	Public Sub SetWhere_Invoice_ID_IN_List(values As Generic.List(Of String))
		If values.Count > 0 Then
			Dim newcriteria = DataQuery.NewQueryCriteria()
			newcriteria.colname = "Invoice_ID"
			newcriteria.op = DataqueryOps.InQuery
			newcriteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Invoice_ID_IsNull()
		m_DataQuery.AddCriteria("Invoice_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Invoice_ID_IsNotNull()
		m_DataQuery.AddCriteria("Invoice_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' The zero rule applies, so a user id of "0" adds nothing while "12" adds the Decimal 12.
	''' </summary>
	Public Sub SetWhere_EnteredBy_User_ID_Equals(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso CType(value, [Double]) <> 0 Then
			m_DataQuery.AddCriteria("EnteredBy_User_ID", CType(value, [Decimal]), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' The untrimmed string goes on with type "Decimal", and zero is accepted.
	''' </summary>
	Public Sub SetWhere_EnteredBy_User_ID_GreaterThan(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("EnteredBy_User_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' The id list is not screened, so non-numeric entries reach the criterion unchanged.
	''' </summary>
	Public Sub SetWhere_EnteredBy_User_ID_IN_List(values As Generic.List(Of String))
		If values.Count > 0 Then
			Dim newcriteria = DataQuery.NewQueryCriteria()
			newcriteria.colname = "EnteredBy_User_ID"
			newcriteria.op = DataqueryOps.InQuery
			newcriteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_EnteredBy_User_ID_IsNull()
		m_DataQuery.AddCriteria("EnteredBy_User_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_EnteredBy_User_ID_IsNotNull()
		m_DataQuery.AddCriteria("EnteredBy_User_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Name is its own column, apart from CustName and Name_TX, and the value is passed untrimmed
	''' without the trailing True.
	''' </summary>
	Public Sub SetWhere_Name_Equals(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Name_Contains(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Name_StartsWith(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps.Startswith, True)
		End If
	End Sub
	Public Sub SetWhere_Name_EndsWith(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Name_EqualsNoCase(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' This dispatches like the other text columns, with "C", "E", "SW", "EW" and "ENC". An empty
	''' or Nothing option acts as "E", and other codes add nothing.
	''' </summary>
	Public Sub SetWhere_Name(value As String, QueryOption As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps.Startswith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' An empty list adds nothing, and a Nothing list fails on Count.
	''' </summary>
	Public Sub SetWhere_Name_IN_List(values As Generic.List(Of String))
		If values.Count > 0 Then
			Dim newcriteria = DataQuery.NewQueryCriteria()
			newcriteria.colname = "Name"
			newcriteria.op = DataqueryOps.InQuery
			newcriteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Name_IsNull()
		m_DataQuery.AddCriteria("Name", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Name_IsNotNull()
		m_DataQuery.AddCriteria("Name", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Sale_DT repeats the Invoice_DT date methods against its own column. Text that IsDate rejects
	''' adds nothing, and a parsed value keeps its time part.
	''' </summary>
	Public Sub SetWhere_Sale_DT_Equals(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
			m_DataQuery.AddCriteria("Sale_DT", CDate(value), "DateTime", DataqueryOps._Equals)
		End If
	End Sub
    ''' <summary>
    ''' The two-argument form fixes truncation on by passing True.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Sale_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' A blank start adds nothing. With both dates parsed this builds one Between criterion, and
    ''' with only the start parsed it falls back to Equals on the start.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
		If (StartValue <> vbNullString AndAlso Not String.IsNullOrEmpty(StartValue.Trim())) Then
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				Dim newcriteria = m_DataQuery.NewQueryCriteria()
				newcriteria.colname = "Sale_DT"
				newcriteria.value = CDate(StartValue)
				newcriteria.Endvalue = CDate(EndValue)
				newcriteria.op = DataqueryOps.Between
				newcriteria.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
                Dim newcriteria = m_DataQuery.NewQueryCriteria()
                newcriteria.colname = "Sale_DT"
                newcriteria.value = CDate(StartValue)
                newcriteria.op = DataqueryOps._Equals
                newcriteria.TruncDate = TruncDateField
                newcriteria.DataType = "DateTime"
            End If
		End If
	End Sub
	''' <summary>
	''' Same as the fallback branch of SetWhere_Sale_DT_Range with TruncDate fixed at True. Blank or
	''' non-date text adds nothing.
	''' </summary>
	Public Sub SetWhere_Sale_DT_DateTrunc(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
			Dim newcriteria = m_DataQuery.NewQueryCriteria()
			newcriteria.colname = "Sale_DT"
			newcriteria.value = CDate(value)
			newcriteria.op = DataqueryOps._Equals
			newcriteria.TruncDate = True
			newcriteria.DataType = "DateTime"
		End If
	End Sub
	''' <summary>
	''' There is no input check, so each call passes whatever DateTime it is given.
	''' </summary>
	Public Sub SetWhere_Sale_DT_GreaterThan(value As DateTime)
		m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub
	''' <summary>
	''' Paired with SetWhere_Sale_DT_GreaterThan this bounds Sale_DT on both sides without the
	''' Between criterion.
	''' </summary>
	Public Sub SetWhere_Sale_DT_LessThan(value As DateTime)
		m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", DataqueryOps.LessThan)
	End Sub
	Public Sub SetWhere_Sale_DT_IsNull()
		m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Sale_DT_IsNotNull()
		m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' The flag column is held as text, so the value goes through exactly as typed, with no
	''' trimming or case change, and without the trailing True.
	''' </summary>
	Public Sub SetWhere_Exclude_From_Report_YN_Equals(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Contains on this column works like the other text columns, and a blank value adds nothing.
	''' </summary>
	Public Sub SetWhere_Exclude_From_Report_YN_Contains(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Exclude_From_Report_YN_StartsWith(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps.Startswith, True)
		End If
	End Sub
	Public Sub SetWhere_Exclude_From_Report_YN_EndsWith(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Exclude_From_Report_YN_EqualsNoCase(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Option "E" or an empty option adds a plain Equals, while "ENC" adds Equals with the trailing
	''' True. A blank value adds nothing whatever the option.
	''' </summary>
	Public Sub SetWhere_Exclude_From_Report_YN(value As String, QueryOption As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps.Startswith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' Flag values in the list are passed unchanged, and an empty list adds nothing.
	''' </summary>
	Public Sub SetWhere_Exclude_From_Report_YN_IN_List(values As Generic.List(Of String))
		If values.Count > 0 Then
			Dim newcriteria = DataQuery.NewQueryCriteria()
			newcriteria.colname = "Exclude_From_Report_YN"
			newcriteria.op = DataqueryOps.InQuery
			newcriteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Exclude_From_Report_YN_IsNull()
		m_DataQuery.AddCriteria("Exclude_From_Report_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Exclude_From_Report_YN_IsNotNull()
		m_DataQuery.AddCriteria("Exclude_From_Report_YN", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Department ids use the zero rule, so "0" adds nothing and "5" adds the Decimal 5.
	''' </summary>
	Public Sub SetWhere_Dept_ID_Equals(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso CType(value, [Double]) <> 0 Then
			m_DataQuery.AddCriteria("Dept_ID", CType(value, [Decimal]), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' "0" passes here as text, so a department filter of greater than zero is possible.
	''' </summary>
	Public Sub SetWhere_Dept_ID_GreaterThan(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' Entries stay strings even though this column is tagged "Decimal" in the other Dept_ID
	''' methods.
	''' </summary>
	Public Sub SetWhere_Dept_ID_IN_List(values As Generic.List(Of String))
		If values.Count > 0 Then
			Dim newcriteria = DataQuery.NewQueryCriteria()
			newcriteria.colname = "Dept_ID"
			newcriteria.op = DataqueryOps.InQuery
			newcriteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Dept_ID_IsNull()
		m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Dept_ID_IsNotNull()
		m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Category ids use the same rule: a non-zero numeric string becomes a Decimal, and anything
	''' else adds nothing.
	''' </summary>
	Public Sub SetWhere_Category_ID_Equals(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso CType(value, [Double]) <> 0 Then
			m_DataQuery.AddCriteria("Category_ID", CType(value, [Decimal]), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Category_ID_GreaterThan(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
	''' <summary>
	''' An empty list adds nothing, and the entries are not checked as numbers.
	''' </summary>
	Public Sub SetWhere_Category_ID_IN_List(values As Generic.List(Of String))
		If values.Count > 0 Then
			Dim newcriteria = DataQuery.NewQueryCriteria()
			newcriteria.colname = "Category_ID"
			newcriteria.op = DataqueryOps.InQuery
			newcriteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Category_ID_IsNull()
		m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Category_ID_IsNotNull()
		m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Modifier text is passed untrimmed and without the trailing True, so " x" and "x" are passed
	''' as different values.
	''' </summary>
	Public Sub SetWhere_Modifiers_TX_Equals(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Modifiers_TX_Contains(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Modifiers_TX_StartsWith(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.Startswith, True)
		End If
	End Sub
	Public Sub SetWhere_Modifiers_TX_EndsWith(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Modifiers_TX_EqualsNoCase(value As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' This uses the same option codes as the other text dispatchers. An unknown code such as "X"
	''' adds nothing, and an empty or Nothing option acts as "E".
	''' </summary>
	Public Sub SetWhere_Modifiers_TX(value As String, QueryOption As String)
		If (value <> vbNullString AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.Startswith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' Count is read directly, so the list must not be Nothing, and its entries are not screened.
	''' </summary>
	Public Sub SetWhere_Modifiers_TX_IN_List(values As Generic.List(Of String))
		If values.Count > 0 Then
			Dim newcriteria = DataQuery.NewQueryCriteria()
			newcriteria.colname = "Modifiers_TX"
			newcriteria.op = DataqueryOps.InQuery
			newcriteria.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' This takes no input, so each call passes the "String" tag and op IsNull for this column.
	''' </summary>
	Public Sub SetWhere_Modifiers_TX_IsNull()
		m_DataQuery.AddCriteria("Modifiers_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' This is the IsNotNull counterpart for this column, with the same "String" tag.
	''' </summary>
	Public Sub SetWhere_Modifiers_TX_IsNotNull()
		m_DataQuery.AddCriteria("Modifiers_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
End Class
