''' <summary>
''' Builds the filter for a sale search by creating criteria on the query object inherited from
''' GalriVik.BaseQueryHelper, with one group of setters per column. Numeric columns take text and
''' send it under the "Decimal" tag, and their Equals setters drop blank, non-numeric or zero input.
''' Text columns drop blank input and offer equals, contains, starts-with, ends-with and a no-case
''' equals, plus a dispatcher that picks one of these from a short option code. Date columns parse
''' text with IsDate and CDate and can add an equality, a whole-day match or a Between range. Every
''' column has is-null and is-not-null setters, and all columns except the three date columns have
''' an IN-list setter. No setter depends on another, and a call whose input is rejected returns
''' silently without touching the query.
''' </summary>
Public Class PosSaleSearchQueryHelper
	Inherits GalriVik.BaseQueryHelper

#Region "Where Conditions"
 
#Region "Where Conditions for Sale_ID"
    ''' <summary>
    ''' Adds an equality on Sale_ID only for text that is non-blank, numeric and non-zero. For
    ''' example, "0.00" passes IsNumeric, but CDbl gives 0, so the Sub returns with nothing added.
    ''' "42" is converted with CDec and sent as Decimal 42.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_Equals(ByVal value As String)
        ' The Nothing test must come first, because value.Trim would throw on Nothing.
        ' Whitespace-only text counts as blank here.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' IsNumeric, CDbl and CDec all read the text under the current culture, so decimal and
        ' group separators follow the machine's locale.
        If IsNumeric(value) = False Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub   'Just exit if a zero is specified

		' CDec can still throw OverflowException for text that is numeric but outside Decimal
		' range. For example, "1E30" passes IsNumeric and CDbl, then overflows at this conversion.
		m_dataquery.AddCriteria("Sale_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub
	''' <summary>
	''' Unlike the Equals setter, this one has no zero check, so "0" adds Sale_ID &gt; 0. The value
	''' is handed over as the original string rather than a Decimal, with only the "Decimal" tag
	''' describing it.
	''' </summary>
	Public Sub SetWhere_Sale_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) = False Then Exit Sub

		m_dataquery.AddCriteria("Sale_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub
	''' <summary>
	''' Creates an IN criterion from the given strings when the list has at least one entry. An
	''' empty list adds nothing, and a Nothing list throws when Count is read. The criterion comes
	''' from DataQuery.NewQueryCriteria rather than AddCriteria. Only column, operator and the
	''' static value list are set, so no DataType is given.
	''' </summary>
	Public Sub SetWhere_Sale_ID_IN_List(ByVal values As List(Of String))

		If values.Count > 0 Then
			Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			qc.colname = "Sale_ID" : qc.op = GalriVik.DataqueryOps.InQuery
			' The entries are assigned as they are. Nothing here checks that they are numeric,
			' unlike the guards in the Equals setter.
			qc.StaticInValues = values
		End If

	End Sub
	''' <summary>
	''' The value argument is String.Empty, so the operator alone decides the test, with no
	''' comparison value.
	''' </summary>
	Public Sub SetWhere_Sale_ID_IsNull()
		m_dataquery.AddCriteria("Sale_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Sale_ID_IsNotNull()
		m_dataquery.AddCriteria("Sale_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region ' Where Conditions for Sale_ID

#Region "Where Conditions for POS_Sale_NR"
    ''' <summary>
    ''' Uses the same guard chain as the Sale_ID Equals setter: blank, non-numeric or zero input
    ''' returns silently. A caller therefore cannot tell from this Sub whether a criterion was
    ''' added.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) = False Then Exit Sub
        ' Only an exact zero after conversion to Double is dropped. "-0" and "000" also return
        ' here, while negative numbers such as "-3" pass.
        If CDbl(value) = 0 Then Exit Sub   'Just exit if a zero is specified

		m_dataquery.AddCriteria("POS_Sale_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub
	''' <summary>
	''' Accepts any numeric text, including zero and negatives. For example, "-5" adds POS_Sale_NR
	''' &gt; -5 with the value still as the raw string.
	''' </summary>
	Public Sub SetWhere_POS_Sale_NR_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) = False Then Exit Sub

		m_dataquery.AddCriteria("POS_Sale_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub
	''' <summary>
	''' An empty list is a no-op. The entries are sent as text, and nothing here checks that they
	''' are numbers.
	''' </summary>
	Public Sub SetWhere_POS_Sale_NR_IN_List(ByVal values As List(Of String))

		If values.Count > 0 Then
			Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			qc.colname = "POS_Sale_NR" : qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If

	End Sub
	Public Sub SetWhere_POS_Sale_NR_IsNull()
		m_dataquery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_POS_Sale_NR_IsNotNull()
		m_dataquery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region ' Where Conditions for POS_Sale_NR

#Region "Where Conditions for Reg_Num_NR"
    ''' <summary>
    ''' Three guards each end the Sub before anything reaches m_dataquery: blank text, text that
    ''' IsNumeric rejects (such as "12a"), and text equal to zero.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) = False Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub   'Just exit if a zero is specified

		m_dataquery.AddCriteria("Reg_Num_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub
	''' <summary>
	''' Only the blank test trims, so surrounding whitespace survives into the criterion. " 7 " is
	''' passed with its spaces.
	''' </summary>
	Public Sub SetWhere_Reg_Num_NR_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) = False Then Exit Sub

		m_dataquery.AddCriteria("Reg_Num_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub
	''' <summary>
	''' The Count check runs before NewQueryCriteria, so no criterion object is requested for an
	''' empty selection.
	''' </summary>
	Public Sub SetWhere_Reg_Num_NR_IN_List(ByVal values As List(Of String))

		If values.Count > 0 Then
			Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			qc.colname = "Reg_Num_NR" : qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If

	End Sub
	Public Sub SetWhere_Reg_Num_NR_IsNull()
		m_dataquery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Reg_Num_NR_IsNotNull()
		m_dataquery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region ' Where Conditions for Reg_Num_NR

#Region "Where Conditions for Store_ID"
    ''' <summary>
    ''' The zero test uses Double and the criterion uses Decimal. A tiny value such as
    ''' "0.0000000001" is non-zero as a Double and so reaches CDec.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) = False Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub   'Just exit if a zero is specified

		m_dataquery.AddCriteria("Store_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub
	''' <summary>
	''' Same shape as the other numeric GreaterThan setters: numeric text, zero included, is passed
	''' unconverted.
	''' </summary>
	Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) = False Then Exit Sub

		m_dataquery.AddCriteria("Store_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub
	''' <summary>
	''' An empty list returns without creating a criterion. The strings are not parsed as numbers.
	''' </summary>
	Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))

		If values.Count > 0 Then
			Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			qc.colname = "Store_ID" : qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If

	End Sub
	Public Sub SetWhere_Store_ID_IsNull()
		m_dataquery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Store_ID_IsNotNull()
		m_dataquery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region ' Where Conditions for Store_ID

#Region "Where Conditions for Store_Number_TX"
    ''' <summary>
    ''' Blank text returns without a criterion. Otherwise the untrimmed text is compared for
    ''' equality under the "String" tag, without the trailing True argument that the NoCase and
    ''' pattern setters pass.
    ''' </summary>
    Public Sub SetWhere_Store_Number_TX_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		m_dataquery.AddCriteria("Store_Number_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub
	''' <summary>
	''' The value is passed as typed. Nothing here adds wildcards or escapes characters.
	''' </summary>
	Public Sub SetWhere_Store_Number_TX_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		m_dataquery.AddCriteria("Store_Number_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub
	''' <summary>
	''' Same blank guard as Contains, with the Startswith operator and the trailing True.
	''' </summary>
	Public Sub SetWhere_Store_Number_TX_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		m_dataquery.AddCriteria("Store_Number_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
	End Sub
	''' <summary>
	''' Same blank guard as Contains, with the EndsWith operator and the trailing True.
	''' </summary>
	Public Sub SetWhere_Store_Number_TX_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		m_dataquery.AddCriteria("Store_Number_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub
	''' <summary>
	''' Identical to the Equals setter apart from the trailing True, which is the same flag the
	''' Contains, StartsWith and EndsWith setters pass.
	''' </summary>
	Public Sub SetWhere_Store_Number_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		m_dataquery.AddCriteria("Store_Number_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub
	''' <summary>
	''' Maps an option code to one of the setters above: "C" to contains, "E" or empty to equals,
	''' "SW" to starts-with, "EW" to ends-with, and "ENC" to equals with the True flag. Under the
	''' default Option Compare Binary the codes must match exactly, so "c" or "Sw" reach no branch
	''' and nothing is added. A Nothing option compares equal to String.Empty in Visual Basic string
	''' comparison, so it behaves like an empty one.
	''' </summary>
	Public Sub SetWhere_Store_Number_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		If QueryOption = "C" Then
			m_dataquery.AddCriteria("Store_Number_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_dataquery.AddCriteria("Store_Number_TX", value, "String", GalriVik.DataqueryOps._Equals)

		ElseIf QueryOption = "SW" Then
			m_dataquery.AddCriteria("Store_Number_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)

		ElseIf QueryOption = "EW" Then
			m_dataquery.AddCriteria("Store_Number_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_dataquery.AddCriteria("Store_Number_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Same IN pattern as the other columns: the Count check first, then a criterion carrying the
	''' strings as they are.
	''' </summary>
	Public Sub SetWhere_Store_Number_TX_IN_List(ByVal values As List(Of String))

		If values.Count > 0 Then
			Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			qc.colname = "Store_Number_TX" : qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If

	End Sub
	''' <summary>
	''' Uses the "String" tag with String.Empty as the value, so only the operator decides the test.
	''' </summary>
	Public Sub SetWhere_Store_Number_TX_IsNull()
		m_dataquery.AddCriteria("Store_Number_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Store_Number_TX_IsNotNull()
		m_dataquery.AddCriteria("Store_Number_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region ' Where Conditions for Store_Number_TX

#Region "Where Conditions for Store_Name_TX"
    ''' <summary>
    ''' Leading and trailing spaces are kept, because only the blank test trims. " Main" is compared
    ''' with its leading space.
    ''' </summary>
    Public Sub SetWhere_Store_Name_TX_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		m_dataquery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub
	''' <summary>
	''' Blank input is turned away before it can become a contains test on an empty string.
	''' </summary>
	Public Sub SetWhere_Store_Name_TX_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		m_dataquery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub
	Public Sub SetWhere_Store_Name_TX_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		m_dataquery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
	End Sub
	Public Sub SetWhere_Store_Name_TX_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		m_dataquery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub
	''' <summary>
	''' Differs from the Store_Name_TX Equals setter only by the trailing True argument.
	''' </summary>
	Public Sub SetWhere_Store_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		m_dataquery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub
	''' <summary>
	''' Uses the same code table as the Store_Number_TX dispatcher. An unlisted code such as "X"
	''' leaves the query unchanged, and so does a blank value whatever the code.
	''' </summary>
	Public Sub SetWhere_Store_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		If QueryOption = "C" Then
			m_dataquery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_dataquery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)

		ElseIf QueryOption = "SW" Then
			m_dataquery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)

		ElseIf QueryOption = "EW" Then
			m_dataquery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_dataquery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' An empty list adds nothing, and a Nothing list throws when Count is read.
	''' </summary>
	Public Sub SetWhere_Store_Name_TX_IN_List(ByVal values As List(Of String))

		If values.Count > 0 Then
			Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			qc.colname = "Store_Name_TX" : qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If

	End Sub
	Public Sub SetWhere_Store_Name_TX_IsNull()
		m_dataquery.AddCriteria("Store_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Store_Name_TX_IsNotNull()
		m_dataquery.AddCriteria("Store_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region ' Where Conditions for Store_Name_TX

#Region "Where Conditions for Trans_DT"
	''' <summary>
	''' Adds an exact equality on parsed text through AddCriteria. Unlike the DateTrunc setter, it
	''' sets no TruncDate flag.
	''' </summary>
	Public Sub SetWhere_Trans_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' IsDate and CDate both parse with the current culture, so day and month order in the text
        ' follows the machine's locale. Text that IsDate rejects returns without a criterion.
        If IsDate(value) = False Then Exit Sub

		m_dataquery.AddCriteria("Trans_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
	End Sub
	''' <summary>
	''' The two-argument form always passes True for TruncDateField. A caller must use the
	''' three-argument overload to get an untruncated range.
	''' </summary>
	Public Sub SetWhere_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		SetWhere_Trans_DT_Range(StartValue, EndValue, True)
	End Sub
	''' <summary>
	''' There are three outcomes. If both ends parse as dates, one Between criterion runs from start
	''' to end. If only the start parses, an equality on the start date is added, so an empty or bad
	''' end turns the range into a single-date match. If the start is blank or unparseable, nothing
	''' is added. IsDate(Nothing) returns False, so a Nothing end takes the single-date path.
	''' </summary>
	Public Sub SetWhere_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub

		' Both IsDate calls run before any conversion, so CDate cannot throw for bad text in this
		' branch. The two ends are not compared, so an end earlier than the start is passed on in
		' the order given.
		If IsDate(StartValue) AndAlso IsDate(EndValue) Then
			With m_dataquery.NewQueryCriteria
				.colname = "Trans_DT"
				.value = CDate(StartValue)
				.Endvalue = CDate(EndValue)
				.op = GalriVik.DataqueryOps.Between
				.TruncDate = TruncDateField
			End With
		Else
			' This branch is reached when the end is missing or unparseable. The caller's
			' TruncDateField choice still applies to this equality.
			If IsDate(StartValue) Then
				With m_dataquery.NewQueryCriteria
					.colname = "Trans_DT"
					.value = CDate(StartValue)
					.op = GalriVik.DataqueryOps._Equals
					.TruncDate = TruncDateField
					.DataType = "DateTime"
				End With
			End If
		End If
	End Sub
	''' <summary>
	''' Whole-day variant of the Equals setter. It has the same parsing guards but builds the
	''' criterion through NewQueryCriteria so that TruncDate can be set to True.
	''' </summary>
	Public Sub SetWhere_Trans_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsDate(value) = False Then Exit Sub

		With m_dataquery.NewQueryCriteria
			.colname = "Trans_DT"
			.value = CDate(value)
			.op = GalriVik.DataqueryOps._Equals
			.TruncDate = True
			.DataType = "DateTime"
		End With
	End Sub
	''' <summary>
	''' Takes a DateTime rather than text, so there is no parsing or blank check. Passing Nothing
	''' from Visual Basic gives DateTime.MinValue, which still adds a criterion.
	''' </summary>
	Public Sub SetWhere_Trans_DT_GreaterThan(ByVal value As DateTime)

		m_dataquery.AddCriteria("Trans_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub
	''' <summary>
	''' Pairs with GreaterThan to bound Trans_DT from both sides. Neither setter uses the Between
	''' operator or sets TruncDate.
	''' </summary>
	Public Sub SetWhere_Trans_DT_LessThan(ByVal value As DateTime)

		m_dataquery.AddCriteria("Trans_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
	End Sub
	Public Sub SetWhere_Trans_DT_IsNull()
		m_dataquery.AddCriteria("Trans_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Trans_DT_IsNotNull()
		m_dataquery.AddCriteria("Trans_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region ' Where Conditions for Trans_DT

#Region "Where Conditions for Void_YN"
	''' <summary>
	''' Any non-blank text is accepted unchanged. Nothing limits it to one character or to a fixed
	''' set of codes.
	''' </summary>
	Public Sub SetWhere_Void_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		m_dataquery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub
	''' <summary>
	''' The pattern setters for this column follow the same pattern as the other text columns: blank
	''' guard, then the matching operator with the trailing True.
	''' </summary>
	Public Sub SetWhere_Void_YN_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		m_dataquery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub
	Public Sub SetWhere_Void_YN_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		m_dataquery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
	End Sub
	Public Sub SetWhere_Void_YN_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		m_dataquery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub
	Public Sub SetWhere_Void_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		m_dataquery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub
	''' <summary>
	''' Uses the same option codes as the other text dispatchers in this class. The "E" and "ENC"
	''' branches differ only in the trailing True argument.
	''' </summary>
	Public Sub SetWhere_Void_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		If QueryOption = "C" Then
			m_dataquery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_dataquery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps._Equals)

		ElseIf QueryOption = "SW" Then
			m_dataquery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)

		ElseIf QueryOption = "EW" Then
			m_dataquery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_dataquery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Several codes can be selected at once. For example, a list of two entries gives one IN
	''' criterion holding both.
	''' </summary>
	Public Sub SetWhere_Void_YN_IN_List(ByVal values As List(Of String))

		If values.Count > 0 Then
			Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			qc.colname = "Void_YN" : qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If

	End Sub
	Public Sub SetWhere_Void_YN_IsNull()
		m_dataquery.AddCriteria("Void_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Void_YN_IsNotNull()
		m_dataquery.AddCriteria("Void_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region ' Where Conditions for Void_YN

#Region "Where Conditions for Trans_Complete_DT"
    ''' <summary>
    ''' Same parse-then-add flow as the Trans_DT Equals setter. Text that IsDate rejects exits
    ''' before CDate can throw.
    ''' </summary>
    Public Sub SetWhere_Trans_Complete_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsDate(value) = False Then Exit Sub

        m_dataquery.AddCriteria("Trans_Complete_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Forwards with TruncDateField set to True.
    ''' </summary>
    Public Sub SetWhere_Trans_Complete_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Trans_Complete_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same branching as the Trans_DT range: Between when both ends parse, equality on the start
    ''' when only the start parses, and nothing when the start is blank or invalid. A blank start
    ''' exits before the end is looked at, even if the end is a valid date. An upper bound on its
    ''' own therefore has to come from LessThan.
    ''' </summary>
    Public Sub SetWhere_Trans_Complete_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub

        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            With m_dataquery.NewQueryCriteria
                .colname = "Trans_Complete_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = GalriVik.DataqueryOps.Between
                .TruncDate = TruncDateField
            End With
        Else
            ' An invalid start falls through both branches and adds nothing.
            If IsDate(StartValue) Then
                With m_dataquery.NewQueryCriteria
                    .colname = "Trans_Complete_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets TruncDate to True regardless of any caller choice. Use the three-argument Range
    ''' overload to control truncation.
    ''' </summary>
    Public Sub SetWhere_Trans_Complete_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsDate(value) = False Then Exit Sub

        With m_dataquery.NewQueryCriteria
            .colname = "Trans_Complete_DT"
            .value = CDate(value)
            .op = GalriVik.DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With
    End Sub
    ''' <summary>
    ''' There is no validation. Any DateTime, including the default value, becomes a criterion.
    ''' </summary>
    Public Sub SetWhere_Trans_Complete_DT_GreaterThan(ByVal value As DateTime)

        m_dataquery.AddCriteria("Trans_Complete_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Trans_Complete_DT_LessThan(ByVal value As DateTime)

        m_dataquery.AddCriteria("Trans_Complete_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Trans_Complete_DT_IsNull()
        m_dataquery.AddCriteria("Trans_Complete_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Trans_Complete_DT_IsNotNull()
        m_dataquery.AddCriteria("Trans_Complete_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region ' Where Conditions for Trans_Complete_DT

#Region "Where Conditions for Sale_Type_CD"
    ''' <summary>
    ''' Accepts any non-blank text, compared for equality without the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Sale_Type_CD_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_dataquery.AddCriteria("Sale_Type_CD", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Sale_Type_CD_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_dataquery.AddCriteria("Sale_Type_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Sale_Type_CD_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_dataquery.AddCriteria("Sale_Type_CD", value, "String", GalriVik.DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Sale_Type_CD_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_dataquery.AddCriteria("Sale_Type_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Sale_Type_CD_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_dataquery.AddCriteria("Sale_Type_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Worked cases: ("R", "SW") adds a starts-with criterion with the True flag; ("R", "") adds a
    ''' plain equality; ("R", "Z") adds nothing; and (" ", "C") returns at the blank guard.
    ''' </summary>
    Public Sub SetWhere_Sale_Type_CD(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        If QueryOption = "C" Then
            m_dataquery.AddCriteria("Sale_Type_CD", value, "String", GalriVik.DataqueryOps.Contains, True)

        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_dataquery.AddCriteria("Sale_Type_CD", value, "String", GalriVik.DataqueryOps._Equals)

        ElseIf QueryOption = "SW" Then
            m_dataquery.AddCriteria("Sale_Type_CD", value, "String", GalriVik.DataqueryOps.Startswith, True)

        ElseIf QueryOption = "EW" Then
            m_dataquery.AddCriteria("Sale_Type_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_dataquery.AddCriteria("Sale_Type_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The list is used only when it holds at least one entry.
    ''' </summary>
    Public Sub SetWhere_Sale_Type_CD_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Sale_Type_CD" : qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub
    Public Sub SetWhere_Sale_Type_CD_IsNull()
        m_dataquery.AddCriteria("Sale_Type_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Sale_Type_CD_IsNotNull()
        m_dataquery.AddCriteria("Sale_Type_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region ' Where Conditions for Sale_Type_CD

#Region "Where Conditions for Total_NR"
    ''' <summary>
    ''' A total of zero cannot be filtered for with this setter, because zero is dropped and "0.00"
    ''' returns early. Non-zero fractional text such as "12.50" is converted with CDec and sent as a
    ''' Decimal.
    ''' </summary>
    Public Sub SetWhere_Total_NR_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) = False Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub   'Just exit if a zero is specified

        m_dataquery.AddCriteria("Total_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Allows zero, so "0" adds Total_NR &gt; 0 with the value still as text.
    ''' </summary>
    Public Sub SetWhere_Total_NR_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) = False Then Exit Sub

        m_dataquery.AddCriteria("Total_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' The entries are not checked as numbers before they go into the IN criterion.
    ''' </summary>
    Public Sub SetWhere_Total_NR_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Total_NR" : qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub
    Public Sub SetWhere_Total_NR_IsNull()
        m_dataquery.AddCriteria("Total_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Total_NR_IsNotNull()
        m_dataquery.AddCriteria("Total_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region ' Where Conditions for Total_NR

#Region "Where Conditions for Change_DT"
	''' <summary>
	''' Compares the full parsed value through AddCriteria, with no TruncDate flag set.
	''' </summary>
	Public Sub SetWhere_Change_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsDate(value) = False Then Exit Sub

		m_dataquery.AddCriteria("Change_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
	End Sub
	''' <summary>
	''' Forwards with TruncDateField set to True, as the other two-argument range overloads do.
	''' </summary>
	Public Sub SetWhere_Change_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		SetWhere_Change_DT_Range(StartValue, EndValue, True)
	End Sub
	''' <summary>
	''' TruncDateField is stored on whichever criterion gets built, whether Between or the
	''' single-date equality.
	''' </summary>
	Public Sub SetWhere_Change_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub

		' With both ends valid, CDate below cannot fail on format.
		If IsDate(StartValue) AndAlso IsDate(EndValue) Then
			With m_dataquery.NewQueryCriteria
				.colname = "Change_DT"
				.value = CDate(StartValue)
				.Endvalue = CDate(EndValue)
				.op = GalriVik.DataqueryOps.Between
				.TruncDate = TruncDateField
			End With
		Else
			' This is the fallback when the end is missing or invalid: an equality on the start,
			' with DataType set to "DateTime".
			If IsDate(StartValue) Then
				With m_dataquery.NewQueryCriteria
					.colname = "Change_DT"
					.value = CDate(StartValue)
					.op = GalriVik.DataqueryOps._Equals
					.TruncDate = TruncDateField
					.DataType = "DateTime"
				End With
			End If
		End If
	End Sub
	''' <summary>
	''' Same guards as the Change_DT Equals setter, with TruncDate forced to True.
	''' </summary>
	Public Sub SetWhere_Change_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsDate(value) = False Then Exit Sub

		With m_dataquery.NewQueryCriteria
			.colname = "Change_DT"
			.value = CDate(value)
			.op = GalriVik.DataqueryOps._Equals
			.TruncDate = True
			.DataType = "DateTime"
		End With
	End Sub
	''' <summary>
	''' There is no blank or parse step, because the argument is already a DateTime.
	''' </summary>
	Public Sub SetWhere_Change_DT_GreaterThan(ByVal value As DateTime)

		m_dataquery.AddCriteria("Change_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub
	Public Sub SetWhere_Change_DT_LessThan(ByVal value As DateTime)

		m_dataquery.AddCriteria("Change_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
	End Sub
	Public Sub SetWhere_Change_DT_IsNull()
		m_dataquery.AddCriteria("Change_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Change_DT_IsNotNull()
		m_dataquery.AddCriteria("Change_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region ' Where Conditions for Change_DT

#Region "Where Conditions for Activ_YN"
	''' <summary>
	''' Any non-blank text is accepted as given.
	''' </summary>
	Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		m_dataquery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub
	Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		m_dataquery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub
	Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		m_dataquery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
	End Sub
	Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		m_dataquery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub
	''' <summary>
	''' Differs from Equals only by the trailing True argument.
	''' </summary>
	Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		m_dataquery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub
	''' <summary>
	''' Same code table as the other text dispatchers. A blank value returns before the code is
	''' read, so no branch runs.
	''' </summary>
	Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		If QueryOption = "C" Then
			m_dataquery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_dataquery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)

		ElseIf QueryOption = "SW" Then
			m_dataquery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)

		ElseIf QueryOption = "EW" Then
			m_dataquery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_dataquery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' An empty list adds nothing. A non-empty one becomes a single IN criterion.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))

		If values.Count > 0 Then
			Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			qc.colname = "Activ_YN" : qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If

	End Sub
	Public Sub SetWhere_Activ_YN_IsNull()
		m_dataquery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Activ_YN_IsNotNull()
		m_dataquery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region ' Where Conditions for Activ_YN

#Region "Where Conditions for Cust_ID"
    ''' <summary>
    ''' Blank, non-numeric or zero text returns early. Other text is converted with CDec, which can
    ''' throw on values beyond Decimal range.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) = False Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub   'Just exit if a zero is specified

        m_dataquery.AddCriteria("Cust_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Numeric text, zero included, is passed on unconverted.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) = False Then Exit Sub

        m_dataquery.AddCriteria("Cust_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' The strings go into the criterion as they are, with no numeric check.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Cust_ID" : qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub
    Public Sub SetWhere_Cust_ID_IsNull()
        m_dataquery.AddCriteria("Cust_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Cust_ID_IsNotNull()
        m_dataquery.AddCriteria("Cust_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region ' Where Conditions for Cust_ID

#Region "Where Conditions for Customer_Name_TX"
	''' <summary>
	''' The untrimmed value is compared for equality under the "String" tag.
	''' </summary>
	Public Sub SetWhere_Customer_Name_TX_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		m_dataquery.AddCriteria("Customer_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub
	''' <summary>
	''' Blank input is dropped. Anything else is sent unchanged with the Contains operator and the
	''' trailing True.
	''' </summary>
	Public Sub SetWhere_Customer_Name_TX_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		m_dataquery.AddCriteria("Customer_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub
	Public Sub SetWhere_Customer_Name_TX_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		m_dataquery.AddCriteria("Customer_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
	End Sub
	Public Sub SetWhere_Customer_Name_TX_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		m_dataquery.AddCriteria("Customer_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub
	Public Sub SetWhere_Customer_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		m_dataquery.AddCriteria("Customer_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub
	''' <summary>
	''' "C", "E" or empty, "SW", "EW" and "ENC" each pick one operator. Any other code adds nothing.
	''' </summary>
	Public Sub SetWhere_Customer_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		If QueryOption = "C" Then
			m_dataquery.AddCriteria("Customer_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_dataquery.AddCriteria("Customer_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)

		ElseIf QueryOption = "SW" Then
			m_dataquery.AddCriteria("Customer_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)

		ElseIf QueryOption = "EW" Then
			m_dataquery.AddCriteria("Customer_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_dataquery.AddCriteria("Customer_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' An empty list adds nothing, and a Nothing list throws when Count is read.
	''' </summary>
	Public Sub SetWhere_Customer_Name_TX_IN_List(ByVal values As List(Of String))

		If values.Count > 0 Then
			Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			qc.colname = "Customer_Name_TX" : qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If

	End Sub
	Public Sub SetWhere_Customer_Name_TX_IsNull()
		m_dataquery.AddCriteria("Customer_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Customer_Name_TX_IsNotNull()
		m_dataquery.AddCriteria("Customer_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region ' Where Conditions for Customer_Name_TX

#Region "Where Conditions for Card_No_TX"
	''' <summary>
	''' The value is sent as text under the "String" tag, so leading zeros in the input survive,
	''' unlike on the Decimal columns.
	''' </summary>
	Public Sub SetWhere_Card_No_TX_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		m_dataquery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub
	Public Sub SetWhere_Card_No_TX_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		m_dataquery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub
	Public Sub SetWhere_Card_No_TX_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		m_dataquery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
	End Sub
	Public Sub SetWhere_Card_No_TX_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		m_dataquery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub
	Public Sub SetWhere_Card_No_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		m_dataquery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub
	''' <summary>
	''' Same option table as the other text columns. For example, ("1234", "EW") adds an ends-with
	''' criterion with the True flag.
	''' </summary>
	Public Sub SetWhere_Card_No_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		If QueryOption = "C" Then
			m_dataquery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_dataquery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps._Equals)

		ElseIf QueryOption = "SW" Then
			m_dataquery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)

		ElseIf QueryOption = "EW" Then
			m_dataquery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_dataquery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' The Count check guards criterion creation. The values are passed without any format check.
	''' </summary>
	Public Sub SetWhere_Card_No_TX_IN_List(ByVal values As List(Of String))

		If values.Count > 0 Then
			Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			qc.colname = "Card_No_TX" : qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If

	End Sub
	Public Sub SetWhere_Card_No_TX_IsNull()
		m_dataquery.AddCriteria("Card_No_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Card_No_TX_IsNotNull()
		m_dataquery.AddCriteria("Card_No_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region ' Where Conditions for Card_No_TX

#Region "Where Conditions for Invoice_ID"
    ''' <summary>
    ''' The zero-and-numeric guards match the other Decimal Equals setters, so "0" and "abc" both
    ''' return without a criterion.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) = False Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub   'Just exit if a zero is specified

        m_dataquery.AddCriteria("Invoice_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' No zero check: "0" adds Invoice_ID &gt; 0, with the value as the original string.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) = False Then Exit Sub

        m_dataquery.AddCriteria("Invoice_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Only non-empty lists create an IN criterion.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Invoice_ID" : qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub
    Public Sub SetWhere_Invoice_ID_IsNull()
        m_dataquery.AddCriteria("Invoice_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Invoice_ID_IsNotNull()
        m_dataquery.AddCriteria("Invoice_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region ' Where Conditions for Invoice_ID

#Region "Where Conditions for SuspendSale_ID"
	''' <summary>
	''' This column is handled as text: there is no IsNumeric or zero check, so "0" is accepted and
	''' sent as the string "0".
	''' </summary>
	Public Sub SetWhere_SuspendSale_ID_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		m_dataquery.AddCriteria("SuspendSale_ID", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub
	Public Sub SetWhere_SuspendSale_ID_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		m_dataquery.AddCriteria("SuspendSale_ID", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub
	Public Sub SetWhere_SuspendSale_ID_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		m_dataquery.AddCriteria("SuspendSale_ID", value, "String", GalriVik.DataqueryOps.Startswith, True)
	End Sub
	Public Sub SetWhere_SuspendSale_ID_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		m_dataquery.AddCriteria("SuspendSale_ID", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub
	Public Sub SetWhere_SuspendSale_ID_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		m_dataquery.AddCriteria("SuspendSale_ID", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub
	''' <summary>
	''' Dispatches on the same codes as the other text columns. A Nothing or empty code gives a
	''' plain equality.
	''' </summary>
	Public Sub SetWhere_SuspendSale_ID(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

		If QueryOption = "C" Then
			m_dataquery.AddCriteria("SuspendSale_ID", value, "String", GalriVik.DataqueryOps.Contains, True)

		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_dataquery.AddCriteria("SuspendSale_ID", value, "String", GalriVik.DataqueryOps._Equals)

		ElseIf QueryOption = "SW" Then
			m_dataquery.AddCriteria("SuspendSale_ID", value, "String", GalriVik.DataqueryOps.Startswith, True)

		ElseIf QueryOption = "EW" Then
			m_dataquery.AddCriteria("SuspendSale_ID", value, "String", GalriVik.DataqueryOps.EndsWith, True)

		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_dataquery.AddCriteria("SuspendSale_ID", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Same IN pattern as the other columns: nothing happens for an empty list, and a Nothing list
	''' throws when Count is read.
	''' </summary>
	Public Sub SetWhere_SuspendSale_ID_IN_List(ByVal values As List(Of String))

		If values.Count > 0 Then
			Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			qc.colname = "SuspendSale_ID" : qc.op = GalriVik.DataqueryOps.InQuery
			qc.StaticInValues = values
		End If

	End Sub
	Public Sub SetWhere_SuspendSale_ID_IsNull()
		m_dataquery.AddCriteria("SuspendSale_ID", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Same shape as IsNull under the "String" tag, with only the operator changed.
	''' </summary>
	Public Sub SetWhere_SuspendSale_ID_IsNotNull()
		m_dataquery.AddCriteria("SuspendSale_ID", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region ' Where Conditions for SuspendSale_ID

#End Region ' Where Conditions

End Class
