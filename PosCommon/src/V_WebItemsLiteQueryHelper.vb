' Builds filter conditions for a query over item records, one setter per column and comparison,
' each writing a criterion into the query object inherited from GalriVik.BaseQueryHelper. Callers
' pass raw strings, usually from a search form. Each setter checks them before anything is added:
' blank input is ignored, numeric columns require IsNumeric, and date columns require IsDate.
' Simple comparisons go through AddCriteria with a column name, a converted value, a type label
' and an operator. IN lists, date ranges and truncated date matches instead take a criterion from
' NewQueryCriteria and set its fields one at a time. Several setters can be called on one instance
' to build up a combined filter.
Option Strict On
Option Explicit On
Option Infer Off

''' <summary>
''' The class declares no fields, so all state lives in the inherited m_DataQuery / MyBase.DataQuery
''' object that every setter writes to; reuse an instance only if its earlier criteria should stay
''' in effect.
''' </summary>
Public Class V_WebItemsLiteQueryHelper
	Inherits GalriVik.BaseQueryHelper

#Region "Where Code Starts here"

	''' <summary>
	''' Adds the condition Item_ID = value only for numeric, non-zero text, so "0", "", "   " and
	''' "abc" each add nothing, while " 12 " passes IsNumeric and becomes the Decimal 12.
	''' </summary>
	Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
		' AndAlso short-circuits left to right, so Trim is never called on Nothing and CType runs
		' only after IsNumeric has accepted the text; without that order, non-numeric input would
		' throw InvalidCastException instead of being skipped.
		If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso (Not CType(value, Double) = 0) Then
		    ' The converted Decimal, not the original string, is stored as the criterion value,
		    ' together with the "Decimal" type label.
		    m_DataQuery.AddCriteria("Item_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Unlike the Equals setter, zero is allowed here, so "0" adds Item_ID &gt; 0; the text still
	''' has to pass IsNumeric.
	''' </summary>
	Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
	End Sub

	''' <summary>
	''' An empty list adds nothing. A list that is Nothing fails at the Count check with
	''' NullReferenceException, so callers must pass an instance.
	''' </summary>
	Public Sub SetWhere_Item_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If (values.Count > 0) Then	
			' The IN criterion is taken from NewQueryCriteria and then filled field by field, with
			' a column name, the InQuery operator and the static value list; unlike the
			' AddCriteria calls, it sets no type label.
			Dim crit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			crit.colname = "Item_ID"
			crit.op = GalriVik.DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	
	''' <summary>
	''' Takes no input: String.Empty fills the value position, and only the column, the "Decimal"
	''' label and the IsNull operator describe the condition.
	''' </summary>
	Public Sub SetWhere_Item_ID_IsNull()
		m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Item_ID_IsNotNull()
		m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub


	''' <summary>
	''' Uses the same rules as Item_ID: "abc" fails IsNumeric, "0" is rejected by the zero test, and
	''' "5" becomes Web_Link_ID = 5 as a Decimal.
	''' </summary>
	Public Sub SetWhere_Web_Link_ID_Equals(ByVal value As String)
	    If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso (Not CType(value, Double) = 0) Then
	        m_DataQuery.AddCriteria("Web_Link_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
	    End If
	End Sub

	''' <summary>
	''' Zero passes here as well, so "0" yields Web_Link_ID &gt; 0.
	''' </summary>
	Public Sub SetWhere_Web_Link_ID_GreaterThan(ByVal value As String)
		If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
		    m_DataQuery.AddCriteria("Web_Link_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' Builds the IN criterion the same way as the Item_ID list setter, so an empty list adds
	''' nothing.
	''' </summary>
	Public Sub SetWhere_Web_Link_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If (values.Count > 0) Then	
			Dim crit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			crit.colname = "Web_Link_ID"
			crit.op = GalriVik.DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	
	Public Sub SetWhere_Web_Link_ID_IsNull()
		m_DataQuery.AddCriteria("Web_Link_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Web_Link_ID_IsNotNull()
		m_DataQuery.AddCriteria("Web_Link_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub


	''' <summary>
	''' Only blank or whitespace text is rejected; the value itself is passed on untrimmed, so " Y "
	''' is compared with its spaces.
	''' </summary>
	Public Sub SetWhere_Web_Item_YN_Equals(ByVal value As String)
		If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Web_Item_YN", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' The Contains, StartsWith, EndsWith and EqualsNoCase setters all pass True as the fifth
	''' argument to AddCriteria; the plain Equals setter omits it.
	''' </summary>
	Public Sub SetWhere_Web_Item_YN_Contains(ByVal value As String)
		If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Web_Item_YN", value, "String", GalriVik.DataqueryOps.Contains,True)
		End If
	End Sub

	Public Sub SetWhere_Web_Item_YN_StartsWith(ByVal value As String)
		If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Web_Item_YN", value, "String", GalriVik.DataqueryOps.StartsWith,True)
		End If
	End Sub

	Public Sub SetWhere_Web_Item_YN_EndsWith(ByVal value As String)
		If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Web_Item_YN", value, "String", GalriVik.DataqueryOps.EndsWith,True)
		End If
	End Sub

	''' <summary>
	''' This matches the Equals setter except for the trailing True, so both use the _Equals
	''' operator and differ only in that flag.
	''' </summary>
	Public Sub SetWhere_Web_Item_YN_EqualsNoCase(ByVal value As String)
		If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Web_Item_YN", value, "String", GalriVik.DataqueryOps._Equals,True)
		End If
	End Sub

	''' <summary>
	''' Picks the operator from a short code: "C" Contains, "E" or empty plain equality, "SW"
	''' StartsWith, "EW" EndsWith, "ENC" equality with the True flag. Any other code, such as "X",
	''' falls through every branch and adds nothing.
	''' </summary>
	Public Sub SetWhere_Web_Item_YN(ByVal value As String, ByVal QueryOption As String)
		If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Web_Item_YN", value, "String", GalriVik.DataqueryOps.Contains,True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Web_Item_YN", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Web_Item_YN", value, "String", GalriVik.DataqueryOps.StartsWith,True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Web_Item_YN", value, "String", GalriVik.DataqueryOps.EndsWith,True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Web_Item_YN", value, "String", GalriVik.DataqueryOps._Equals,True)
			End If
		End If
	End Sub

	''' <summary>
	''' An empty list adds no criterion.
	''' </summary>
	Public Sub SetWhere_Web_Item_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If (values.Count > 0) Then	
			Dim crit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			crit.colname = "Web_Item_YN"
			crit.op = GalriVik.DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	
	''' <summary>
	''' Called with no argument; String.Empty stands in the value position beside the "String"
	''' label.
	''' </summary>
	Public Sub SetWhere_Web_Item_YN_IsNull()
		m_DataQuery.AddCriteria("Web_Item_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Web_Item_YN_IsNotNull()
		m_DataQuery.AddCriteria("Web_Item_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub


	''' <summary>
	''' This column is labelled "String", not "Decimal", so there is no IsNumeric or zero check and
	''' the text matching setters apply; "007" is kept as text with its leading zeros.
	''' </summary>
	Public Sub SetWhere_Web_Inventory_Item_ID_Equals(ByVal value As String)
		If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Web_Inventory_Item_ID_Contains(ByVal value As String)
		If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", GalriVik.DataqueryOps.Contains,True)
		End If
	End Sub

	Public Sub SetWhere_Web_Inventory_Item_ID_StartsWith(ByVal value As String)
		If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", GalriVik.DataqueryOps.StartsWith,True)
		End If
	End Sub

	Public Sub SetWhere_Web_Inventory_Item_ID_EndsWith(ByVal value As String)
		If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", GalriVik.DataqueryOps.EndsWith,True)
		End If
	End Sub

	Public Sub SetWhere_Web_Inventory_Item_ID_EqualsNoCase(ByVal value As String)
		If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", GalriVik.DataqueryOps._Equals,True)
		End If
	End Sub

	''' <summary>
	''' Dispatches on the same codes as SetWhere_Web_Item_YN, so an unknown code adds nothing and an
	''' empty or Nothing code gives plain equality.
	''' </summary>
	Public Sub SetWhere_Web_Inventory_Item_ID(ByVal value As String, ByVal QueryOption As String)
		If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", GalriVik.DataqueryOps.Contains,True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", GalriVik.DataqueryOps.StartsWith,True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", GalriVik.DataqueryOps.EndsWith,True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", GalriVik.DataqueryOps._Equals,True)
			End If
		End If
	End Sub

	''' <summary>
	''' Values are given as text, matching the "String" label used by this column's other setters.
	''' </summary>
	Public Sub SetWhere_Web_Inventory_Item_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If (values.Count > 0) Then	
			Dim crit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			crit.colname = "Web_Inventory_Item_ID"
			crit.op = GalriVik.DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	
	Public Sub SetWhere_Web_Inventory_Item_ID_IsNull()
		m_DataQuery.AddCriteria("Web_Inventory_Item_ID", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Web_Inventory_Item_ID_IsNotNull()
		m_DataQuery.AddCriteria("Web_Inventory_Item_ID", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub


	''' <summary>
	''' Uses the same text pattern as Web_Item_YN: whitespace only input is skipped, and anything
	''' else is stored as given.
	''' </summary>
	Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
		If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
		If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains,True)
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
		If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith,True)
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
		If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith,True)
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
		If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals,True)
		End If
	End Sub

	''' <summary>
	''' Dispatches on the same codes as the other text columns; lowercase or padded codes such as "
	''' C" match no branch.
	''' </summary>
	Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
		If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains,True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith,True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith,True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals,True)
			End If
		End If
	End Sub

	''' <summary>
	''' An empty list adds no criterion.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If (values.Count > 0) Then	
			Dim crit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			crit.colname = "Activ_YN"
			crit.op = GalriVik.DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	
	Public Sub SetWhere_Activ_YN_IsNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Activ_YN_IsNotNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub


	''' <summary>
	''' Text that IsDate rejects adds nothing. Accepted text is converted with CDate and compared as
	''' a full DateTime, because no TruncDate is set on this path, unlike
	''' SetWhere_Creat_DT_DateTrunc.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' This overload always passes True for TruncDateField.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		SetWhere_Creat_DT_Range(StartValue,EndValue,true)
	End Sub

	''' <summary>
	''' Only StartValue decides whether anything is added: if it is blank, nothing is added, even
	''' when EndValue is a valid date.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String,TruncDateField as Boolean)
	    If (Not (StartValue Is Nothing)) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim())) Then
	        ' When both strings parse as dates, the result is one Between criterion. Each bound is
	        ' converted with CDate; the order of the bounds is not checked here.
	        If IsDate(StartValue) AndAlso IsDate(EndValue) Then

	            Dim critDT As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
	            critDT.colname = "Creat_DT"
	            critDT.value = CDate(StartValue)
	            critDT.Endvalue = CDate(EndValue)
	            critDT.op = GalriVik.DataqueryOps.Between
	            ' Truncation follows the caller's flag, which is True when the two-argument
	            ' overload is used.
	            critDT.TruncDate = TruncDateField

	        ElseIf IsDate(StartValue) Then
	            ' Reached when StartValue parses and EndValue does not, for example when EndValue
	            ' is empty or "abc". The range then collapses to an equality on the start date
	            ' alone.
	            Dim critDT As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
	            critDT.colname = "Creat_DT"
	            critDT.value = CDate(StartValue)
	            critDT.op = GalriVik.DataqueryOps._Equals
	            critDT.TruncDate = TruncDateField
	            ' This equality branch sets the "DateTime" type label; the Between branch above
	            ' does not set DataType.
	            critDT.DataType = "DateTime"
	        End If
	    End If
	End Sub


	''' <summary>
	''' Always sets TruncDate to True, where the Range overload lets the caller choose; invalid or
	''' blank text adds nothing.
	''' </summary>
	Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
	    If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
	        Dim crit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
	        crit.colname = "Creat_DT"
	        crit.value = CDate(value)
	        crit.op = GalriVik.DataqueryOps._Equals
	        crit.TruncDate = True
	        crit.DataType = "DateTime"
	    End If
	End Sub


	''' <summary>
	''' Takes a DateTime, a value type that can never be Nothing, so no validation is done and every
	''' call adds a criterion.
	''' </summary>
	Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As System.DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' Adds Creat_DT &lt; value on every call, with the "DateTime" label.
	''' </summary>
	Public Sub SetWhere_Creat_DT_LessThan(ByVal value As System.DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
	End Sub
	
	''' <summary>
	''' String.Empty fills the value position; the IsNull operator and the "DateTime" label describe
	''' the condition.
	''' </summary>
	Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
	End Sub


	''' <summary>
	''' Stores the untrimmed text; only input that is blank after Trim is skipped.
	''' </summary>
	Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
		If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Passes True as the trailing argument, like the other pattern matching setters.
	''' </summary>
	Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
		If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains,True)
		End If
	End Sub

	Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
		If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith,True)
		End If
	End Sub

	Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
		If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith,True)
		End If
	End Sub

	Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
		If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals,True)
		End If
	End Sub

	''' <summary>
	''' An unknown QueryOption adds no criterion; empty or Nothing gives plain equality without the
	''' True flag.
	''' </summary>
	Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
		If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains,True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith,True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith,True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals,True)
			End If
		End If
	End Sub

	''' <summary>
	''' An empty list adds nothing; a Nothing list throws at the Count check.
	''' </summary>
	Public Sub SetWhere_Creat_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If (values.Count > 0) Then	
			Dim crit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			crit.colname = "Creat_BY"
			crit.op = GalriVik.DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	
	Public Sub SetWhere_Creat_BY_IsNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Creat_BY_IsNotNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub


	''' <summary>
	''' Works like the Creat_BY setters but targets Mod_BY.
	''' </summary>
	Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
		If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
		If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains,True)
		End If
	End Sub

	Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
		If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith,True)
		End If
	End Sub

	Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
		If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith,True)
		End If
	End Sub

	''' <summary>
	''' Differs from SetWhere_Mod_BY_Equals only by the trailing True argument.
	''' </summary>
	Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
		If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals,True)
		End If
	End Sub

	''' <summary>
	''' Uses the same code table as the other text dispatchers: "C", "E"/empty, "SW", "EW", "ENC".
	''' </summary>
	Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
		If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains,True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith,True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith,True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals,True)
			End If
		End If
	End Sub

	''' <summary>
	''' Builds the IN criterion through NewQueryCriteria without a type label, like the other list
	''' setters.
	''' </summary>
	Public Sub SetWhere_Mod_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If (values.Count > 0) Then	
			Dim crit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			crit.colname = "Mod_BY"
			crit.op = GalriVik.DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub
	
	Public Sub SetWhere_Mod_BY_IsNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Mod_BY_IsNotNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub


	''' <summary>
	''' Compares the full converted DateTime without truncation; text that IsDate rejects adds
	''' nothing.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Delegates with truncation switched on.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		SetWhere_Mod_DT_Range(StartValue,EndValue,true)
	End Sub

	''' <summary>
	''' Follows the same rules as the Creat_DT range: a blank StartValue adds nothing, and an
	''' unparseable EndValue reduces the range to an equality on the start date.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String,TruncDateField as Boolean)
	    If (Not (StartValue Is Nothing)) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim())) Then
	        ' Both bounds must pass IsDate for the Between form to be used.
	        If IsDate(StartValue) AndAlso IsDate(EndValue) Then

	            Dim critDT As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
	            critDT.colname = "Mod_DT"
	            critDT.value = CDate(StartValue)
	            critDT.Endvalue = CDate(EndValue)
	            critDT.op = GalriVik.DataqueryOps.Between
	            critDT.TruncDate = TruncDateField

	        ElseIf IsDate(StartValue) Then
	            ' Reached when only StartValue is a date, producing equality on it with the
	            ' caller's truncation flag and the "DateTime" label.
	            Dim critDT As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
	            critDT.colname = "Mod_DT"
	            critDT.value = CDate(StartValue)
	            critDT.op = GalriVik.DataqueryOps._Equals
	            critDT.TruncDate = TruncDateField
	            critDT.DataType = "DateTime"
	        End If
	    End If
	End Sub


	''' <summary>
	''' Forces TruncDate to True, the same as SetWhere_Creat_DT_DateTrunc.
	''' </summary>
	Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
	    If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
	        Dim crit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
	        crit.colname = "Mod_DT"
	        crit.value = CDate(value)
	        crit.op = GalriVik.DataqueryOps._Equals
	        crit.TruncDate = True
	        crit.DataType = "DateTime"
	    End If
	End Sub


	''' <summary>
	''' Every call adds Mod_DT &gt; value; a DateTime argument needs no parsing or null check.
	''' </summary>
	Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As System.DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' Every call adds Mod_DT &lt; value; calling both GreaterThan and LessThan adds two separate
	''' criteria, not one Between criterion.
	''' </summary>
	Public Sub SetWhere_Mod_DT_LessThan(ByVal value As System.DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
	End Sub
	
	Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Takes no input and adds the IsNotNull condition on Mod_DT with the "DateTime" label.
	''' </summary>
	Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region

End Class 'V_WebItemsLiteQueryHelper
