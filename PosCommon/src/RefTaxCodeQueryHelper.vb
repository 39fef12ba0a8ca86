''' <summary>
''' Builds filter criteria for a query over tax-code reference rows, with one public method per
''' column and comparison, each adding a criterion to the query object held by the base class
''' (m_DataQuery, also reached as DataQuery). Callers invoke any number of SetWhere methods before
''' the query runs; every call that passes its checks adds one more criterion, and nothing here
''' removes or replaces earlier ones. Text input that is Nothing, empty or only whitespace is
''' silently ignored rather than turned into a filter, and text that fails IsNumeric or IsDate is
''' dropped the same way. Most methods call AddCriteria with a column name, value, type label and
''' operator, while list, range and truncated-date filters instead fill in the object returned by
''' NewQueryCriteria.
''' </summary>
Public Class RefTaxCodeQueryHelper
	Inherits GalriVik.BaseQueryHelper


	''' <summary>
	''' Blank input adds no criterion, nor does a non-numeric string or any value equal to zero. For
	''' example "12" passes both checks and is stored as the Decimal 12, while "abc", "0" and "0.00"
	''' leave the query unchanged.
	''' </summary>
	Public Sub SetWhere_Tax_Code_ID_Equals(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		ElseIf IsNumeric(value) Then
			' Comparing the String with the Integer 0 converts the text to a number, so this test
			' is reached only after IsNumeric has accepted the text.
			If value = 0 Then Return
			' CDec turns the checked text into a Decimal, so the criterion's value matches its
			' "Decimal" type label.
			m_DataQuery.AddCriteria("Tax_Code_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Unlike the Equals filter, zero is accepted here, and the raw text rather than a converted
	''' Decimal is passed on with the "Decimal" label.
	''' </summary>
	Public Sub SetWhere_Tax_Code_ID_GreaterThan(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		ElseIf IsNumeric(value) Then
			m_DataQuery.AddCriteria("Tax_Code_ID", value, "Decimal", GalriVik.DataqueryOps.GREATERTHAN)
		End If
	End Sub

	''' <summary>
	''' Passing Nothing throws at values.Count, while an empty list adds no criterion and leaves the
	''' column unfiltered. Otherwise the criterion is filled in on the object NewQueryCriteria
	''' returns, with no AddCriteria call, and StaticInValues supplies the set for the IN
	''' comparison.
	''' </summary>
	Public Sub SetWhere_Tax_Code_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			c.colname = "Tax_Code_ID"
			c.op = GalriVik.DataqueryOps.InQuery
			c.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' A null test has no operand, so String.Empty is passed as the value, while the "Decimal"
	''' label matches the other Tax_Code_ID filters.
	''' </summary>
	Public Sub SetWhere_Tax_Code_ID_IsNull()
		m_DataQuery.AddCriteria("Tax_Code_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNULL)
	End Sub

	Public Sub SetWhere_Tax_Code_ID_IsNotNull()
		m_DataQuery.AddCriteria("Tax_Code_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Trim is used only to detect blank input; the value itself is passed untrimmed. This exact
	''' match omits the trailing True argument that the Contains, StartsWith, EndsWith and
	''' EqualsNoCase variants pass.
	''' </summary>
	Public Sub SetWhere_Ref_Tax_CD_Equals(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		Else
			m_DataQuery.AddCriteria("Ref_Tax_CD", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' The pattern operators all pass True as the fifth AddCriteria argument, the same flag that
	''' separates EqualsNoCase from Equals.
	''' </summary>
	Public Sub SetWhere_Ref_Tax_CD_Contains(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		Else
			m_DataQuery.AddCriteria("Ref_Tax_CD", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
		End If
	End Sub

	Public Sub SetWhere_Ref_Tax_CD_StartsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		Else
			m_DataQuery.AddCriteria("Ref_Tax_CD", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
		End If
	End Sub

	Public Sub SetWhere_Ref_Tax_CD_EndsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		Else
			m_DataQuery.AddCriteria("Ref_Tax_CD", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
		End If
	End Sub

	''' <summary>
	''' Differs from SetWhere_Ref_Tax_CD_Equals only by the trailing True argument.
	''' </summary>
	Public Sub SetWhere_Ref_Tax_CD_EqualsNoCase(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		Else
			m_DataQuery.AddCriteria("Ref_Tax_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Chooses the comparison from a short option code: "C" contains, "E" exact, "SW" starts with,
	''' "EW" ends with, "ENC" equals with the trailing True flag. An empty option, or Nothing, which
	''' VB string equality treats as equal to String.Empty, reaches the "E" branch first. Any other
	''' code adds nothing and raises no error.
	''' </summary>
	Public Sub SetWhere_Ref_Tax_CD(value As String, QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		Else
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Ref_Tax_CD", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Ref_Tax_CD", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Ref_Tax_CD", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Ref_Tax_CD", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Ref_Tax_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Same shape as the Tax_Code_ID list filter: Nothing throws at Count, an empty list adds
	''' nothing, and the values are attached to a criterion obtained from NewQueryCriteria.
	''' </summary>
	Public Sub SetWhere_Ref_Tax_CD_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			c.colname = "Ref_Tax_CD"
			c.op = GalriVik.DataqueryOps.InQuery
			c.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' As with the other null tests, String.Empty goes in the value slot and only the operator
	''' matters.
	''' </summary>
	Public Sub SetWhere_Ref_Tax_CD_IsNull()
		m_DataQuery.AddCriteria("Ref_Tax_CD", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)
	End Sub

	Public Sub SetWhere_Ref_Tax_CD_IsNotNull()
		m_DataQuery.AddCriteria("Ref_Tax_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Code_Name_TX gets the same set of text filters as Ref_Tax_CD: blank input is ignored and the
	''' untrimmed value is passed on.
	''' </summary>
	Public Sub SetWhere_Code_Name_TX_Equals(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		Else
			m_DataQuery.AddCriteria("Code_Name_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Code_Name_TX_Contains(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		Else
			m_DataQuery.AddCriteria("Code_Name_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
		End If
	End Sub

	Public Sub SetWhere_Code_Name_TX_StartsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		Else
			m_DataQuery.AddCriteria("Code_Name_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
		End If
	End Sub

	Public Sub SetWhere_Code_Name_TX_EndsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		Else
			m_DataQuery.AddCriteria("Code_Name_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
		End If
	End Sub

	Public Sub SetWhere_Code_Name_TX_EqualsNoCase(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		Else
			m_DataQuery.AddCriteria("Code_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' A mistyped QueryOption falls through every branch and leaves Code_Name_TX unfiltered, and
	''' the caller gets no signal.
	''' </summary>
	Public Sub SetWhere_Code_Name_TX(value As String, QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		Else
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Code_Name_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Code_Name_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Code_Name_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Code_Name_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Code_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' A Nothing list raises an exception at Count; an empty list leaves the column unfiltered
	''' rather than matching no rows.
	''' </summary>
	Public Sub SetWhere_Code_Name_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			c.colname = "Code_Name_TX"
			c.op = GalriVik.DataqueryOps.InQuery
			c.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Code_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Code_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)
	End Sub

	Public Sub SetWhere_Code_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Code_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Code_Description_TX repeats the text-filter set; only Equals, and the "E" or empty option,
	''' omit the trailing True flag.
	''' </summary>
	Public Sub SetWhere_Code_Description_TX_Equals(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		Else
			m_DataQuery.AddCriteria("Code_Description_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Code_Description_TX_Contains(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		Else
			m_DataQuery.AddCriteria("Code_Description_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
		End If
	End Sub

	Public Sub SetWhere_Code_Description_TX_StartsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		Else
			m_DataQuery.AddCriteria("Code_Description_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
		End If
	End Sub

	Public Sub SetWhere_Code_Description_TX_EndsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		Else
			m_DataQuery.AddCriteria("Code_Description_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
		End If
	End Sub

	Public Sub SetWhere_Code_Description_TX_EqualsNoCase(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		Else
			m_DataQuery.AddCriteria("Code_Description_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Same option codes as the other text columns; a blank value is rejected before the code is
	''' examined, so the option alone never adds a criterion.
	''' </summary>
	Public Sub SetWhere_Code_Description_TX(value As String, QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		Else
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Code_Description_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Code_Description_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Code_Description_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Code_Description_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Code_Description_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Each non-empty call sets up its own IN criterion on Code_Description_TX; a second call does
	''' not merge with the first list.
	''' </summary>
	Public Sub SetWhere_Code_Description_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			c.colname = "Code_Description_TX"
			c.op = GalriVik.DataqueryOps.InQuery
			c.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Code_Description_TX_IsNull()
		m_DataQuery.AddCriteria("Code_Description_TX", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)
	End Sub

	Public Sub SetWhere_Code_Description_TX_IsNotNull()
		m_DataQuery.AddCriteria("Code_Description_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' IsDate and CDate parse the text by the current culture's date format, so the same string can
	''' name different days on differently configured machines; unparseable text adds nothing.
	''' Unlike SetWhere_Creat_DT_DateTrunc, this sets no TruncDate flag.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Equals(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		ElseIf IsDate(value) Then
			m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Defaults TruncDateField to True, so the two-argument form always asks for truncated
	''' comparison.
	''' </summary>
	Public Overloads Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
		Call SetWhere_Creat_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' A blank start adds nothing, even when EndValue is a valid date. If both values parse, a
	''' BETWEEN criterion holds start and end in the order given. If only the start parses, with
	''' EndValue blank, Nothing or unparseable, the filter becomes an equality on the start.
	''' </summary>
	Public Overloads Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
		If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
		ElseIf IsDate(StartValue) AndAlso IsDate(EndValue) Then 'Range
			With m_DataQuery.NewQueryCriteria
				.colname = "Creat_DT"
				.value = CDate(StartValue)
				.Endvalue = CDate(EndValue)
				.op = GalriVik.DataqueryOps.BETWEEN
				' Passes the caller's choice through; the two-argument overload supplies True.
				.TruncDate = TruncDateField
			End With
		ElseIf IsDate(StartValue) Then ' =StartValue
			With m_DataQuery.NewQueryCriteria
				.colname = "Creat_DT"
				.value = CDate(StartValue)
				.op = GalriVik.DataqueryOps._Equals
				.TruncDate = TruncDateField
				' This branch sets the "DateTime" label on the criterion, which the BETWEEN branch
				' above leaves unset.
				.DataType = "DateTime"
			End With
		End If
	End Sub

	''' <summary>
	''' Equivalent to the range method given only a valid start with truncation on: an equality on
	''' the parsed date with TruncDate True.
	''' </summary>
	Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		ElseIf IsDate(value) Then
			With m_DataQuery.NewQueryCriteria
				.colname = "Creat_DT"
				.value = CDate(value)
				.op = GalriVik.DataqueryOps._Equals
				.TruncDate = True
				.DataType = "DateTime"
			End With
		End If
	End Sub


	''' <summary>
	''' Takes a Date instead of text, so there is no parsing or blank check, and every call adds a
	''' criterion, even for a Date left at its default value.
	''' </summary>
	Public Sub SetWhere_Creat_DT_GreaterThan(value As Date)
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GREATERTHAN)
	End Sub

	''' <summary>
	''' Used together with the GreaterThan call this gives two separate criteria on Creat_DT,
	''' without the TruncDate option of the Range methods.
	''' </summary>
	Public Sub SetWhere_Creat_DT_LessThan(value As Date)
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LESSTHAN)
	End Sub

	''' <summary>
	''' No date is parsed; String.Empty fills the value under the "DateTime" label.
	''' </summary>
	Public Sub SetWhere_Creat_DT_IsNull()
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.ISNULL)
	End Sub

	Public Sub SetWhere_Creat_DT_IsNotNull()
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Creat_BY is treated as free text with the same filter set as the other string columns.
	''' </summary>
	Public Sub SetWhere_Creat_BY_Equals(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		Else
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Creat_BY_Contains(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		Else
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
		End If
	End Sub

	Public Sub SetWhere_Creat_BY_StartsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		Else
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
		End If
	End Sub

	Public Sub SetWhere_Creat_BY_EndsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		Else
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
		End If
	End Sub

	Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		Else
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Same dispatch as the other text columns: "C", "E" or empty, "SW", "EW", "ENC"; anything else
	''' adds nothing.
	''' </summary>
	Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		Else
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' The IN criterion here sets no type label, unlike the AddCriteria calls for Creat_BY.
	''' </summary>
	Public Sub SetWhere_Creat_BY_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			c.colname = "Creat_BY"
			c.op = GalriVik.DataqueryOps.InQuery
			c.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Creat_BY_IsNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)
	End Sub

	Public Sub SetWhere_Creat_BY_IsNotNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Mirrors SetWhere_Creat_DT_Equals for Mod_DT, with the same culture-dependent parsing and no
	''' truncation flag.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Equals(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		ElseIf IsDate(value) Then
			m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
		End If
	End Sub

	Public Overloads Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
		Call SetWhere_Mod_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' Same three outcomes as the Creat_DT range: blank start gives nothing, two parseable dates
	''' give BETWEEN, and a parseable start alone gives an equality carrying TruncDateField.
	''' </summary>
	Public Overloads Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
		If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
		ElseIf IsDate(StartValue) AndAlso IsDate(EndValue) Then 'Range
			With m_DataQuery.NewQueryCriteria
				.colname = "Mod_DT"
				.value = CDate(StartValue)
				.Endvalue = CDate(EndValue)
				.op = GalriVik.DataqueryOps.BETWEEN
				.TruncDate = TruncDateField
			End With
		ElseIf IsDate(StartValue) Then ' =StartValue
			With m_DataQuery.NewQueryCriteria
				.colname = "Mod_DT"
				.value = CDate(StartValue)
				.op = GalriVik.DataqueryOps._Equals
				.TruncDate = TruncDateField
				.DataType = "DateTime"
			End With
		End If
	End Sub

	''' <summary>
	''' Always truncates, unlike SetWhere_Mod_DT_Equals, and sets the "DateTime" label on the
	''' criterion itself.
	''' </summary>
	Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		ElseIf IsDate(value) Then
			With m_DataQuery.NewQueryCriteria
				.colname = "Mod_DT"
				.value = CDate(value)
				.op = GalriVik.DataqueryOps._Equals
				.TruncDate = True
				.DataType = "DateTime"
			End With
		End If
	End Sub


	''' <summary>
	''' No validation happens, since the Date parameter cannot be blank or unparseable; each call
	''' adds one criterion.
	''' </summary>
	Public Sub SetWhere_Mod_DT_GreaterThan(value As Date)
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GREATERTHAN)
	End Sub

	Public Sub SetWhere_Mod_DT_LessThan(value As Date)
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LESSTHAN)
	End Sub

	''' <summary>
	''' Shares the Decimal and String null tests' convention of an empty value with only the
	''' operator deciding.
	''' </summary>
	Public Sub SetWhere_Mod_DT_IsNull()
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.ISNULL)
	End Sub

	Public Sub SetWhere_Mod_DT_IsNotNull()
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Mod_BY repeats the text-filter set; the value is checked only for being blank, not for
	''' length or content.
	''' </summary>
	Public Sub SetWhere_Mod_BY_Equals(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		Else
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Mod_BY_Contains(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		Else
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
		End If
	End Sub

	Public Sub SetWhere_Mod_BY_StartsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		Else
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
		End If
	End Sub

	Public Sub SetWhere_Mod_BY_EndsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		Else
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
		End If
	End Sub

	Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		Else
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' The option code is compared exactly as written; no trimming or normalisation is applied
	''' before the branches.
	''' </summary>
	Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		Else
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' StaticInValues receives the caller's list itself, and the method does not check it for
	''' duplicates or blanks.
	''' </summary>
	Public Sub SetWhere_Mod_BY_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			c.colname = "Mod_BY"
			c.op = GalriVik.DataqueryOps.InQuery
			c.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Mod_BY_IsNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)
	End Sub

	Public Sub SetWhere_Mod_BY_IsNotNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Activ_YN gets the full text-filter set, and any non-blank string is accepted as the value.
	''' </summary>
	Public Sub SetWhere_Activ_YN_Equals(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		Else
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_Contains(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		Else
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_StartsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		Else
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_EndsWith(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		Else
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		Else
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' With an empty QueryOption, a non-blank value becomes an exact match without the trailing
	''' True flag.
	''' </summary>
	Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
		Else
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' A list with entries yields one IN criterion on Activ_YN; an empty list leaves the column
	''' unfiltered.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			c.colname = "Activ_YN"
			c.op = GalriVik.DataqueryOps.InQuery
			c.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' String.Empty is passed as the value, and the ISNULL operator alone determines the test.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IsNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)
	End Sub

	Public Sub SetWhere_Activ_YN_IsNotNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

End Class
