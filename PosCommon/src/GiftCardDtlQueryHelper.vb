' Builds the filter conditions and default sort for a query over gift card detail rows by adding
' typed conditions to the inherited m_DataQuery object. Each public method targets one column. It
' either calls m_DataQuery.AddCriteria with a column name, value, type tag and operator, or takes
' a criteria object from NewQueryCriteria and fills in its fields directly. Numeric, date and text
' columns each get their own family of methods with the same column-specific input checks. Input
' that fails a check adds nothing rather than raising an error, so callers can pass raw form
' fields and let blank ones drop out.
Imports GalriVik

Public Class GiftCardDtlQueryHelper
    Inherits GalriVik.BaseQueryHelper
    ''' <summary>
    ''' OrderBy is inherited and set here to the transaction date column, so every new helper sorts
    ''' on Trans_DT unless OrderBy is reassigned after construction.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        OrderBy = "Trans_DT"
    End Sub
	''' <summary>
	''' Adds an exact-match condition only for a non-blank, numeric, non-zero string, so zero works
	''' as "no filter". The text is converted with CDec before it is passed, so "42" becomes the
	''' Decimal 42. The inputs "0", "0.00", "   ", Nothing and "abc" all add nothing. A numeric
	''' string outside the Decimal range, such as "1e30", passes both checks but makes CDec throw.
	''' </summary>
	Public Sub SetWhere_Gift_Card_Dtl_ID_Equals(value As String)
		' AndAlso stops evaluation at the Nothing test, so value.Trim never runs on Nothing. The
		' trim is used only for the blank test; the untrimmed string is what goes on to IsNumeric
		' and CDec.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			' CDbl is used only for the zero comparison. AndAlso keeps it from running on
			' non-numeric text, where CDbl would throw InvalidCastException.
			If IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
				m_DataQuery.AddCriteria("Gift_Card_Dtl_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' Unlike the Equals method, this accepts zero, so "0" still adds a condition. The original
	''' string, not a converted Decimal, is handed to AddCriteria together with the "Decimal" type
	''' tag.
	''' </summary>
	Public Sub SetWhere_Gift_Card_Dtl_ID_GreaterThan(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Gift_Card_Dtl_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	''' <summary>
	''' An empty list adds nothing. A Nothing list is not guarded, so values.Count throws
	''' NullReferenceException. The criterion comes from DataQuery.NewQueryCriteria rather than
	''' m_DataQuery and is filled in place with the column, the operator and the caller's list. No
	''' AddCriteria call is made and no DataType is set. The entries stay strings and are not
	''' checked for being numeric.
	''' </summary>
	Public Sub SetWhere_Gift_Card_Dtl_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			qc.colname = "Gift_Card_Dtl_ID"
			qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' Takes no input, so it always adds the condition. String.Empty only fills the value argument
	''' of AddCriteria.
	''' </summary>
	Public Sub SetWhere_Gift_Card_Dtl_ID_IsNull()
		m_DataQuery.AddCriteria("Gift_Card_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Gift_Card_Dtl_ID_IsNotNull()
		m_DataQuery.AddCriteria("Gift_Card_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Same guards as the detail ID: "7" adds Gift_Card_ID equal to 7, while "0" or "-0" is treated
	''' as absent because CDbl returns 0 for both.
	''' </summary>
	Public Sub SetWhere_Gift_Card_ID_Equals(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			If IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
				m_DataQuery.AddCriteria("Gift_Card_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' IsNumeric is the only content check, so negatives such as "-5" and fractions such as "2.5"
	''' reach AddCriteria as their original text.
	''' </summary>
	Public Sub SetWhere_Gift_Card_ID_GreaterThan(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Gift_Card_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	''' <summary>
	''' Built the same way as the detail ID list; duplicate entries are assigned along with the
	''' rest, untouched.
	''' </summary>
	Public Sub SetWhere_Gift_Card_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			qc.colname = "Gift_Card_ID"
			qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Gift_Card_ID_IsNull()
		m_DataQuery.AddCriteria("Gift_Card_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Gift_Card_ID_IsNotNull()
		m_DataQuery.AddCriteria("Gift_Card_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Parses the text with CDate and passes the resulting Date through AddCriteria. This path
	''' never sets TruncDate itself, unlike DateTrunc and Range. A string that IsDate rejects adds
	''' nothing.
	''' </summary>
	Public Sub SetWhere_Trans_DT_Equals(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			If IsDate(value) Then
				m_DataQuery.AddCriteria("Trans_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' Forwards with TruncDateField set to True, so ranges built through this overload request
	''' truncation by default.
	''' </summary>
	Public Sub SetWhere_Trans_DT_Range(StartValue As String, EndValue As String)
		SetWhere_Trans_DT_Range(StartValue, EndValue, True)
	End Sub
	''' <summary>
	''' Only the start must be non-blank, and the result depends on which inputs parse. If both
	''' parse, a Between criterion is added with value set to the start and Endvalue to the end. If
	''' only the start parses (the end is blank, Nothing or text such as "open"), a single equals
	''' criterion is added with the same truncation flag. If the start does not parse, nothing is
	''' added even when the end is valid. Start and end are not compared, so a reversed pair is
	''' passed on as given.
	''' </summary>
	Public Sub SetWhere_Trans_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
		If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim)
			' IsDate(Nothing) returns False, so a missing end falls to the equals branch instead
			' of throwing.
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				' The criteria object is filled in place after NewQueryCriteria returns it. This
				' branch leaves DataType unset, while the equals branch below sets it to
				' "DateTime".
				Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
				qc.colname = "Trans_DT"
				qc.value = CDate(StartValue)
				qc.Endvalue = CDate(EndValue)
				qc.op = GalriVik.DataqueryOps.Between	' between
				qc.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
				Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
				qc.colname = "Trans_DT"
				qc.value = CDate(StartValue)
				qc.op = GalriVik.DataqueryOps._Equals
				qc.TruncDate = TruncDateField
				qc.DataType = "DateTime"
			End If
		End If
	End Sub
	''' <summary>
	''' Always sets TruncDate to True. It therefore sets the same fields as the three-argument Range
	''' called with a valid start, an unparseable end and TruncDateField True: one equals criterion
	''' with DataType "DateTime".
	''' </summary>
	Public Sub SetWhere_Trans_DT_DateTrunc(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			If IsDate(value) Then
				Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
				qc.colname = "Trans_DT"
				qc.value = CDate(value)
				qc.op = GalriVik.DataqueryOps._Equals
				qc.TruncDate = True
				qc.DataType = "DateTime"
			End If
		End If
	End Sub
	''' <summary>
	''' Takes a Date rather than a string, so there is no parsing or blank check. Date is a value
	''' type, so a caller passing Nothing sends Date.MinValue and a condition is still added.
	''' </summary>
	Public Sub SetWhere_Trans_DT_GreaterThan(value As Date)
		m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub
	''' <summary>
	''' Same shape as GreaterThan with the opposite operator. Nothing checks this value against a
	''' lower bound set by another call.
	''' </summary>
	Public Sub SetWhere_Trans_DT_LessThan(value As Date)
		m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
	End Sub
	Public Sub SetWhere_Trans_DT_IsNull()
		m_DataQuery.AddCriteria("Trans_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Trans_DT_IsNotNull()
		m_DataQuery.AddCriteria("Trans_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' A "0" request adds nothing here, so zero cannot be told apart from no filter. Rows with no
	''' payment ID are reached through IsNull instead.
	''' </summary>
	Public Sub SetWhere_Pymt_ID_Equals(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			If IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
				m_DataQuery.AddCriteria("Pymt_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' Zero and negative numbers pass; the string goes to AddCriteria unconverted.
	''' </summary>
	Public Sub SetWhere_Pymt_ID_GreaterThan(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Pymt_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	''' <summary>
	''' The list is not checked for numeric entries; an empty list skips everything.
	''' </summary>
	Public Sub SetWhere_Pymt_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			qc.colname = "Pymt_ID"
			qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Pymt_ID_IsNull()
		m_DataQuery.AddCriteria("Pymt_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Pymt_ID_IsNotNull()
		m_DataQuery.AddCriteria("Pymt_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Decimal keeps fractions exactly, so "12.50" becomes 12.5. A zero amount cannot be searched
	''' through this method because "0.00" fails the zero test.
	''' </summary>
	Public Sub SetWhere_Amnt_NR_Equals(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			If IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
				m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' Here "0" and "12.50" both pass IsNumeric and reach AddCriteria as the text itself, so a zero
	''' lower bound is possible only through this method.
	''' </summary>
	Public Sub SetWhere_Amnt_NR_GreaterThan(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	''' <summary>
	''' Entries such as "12.5" are not converted to Decimal or validated before being assigned to
	''' StaticInValues.
	''' </summary>
	Public Sub SetWhere_Amnt_NR_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			qc.colname = "Amnt_NR"
			qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Amnt_NR_IsNull()
		m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Amnt_NR_IsNotNull()
		m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Same numeric rules as the other ID columns: "3" adds Reg_No_NR equal to 3, while "0" adds
	''' nothing.
	''' </summary>
	Public Sub SetWhere_Reg_No_NR_Equals(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			If IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
				m_DataQuery.AddCriteria("Reg_No_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' Accepts any numeric text, including "0", without conversion.
	''' </summary>
	Public Sub SetWhere_Reg_No_NR_GreaterThan(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Reg_No_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	''' <summary>
	''' An empty list is skipped; a Nothing list throws at values.Count.
	''' </summary>
	Public Sub SetWhere_Reg_No_NR_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			qc.colname = "Reg_No_NR"
			qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Reg_No_NR_IsNull()
		m_DataQuery.AddCriteria("Reg_No_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Reg_No_NR_IsNotNull()
		m_DataQuery.AddCriteria("Reg_No_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Text columns have no content check beyond being non-blank, and the value is passed
	''' untrimmed, so " gift " keeps its spaces. This form omits the trailing True argument that the
	''' NoCase, Contains, StartsWith and EndsWith forms pass.
	''' </summary>
	Public Sub SetWhere_Desc_TX_Equals(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Passes True as the fifth AddCriteria argument, as the StartsWith, EndsWith and EqualsNoCase
	''' forms also do.
	''' </summary>
	Public Sub SetWhere_Desc_TX_Contains(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Desc_TX_StartsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Desc_TX_EndsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' Differs from Equals only in the trailing True argument.
	''' </summary>
	Public Sub SetWhere_Desc_TX_EqualsNoCase(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Dispatches on QueryOption: "C" gives contains, "E" plain equals, "SW" starts with, "EW" ends
	''' with, and "ENC" equals with the trailing True. Each code is matched with an exact string
	''' comparison, and an unrecognised code adds nothing. A blank value adds nothing whatever the
	''' option is.
	''' </summary>
	Public Sub SetWhere_Desc_TX(value As String, QueryOption As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' Text entries are assigned as given; an empty-string entry is not filtered out of the list.
	''' </summary>
	Public Sub SetWhere_Desc_TX_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			qc.colname = "Desc_TX"
			qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Desc_TX_IsNull()
		m_DataQuery.AddCriteria("Desc_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Desc_TX_IsNotNull()
		m_DataQuery.AddCriteria("Desc_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' "1001" adds Sale_ID equal to 1001; "0" and non-numeric text add nothing.
	''' </summary>
	Public Sub SetWhere_Sale_ID_Equals(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			If IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
				m_DataQuery.AddCriteria("Sale_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' The raw string is forwarded, so "0" here means greater than zero rather than no filter.
	''' </summary>
	Public Sub SetWhere_Sale_ID_GreaterThan(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Sale_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	''' <summary>
	''' Same construction as the other IN lists; no Decimal conversion of entries.
	''' </summary>
	Public Sub SetWhere_Sale_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			qc.colname = "Sale_ID"
			qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Sale_ID_IsNull()
		m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Sale_ID_IsNotNull()
		m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Same text rules as Desc_TX. Any non-blank string is accepted, so "Y", "N" or longer text all
	''' reach AddCriteria with no length or value check.
	''' </summary>
	Public Sub SetWhere_Auth_YN_Equals(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			m_DataQuery.AddCriteria("Auth_YN", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Auth_YN_Contains(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			m_DataQuery.AddCriteria("Auth_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Auth_YN_StartsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			m_DataQuery.AddCriteria("Auth_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Auth_YN_EndsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			m_DataQuery.AddCriteria("Auth_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Auth_YN_EqualsNoCase(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			m_DataQuery.AddCriteria("Auth_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Uses the same option codes as SetWhere_Desc_TX. For example, "E" with "Y" and "SW" with "Y"
	''' differ only in operator, because the value is passed unchanged to both.
	''' </summary>
	Public Sub SetWhere_Auth_YN(value As String, QueryOption As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Auth_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Auth_YN", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Auth_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Auth_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Auth_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' Entries such as "Y" and "N" are assigned as given, with no check that they are single
	''' characters.
	''' </summary>
	Public Sub SetWhere_Auth_YN_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			qc.colname = "Auth_YN"
			qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Auth_YN_IsNull()
		m_DataQuery.AddCriteria("Auth_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Auth_YN_IsNotNull()
		m_DataQuery.AddCriteria("Auth_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Same as the Trans_DT equals form: the parsed Date goes through AddCriteria with no
	''' truncation set here.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Equals(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			If IsDate(value) Then
				m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub
	Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
		SetWhere_Creat_DT_Range(StartValue, EndValue, True)
	End Sub
	''' <summary>
	''' Same branching as the Trans_DT range. An unparseable start adds nothing; a valid start with
	''' an end of "open" adds an equals criterion; two valid dates add a Between criterion with
	''' TruncDate copied from the flag.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
		If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim)
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
				qc.colname = "Creat_DT"
				qc.value = CDate(StartValue)
				qc.Endvalue = CDate(EndValue)
				qc.op = GalriVik.DataqueryOps.Between	' between
				qc.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
				Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
				qc.colname = "Creat_DT"
				qc.value = CDate(StartValue)
				qc.op = GalriVik.DataqueryOps._Equals
				qc.TruncDate = TruncDateField
				qc.DataType = "DateTime"
			End If
		End If
	End Sub
	''' <summary>
	''' Always truncates, like the Trans_DT version, and sets DataType to "DateTime".
	''' </summary>
	Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			If IsDate(value) Then
				Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
				qc.colname = "Creat_DT"
				qc.value = CDate(value)
				qc.op = GalriVik.DataqueryOps._Equals
				qc.TruncDate = True
				qc.DataType = "DateTime"
			End If
		End If
	End Sub
	''' <summary>
	''' No guard on the Date argument; Date.MinValue from a Nothing argument still adds a condition.
	''' </summary>
	Public Sub SetWhere_Creat_DT_GreaterThan(value As Date)
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub
	Public Sub SetWhere_Creat_DT_LessThan(value As Date)
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
	End Sub
	Public Sub SetWhere_Creat_DT_IsNull()
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Creat_DT_IsNotNull()
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' A non-blank string is passed untrimmed with no other check.
	''' </summary>
	Public Sub SetWhere_Creat_BY_Equals(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Creat_BY_Contains(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Creat_BY_StartsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Creat_BY_EndsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' An empty or Nothing option gives the plain equals through the "E" branch; an unrecognised
	''' code adds nothing.
	''' </summary>
	Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' Empty lists add nothing; Nothing throws at values.Count.
	''' </summary>
	Public Sub SetWhere_Creat_BY_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			qc.colname = "Creat_BY"
			qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Creat_BY_IsNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Creat_BY_IsNotNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' An unparseable date adds nothing; otherwise the CDate result is passed with the "DateTime"
	''' type tag.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Equals(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			If IsDate(value) Then
				m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub
	Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
		SetWhere_Mod_DT_Range(StartValue, EndValue, True)
	End Sub
	''' <summary>
	''' A valid start with an invalid end degrades to an equals criterion rather than an open-ended
	''' range.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
		If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim)
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
				qc.colname = "Mod_DT"
				qc.value = CDate(StartValue)
				qc.Endvalue = CDate(EndValue)
				qc.op = GalriVik.DataqueryOps.Between	' between
				qc.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
				Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
				qc.colname = "Mod_DT"
				qc.value = CDate(StartValue)
				qc.op = GalriVik.DataqueryOps._Equals
				qc.TruncDate = TruncDateField
				qc.DataType = "DateTime"
			End If
		End If
	End Sub
	''' <summary>
	''' Truncation is always requested, regardless of any earlier Range call.
	''' </summary>
	Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			If IsDate(value) Then
				Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
				qc.colname = "Mod_DT"
				qc.value = CDate(value)
				qc.op = GalriVik.DataqueryOps._Equals
				qc.TruncDate = True
				qc.DataType = "DateTime"
			End If
		End If
	End Sub
	''' <summary>
	''' Takes a Date directly, so there is no parsing step and no blank check.
	''' </summary>
	Public Sub SetWhere_Mod_DT_GreaterThan(value As Date)
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub
	Public Sub SetWhere_Mod_DT_LessThan(value As Date)
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
	End Sub
	Public Sub SetWhere_Mod_DT_IsNull()
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Mod_DT_IsNotNull()
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Same text rules as Creat_BY: non-blank, untrimmed, no format check.
	''' </summary>
	Public Sub SetWhere_Mod_BY_Equals(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Mod_BY_Contains(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Mod_BY_StartsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Mod_BY_EndsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Same dispatch as the other text columns: blank option means plain equals, and an unknown
	''' code adds nothing.
	''' </summary>
	Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' The caller's list is assigned to StaticInValues without copying in this method.
	''' </summary>
	Public Sub SetWhere_Mod_BY_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			qc.colname = "Mod_BY"
			qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Mod_BY_IsNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Mod_BY_IsNotNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Any non-blank text is accepted, not only single-letter flags.
	''' </summary>
	Public Sub SetWhere_Activ_YN_Equals(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Activ_YN_Contains(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Activ_YN_StartsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Activ_YN_EndsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Same option codes and the same empty-option handling as SetWhere_Desc_TX.
	''' </summary>
	Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' Entries are not trimmed or checked; an empty list adds nothing.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			qc.colname = "Activ_YN"
			qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Activ_YN_IsNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Activ_YN_IsNotNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Same numeric guards as the other ID columns: "15" adds Web_Link_ID equal to 15, while "0"
	''' adds nothing.
	''' </summary>
	Public Sub SetWhere_Web_Link_ID_Equals(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			If IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
				m_DataQuery.AddCriteria("Web_Link_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' The raw numeric string, including "0", is forwarded with the "Decimal" type tag.
	''' </summary>
	Public Sub SetWhere_Web_Link_ID_GreaterThan(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Web_Link_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	''' <summary>
	''' Same in-place construction through DataQuery.NewQueryCriteria with no DataType set.
	''' </summary>
	Public Sub SetWhere_Web_Link_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			qc.colname = "Web_Link_ID"
			qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Web_Link_ID_IsNull()
		m_DataQuery.AddCriteria("Web_Link_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Web_Link_ID_IsNotNull()
		m_DataQuery.AddCriteria("Web_Link_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Zero and non-numeric input add nothing; a valid value is converted with CDec before it is
	''' passed.
	''' </summary>
	Public Sub SetWhere_GiftCardWebLinkID_Equals(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			If IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
				m_DataQuery.AddCriteria("GiftCardWebLinkID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' Passes numeric text unconverted, so "-1" and "0" are accepted here.
	''' </summary>
	Public Sub SetWhere_GiftCardWebLinkID_GreaterThan(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("GiftCardWebLinkID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	''' <summary>
	''' A Nothing list throws at values.Count; an empty list adds nothing.
	''' </summary>
	Public Sub SetWhere_GiftCardWebLinkID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			qc.colname = "GiftCardWebLinkID"
			qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' No input is taken, so this always adds the null test for GiftCardWebLinkID.
	''' </summary>
	Public Sub SetWhere_GiftCardWebLinkID_IsNull()
		m_DataQuery.AddCriteria("GiftCardWebLinkID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_GiftCardWebLinkID_IsNotNull()
		m_DataQuery.AddCriteria("GiftCardWebLinkID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

End Class
