Imports GalriVik
''' <summary>
''' Builds where-clause criteria for customer group columns on the inherited m_DataQuery, one
''' SetWhere_ method per column and operator. Calls add to the same query, so several calls combine
''' into one filter.
''' </summary>
Public Class CustGroupQueryHelper
	Inherits BaseQueryHelper

''' <summary>
''' Adds an exact match on Cust_Group_ID from screen text. Input that is Nothing, blank, not numeric
''' or zero returns without touching m_DataQuery, so an empty field leaves the query as it was.
''' </summary>
Public Sub SetWhere_Cust_Group_ID_Equals(ByVal value As String) 
	' This Nothing check must run first, because the next line calls value.Trim(), which would
	' throw on Nothing.
	If value Is Nothing Then Exit Sub
	' Zero is treated like blank input and adds no filter, so "0" and "0.00" both leave the query
	' unchanged. A caller cannot search for ID 0 through this method.
	If String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then Exit Sub

	' CDec converts the text that passed IsNumeric, so "12" becomes the decimal 12. Both IsNumeric
	' and CDec read the text using the current culture's number format.
	m_DataQuery.AddCriteria("Cust_Group_ID", CDec(value), "Decimal", DataqueryOps._Equals)
End Sub
''' <summary>
''' Accepts any text that IsNumeric passes, including negatives, so "-5" adds Cust_Group_ID &gt; -5.
''' </summary>
Public Sub SetWhere_Cust_Group_ID_GreaterThan(ByVal value As String) 
	If value Is Nothing Then Exit Sub
	If String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) Then Exit Sub

	' Unlike _Equals, this method allows zero, so "0" gives ID > 0. The value is passed on as the
	' original string, not converted with CDec.
	m_DataQuery.AddCriteria("Cust_Group_ID", value, "Decimal", DataqueryOps.GreaterThan)
End Sub
''' <summary>
''' Builds an IN criterion from a list of texts. The items are not checked one by one, so blank or
''' non-numeric entries go into StaticInValues unchanged, unlike the single-value methods, which
''' reject such input.
''' </summary>
Public Sub SetWhere_Cust_Group_ID_IN_List(ByVal values As List(Of String))
	' values must be a list object, because Count is read without a Nothing check. An empty list
	' adds nothing.
	If values.Count <= 0 Then Exit Sub

	' This path does not call AddCriteria. It sets colname, op and StaticInValues directly on a
	' criteria object, and it passes no data type.
	Dim Criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
	Criteria.colname = "Cust_Group_ID"
	Criteria.op = DataqueryOps.InQuery
	Criteria.StaticInValues = values
End Sub
Public Sub SetWhere_Cust_Group_ID_IsNull()
	' This method takes no input and adds the criteria on every call. String.Empty is passed only
	' to fill the value argument.
	m_DataQuery.AddCriteria("Cust_Group_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
End Sub
''' <summary>
''' This is the counterpart of IsNull, and every call adds it again. Nothing here checks whether the
''' same criterion is already on m_DataQuery.
''' </summary>
Public Sub SetWhere_Cust_Group_ID_IsNotNull()
	m_DataQuery.AddCriteria("Cust_Group_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
End Sub
''' <summary>
''' Activ_YN is filtered as plain text with no check of the value, so "Y", "N" or any other
''' non-blank text is accepted.
''' </summary>
Public Sub SetWhere_Activ_YN_Equals(ByVal value As String) 
	If value Is Nothing Then Exit Sub
	' Whitespace-only input is skipped, but the value is passed on as given, not trimmed.
	If String.IsNullOrEmpty(value.Trim()) Then Exit Sub

	' No trailing True is passed here, so this is the plain equals. The EqualsNoCase variant below
	' differs from it only by that argument.
	m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
End Sub
''' <summary>
''' Contains passes the trailing True argument, as StartsWith and EndsWith also do.
''' </summary>
Public Sub SetWhere_Activ_YN_Contains(ByVal value As String) 
	If value Is Nothing Then Exit Sub
	If String.IsNullOrEmpty(value.Trim()) Then Exit Sub

	m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
End Sub
Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String) 
	If value Is Nothing Then Exit Sub
	If String.IsNullOrEmpty(value.Trim()) Then Exit Sub

	m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
End Sub
Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String) 
	If value Is Nothing Then Exit Sub
	If String.IsNullOrEmpty(value.Trim()) Then Exit Sub

	m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
End Sub
Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String) 
	If value Is Nothing Then Exit Sub
	If String.IsNullOrEmpty(value.Trim()) Then Exit Sub

	' This differs from _Equals only by the trailing True argument, which the no-case variants and
	' Contains/StartsWith/EndsWith all pass.
	m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
End Sub
''' <summary>
''' Chooses the operator from QueryOption: "C" contains, "E" or empty equals, "SW" starts with, "EW"
''' ends with, and "ENC" equals with the trailing True. Any other code, such as "X", matches no
''' branch and adds nothing, without an error.
''' </summary>
Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
	If value Is Nothing Then Exit Sub
	If String.IsNullOrEmpty(value.Trim()) Then Exit Sub

	' The codes are compared with VB's = operator, under which Nothing equals an empty string, so
	' a Nothing QueryOption reaches the Equals branch. Or evaluates both sides, which does no harm
	' here because both sides are plain comparisons.
	If QueryOption = "C" Then
		m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
	ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
		m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
	ElseIf QueryOption = "SW" Then
		m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
	ElseIf QueryOption = "EW" Then
		m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
	ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
		' An empty code is already taken by the Equals branch above, so this call runs only when
		' QueryOption is exactly "ENC".
		m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
	End If
End Sub
''' <summary>
''' List handling is the same as in the Cust_Group_ID version. An empty list adds nothing, and a
''' Nothing list fails when Count is read.
''' </summary>
Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
	If values.Count <= 0 Then Exit Sub

	Dim Criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
	Criteria.colname = "Activ_YN"
	Criteria.op = DataqueryOps.InQuery
	Criteria.StaticInValues = values
End Sub
''' <summary>
''' The "String" data type is passed with String.Empty filling the value argument. No input is
''' checked, so every call adds the criterion.
''' </summary>
Public Sub SetWhere_Activ_YN_IsNull()
	m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
End Sub
Public Sub SetWhere_Activ_YN_IsNotNull()
	m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
End Sub
''' <summary>
''' Creat_BY follows the same string rules as Activ_YN. Nothing or whitespace-only input adds
''' nothing, and other text is passed on untrimmed, so " A1 " is matched with its spaces.
''' </summary>
Public Sub SetWhere_Creat_BY_Equals(ByVal value As String) 
	If value Is Nothing Then Exit Sub
	If String.IsNullOrEmpty(value.Trim()) Then Exit Sub

	m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
End Sub
Public Sub SetWhere_Creat_BY_Contains(ByVal value As String) 
	If value Is Nothing Then Exit Sub
	If String.IsNullOrEmpty(value.Trim()) Then Exit Sub

	m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
End Sub
Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String) 
	If value Is Nothing Then Exit Sub
	If String.IsNullOrEmpty(value.Trim()) Then Exit Sub

	m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
End Sub
Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String) 
	If value Is Nothing Then Exit Sub
	If String.IsNullOrEmpty(value.Trim()) Then Exit Sub

	m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
End Sub
Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String) 
	If value Is Nothing Then Exit Sub
	If String.IsNullOrEmpty(value.Trim()) Then Exit Sub

	m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
End Sub
''' <summary>
''' The dispatch matches SetWhere_Activ_YN, with the same codes, Nothing or empty selecting Equals,
''' and unknown codes adding nothing.
''' </summary>
Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
	If value Is Nothing Then Exit Sub
	If String.IsNullOrEmpty(value.Trim()) Then Exit Sub

	If QueryOption = "C" Then
		m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
	ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
		m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
	ElseIf QueryOption = "SW" Then
		m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
	ElseIf QueryOption = "EW" Then
		m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
	ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
		m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
	End If
End Sub
''' <summary>
''' values must not be Nothing, because Count is read before anything else. The entries are not
''' validated.
''' </summary>
Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
	If values.Count <= 0 Then Exit Sub

	Dim Criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
	Criteria.colname = "Creat_BY"
	Criteria.op = DataqueryOps.InQuery
	Criteria.StaticInValues = values
End Sub
''' <summary>
''' Every call adds the criterion. The String.Empty value only fills the argument.
''' </summary>
Public Sub SetWhere_Creat_BY_IsNull()
	m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
End Sub
Public Sub SetWhere_Creat_BY_IsNotNull()
	m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' The IsDate guard runs before CDate, so CDate never sees text that IsDate rejected. No truncation
''' flag is passed, so the Date keeps its time part, and a date-only string converts to midnight of
''' that day.
''' </summary>
Public Sub SetWhere_Creat_DT_Equals(ByVal value As String) 
	If value Is Nothing Then Exit Sub
	' IsDate and CDate parse the text using the current culture's date format, so the same text
	' can give different dates on machines with different regional settings.
	If String.IsNullOrEmpty(value.Trim()) OrElse Not IsDate(value) Then Exit Sub

	m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
End Sub
Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String ) 
	' The two-argument form always truncates, because it passes TruncDateField = True.
	SetWhere_Creat_DT_Range(StartValue, EndValue, True)
End Sub
''' <summary>
''' A non-blank start that is not a date, such as "abc", passes the blank check but fails both
''' IsDate tests, so no criterion is set up at all.
''' </summary>
Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean) 
	' Only a blank StartValue stops the call. EndValue is never required.
	If StartValue Is Nothing Then Exit Sub
	If String.IsNullOrEmpty(StartValue.Trim()) Then Exit Sub

	' IsDate(Nothing) is False, so a missing or unparseable EndValue does not stop the call. It
	' falls through to an Equals match on StartValue alone.
	If IsDate(StartValue) AndAlso IsDate(EndValue) Then
		' Start and end are used in the order given, so a start later than the end is neither
		' swapped nor rejected. This branch sets TruncDate but no DataType, while the single-date
		' branch below sets "DateTime".
		Dim Criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
		Criteria.colname = "Creat_DT"
		Criteria.value = CDate(StartValue)
		Criteria.Endvalue = CDate(EndValue)
		Criteria.op = DataqueryOps.Between
		Criteria.TruncDate = TruncDateField
	ElseIf IsDate(StartValue) Then
		' Reached when StartValue is a date and EndValue is Nothing, blank or not a date. For
		' example, a valid start with "abc" as the end gives an equals on the start date, with
		' TruncDate as passed in.
		Dim Criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
		Criteria.colname = "Creat_DT"
		Criteria.value = CDate(StartValue)
		Criteria.op = DataqueryOps._Equals
		Criteria.TruncDate = TruncDateField
		Criteria.DataType = "DateTime"
	End If
End Sub
''' <summary>
''' The input guard is the same as in Creat_DT_Equals. Here the criteria object is filled field by
''' field, which is where TruncDate gets set.
''' </summary>
Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String) 
	If value Is Nothing Then Exit Sub
	If String.IsNullOrEmpty(value.Trim()) OrElse Not IsDate(value) Then Exit Sub

    Dim Criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
    Criteria.colname = "Creat_DT"
    Criteria.value = CDate(value)
    Criteria.op = DataqueryOps._Equals
    ' The input rules are the same as for _Equals, but this method always sets TruncDate to True
    ' on the criteria.
    Criteria.TruncDate = True
    Criteria.DataType = "DateTime"
End Sub
Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date) 
	' A Date parameter cannot be blank, so there is no guard and every call adds a filter. The
	' comparison is strict, so a row equal to value does not match.
	m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
End Sub
Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date) 
	' The comparison is strict, so a row equal to value does not match.
	m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
End Sub
''' <summary>
''' Every call adds the criterion. String.Empty fills the value argument, and the "DateTime" type is
''' passed alongside it.
''' </summary>
Public Sub SetWhere_Creat_DT_IsNull()
    m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
End Sub
Public Sub SetWhere_Creat_DT_IsNotNull()
    m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
End Sub
''' <summary>
''' Mod_BY uses the same string rules as Creat_BY. Nothing or whitespace-only input adds nothing,
''' and the value goes on untrimmed.
''' </summary>
Public Sub SetWhere_Mod_BY_Equals(ByVal value As String) 
	If value Is Nothing Then Exit Sub
	If String.IsNullOrEmpty(value.Trim()) Then Exit Sub

	m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
End Sub
Public Sub SetWhere_Mod_BY_Contains(ByVal value As String) 
	If value Is Nothing Then Exit Sub
	If String.IsNullOrEmpty(value.Trim()) Then Exit Sub

	m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
End Sub
Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String) 
	If value Is Nothing Then Exit Sub
	If String.IsNullOrEmpty(value.Trim()) Then Exit Sub

	m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
End Sub
Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String) 
	If value Is Nothing Then Exit Sub
	If String.IsNullOrEmpty(value.Trim()) Then Exit Sub

	m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
End Sub
Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String) 
	If value Is Nothing Then Exit Sub
	If String.IsNullOrEmpty(value.Trim()) Then Exit Sub

	m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
End Sub
''' <summary>
''' A Nothing or empty QueryOption selects the plain Equals branch, and an unknown code adds
''' nothing.
''' </summary>
Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
	If value Is Nothing Then Exit Sub
	If String.IsNullOrEmpty(value.Trim()) Then Exit Sub

	If QueryOption = "C" Then
		m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
	ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
		m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
	ElseIf QueryOption = "SW" Then
		m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
	ElseIf QueryOption = "EW" Then
		m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
	ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
		m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
	End If
End Sub
''' <summary>
''' Count is read without a Nothing check, and the entries in the list are not validated.
''' </summary>
Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
	If values.Count <= 0 Then Exit Sub

	Dim Criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
	Criteria.colname = "Mod_BY"
	Criteria.op = DataqueryOps.InQuery
	Criteria.StaticInValues = values
End Sub
Public Sub SetWhere_Mod_BY_IsNull()
	m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
End Sub
Public Sub SetWhere_Mod_BY_IsNotNull()
	m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' The IsDate check runs before CDate, and the time part is kept because no truncation is
''' requested. Text that IsDate rejects adds nothing.
''' </summary>
Public Sub SetWhere_Mod_DT_Equals(ByVal value As String) 
	If value Is Nothing Then Exit Sub
	If String.IsNullOrEmpty(value.Trim()) OrElse Not IsDate(value) Then Exit Sub

	m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
End Sub
Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String ) 
	' Defaults TruncDateField to True, the same as the Creat_DT overload.
	SetWhere_Mod_DT_Range(StartValue, EndValue, True)
End Sub
''' <summary>
''' The guard and both branches mirror Creat_DT_Range, and only the column name differs. A start
''' that is not a date adds nothing.
''' </summary>
Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean) 
	If StartValue Is Nothing Then Exit Sub
	If String.IsNullOrEmpty(StartValue.Trim()) Then Exit Sub

	' A missing or invalid EndValue falls through to the Equals branch below instead of skipping
	' the filter.
	If IsDate(StartValue) AndAlso IsDate(EndValue) Then
		' In the Between branch, TruncDate comes from the caller and no DataType is set. The end
		' is not compared with the start.
		Dim Criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
		Criteria.colname = "Mod_DT"
		Criteria.value = CDate(StartValue)
		Criteria.Endvalue = CDate(EndValue)
		Criteria.op = DataqueryOps.Between
		Criteria.TruncDate = TruncDateField
	ElseIf IsDate(StartValue) Then
		' This single-date fallback sets DataType to "DateTime" and keeps the caller's TruncDate.
		Dim Criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
		Criteria.colname = "Mod_DT"
		Criteria.value = CDate(StartValue)
		Criteria.op = DataqueryOps._Equals
		Criteria.TruncDate = TruncDateField
		Criteria.DataType = "DateTime"
	End If
End Sub
''' <summary>
''' TruncDate is set to True whatever the caller wants, unlike Mod_DT_Equals, which keeps the time
''' part.
''' </summary>
Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String) 
	If value Is Nothing Then Exit Sub
	If String.IsNullOrEmpty(value.Trim()) OrElse Not IsDate(value) Then Exit Sub

    Dim Criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
    Criteria.colname = "Mod_DT"
    Criteria.value = CDate(value)
    Criteria.op = DataqueryOps._Equals
    Criteria.TruncDate = True
    Criteria.DataType = "DateTime"
End Sub
''' <summary>
''' A Date cannot be blank, so there is no guard. The comparison is strict, so a row equal to value
''' does not match. Pairing this with LessThan gives two criteria, not one Between.
''' </summary>
Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date) 
	m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
End Sub
''' <summary>
''' The comparison is strict, and every call adds the criterion.
''' </summary>
Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date) 
	m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
End Sub
Public Sub SetWhere_Mod_DT_IsNull()
    m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
End Sub
Public Sub SetWhere_Mod_DT_IsNotNull()
    m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
End Sub
''' <summary>
''' Cust_ID Equals follows the Cust_Group_ID rules: "12" becomes the Decimal 12, while "0", "0.0"
''' and "abc" add nothing.
''' </summary>
Public Sub SetWhere_Cust_ID_Equals(ByVal value As String) 
	If value Is Nothing Then Exit Sub
	' Zero counts as no input, as with Cust_Group_ID, so "0" adds no filter.
	If String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then Exit Sub

	m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", DataqueryOps._Equals)
End Sub
''' <summary>
''' Any numeric text passes, including zero and negatives. The string is passed on with the
''' "Decimal" type.
''' </summary>
Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String) 
	If value Is Nothing Then Exit Sub
	If String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) Then Exit Sub

	' Zero is allowed here, and the value goes on as the original string.
	m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", DataqueryOps.GreaterThan)
End Sub
''' <summary>
''' The list entries go into StaticInValues without numeric checks. An empty list adds nothing.
''' </summary>
Public Sub SetWhere_Cust_ID_IN_List(ByVal values As List(Of String))
	If values.Count <= 0 Then Exit Sub

	Dim Criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
	Criteria.colname = "Cust_ID"
	Criteria.op = DataqueryOps.InQuery
	Criteria.StaticInValues = values
End Sub
''' <summary>
''' Every call adds the criterion, with the "Decimal" type and an empty value.
''' </summary>
Public Sub SetWhere_Cust_ID_IsNull()
	m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
End Sub
Public Sub SetWhere_Cust_ID_IsNotNull()
	m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
End Sub
''' <summary>
''' Ref_Cust_Group_ID Equals uses the same numeric rules as Cust_ID. Zero, blank or non-numeric
''' input adds nothing.
''' </summary>
Public Sub SetWhere_Ref_Cust_Group_ID_Equals(ByVal value As String) 
	If value Is Nothing Then Exit Sub
	' Zero counts as no input, so "0" adds no filter.
	If String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then Exit Sub

	m_DataQuery.AddCriteria("Ref_Cust_Group_ID", CDec(value), "Decimal", DataqueryOps._Equals)
End Sub
''' <summary>
''' IsNumeric is the only check, so "0" adds Ref_Cust_Group_ID &gt; 0.
''' </summary>
Public Sub SetWhere_Ref_Cust_Group_ID_GreaterThan(ByVal value As String) 
	If value Is Nothing Then Exit Sub
	If String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) Then Exit Sub

	' Zero is allowed here, and the value goes on as the original string.
	m_DataQuery.AddCriteria("Ref_Cust_Group_ID", value, "Decimal", DataqueryOps.GreaterThan)
End Sub
''' <summary>
''' values must be a list object. Its entries are passed on as they are.
''' </summary>
Public Sub SetWhere_Ref_Cust_Group_ID_IN_List(ByVal values As List(Of String))
	If values.Count <= 0 Then Exit Sub

	Dim Criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
	Criteria.colname = "Ref_Cust_Group_ID"
	Criteria.op = DataqueryOps.InQuery
	Criteria.StaticInValues = values
End Sub
Public Sub SetWhere_Ref_Cust_Group_ID_IsNull()
	m_DataQuery.AddCriteria("Ref_Cust_Group_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
End Sub
Public Sub SetWhere_Ref_Cust_Group_ID_IsNotNull()
	m_DataQuery.AddCriteria("Ref_Cust_Group_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
End Sub
''' <summary>
''' Formula_TX is matched as plain text. The blank check trims, but the value is passed untrimmed,
''' without the trailing True.
''' </summary>
Public Sub SetWhere_Formula_TX_Equals(ByVal value As String) 
	If value Is Nothing Then Exit Sub
	If String.IsNullOrEmpty(value.Trim()) Then Exit Sub

	m_DataQuery.AddCriteria("Formula_TX", value, "String", DataqueryOps._Equals)
End Sub
Public Sub SetWhere_Formula_TX_Contains(ByVal value As String) 
	If value Is Nothing Then Exit Sub
	If String.IsNullOrEmpty(value.Trim()) Then Exit Sub

	m_DataQuery.AddCriteria("Formula_TX", value, "String", DataqueryOps.Contains, True)
End Sub
Public Sub SetWhere_Formula_TX_StartsWith(ByVal value As String) 
	If value Is Nothing Then Exit Sub
	If String.IsNullOrEmpty(value.Trim()) Then Exit Sub

	m_DataQuery.AddCriteria("Formula_TX", value, "String", DataqueryOps.StartsWith, True)
End Sub
Public Sub SetWhere_Formula_TX_EndsWith(ByVal value As String) 
	If value Is Nothing Then Exit Sub
	If String.IsNullOrEmpty(value.Trim()) Then Exit Sub

	m_DataQuery.AddCriteria("Formula_TX", value, "String", DataqueryOps.EndsWith, True)
End Sub
Public Sub SetWhere_Formula_TX_EqualsNoCase(ByVal value As String) 
	If value Is Nothing Then Exit Sub
	If String.IsNullOrEmpty(value.Trim()) Then Exit Sub

	m_DataQuery.AddCriteria("Formula_TX", value, "String", DataqueryOps._Equals, True)
End Sub
''' <summary>
''' The codes and branch order match the other dispatch methods, so only an exact "ENC" reaches the
''' last branch.
''' </summary>
Public Sub SetWhere_Formula_TX(ByVal value As String, ByVal QueryOption As String)
	If value Is Nothing Then Exit Sub
	If String.IsNullOrEmpty(value.Trim()) Then Exit Sub

	If QueryOption = "C" Then
		m_DataQuery.AddCriteria("Formula_TX", value, "String", DataqueryOps.Contains, True)
	ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
		m_DataQuery.AddCriteria("Formula_TX", value, "String", DataqueryOps._Equals)
	ElseIf QueryOption = "SW" Then
		m_DataQuery.AddCriteria("Formula_TX", value, "String", DataqueryOps.StartsWith, True)
	ElseIf QueryOption = "EW" Then
		m_DataQuery.AddCriteria("Formula_TX", value, "String", DataqueryOps.EndsWith, True)
	ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
		m_DataQuery.AddCriteria("Formula_TX", value, "String", DataqueryOps._Equals, True)
	End If
End Sub
''' <summary>
''' An empty list adds nothing, and the entries are not checked for blanks.
''' </summary>
Public Sub SetWhere_Formula_TX_IN_List(ByVal values As List(Of String))
	If values.Count <= 0 Then Exit Sub

	Dim Criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
	Criteria.colname = "Formula_TX"
	Criteria.op = DataqueryOps.InQuery
	Criteria.StaticInValues = values
End Sub
Public Sub SetWhere_Formula_TX_IsNull()
	m_DataQuery.AddCriteria("Formula_TX", String.Empty, "String", DataqueryOps.IsNull)
End Sub
Public Sub SetWhere_Formula_TX_IsNotNull()
	m_DataQuery.AddCriteria("Formula_TX", String.Empty, "String", DataqueryOps.IsNotNull)
End Sub
''' <summary>
''' Name_TX is matched exactly and untrimmed, so "Main " and "Main" are different filters.
''' </summary>
Public Sub SetWhere_Name_TX_Equals(ByVal value As String) 
	If value Is Nothing Then Exit Sub
	If String.IsNullOrEmpty(value.Trim()) Then Exit Sub

	m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
End Sub
''' <summary>
''' Contains passes the trailing True argument, like the other pattern filters in this class.
''' </summary>
Public Sub SetWhere_Name_TX_Contains(ByVal value As String) 
	If value Is Nothing Then Exit Sub
	If String.IsNullOrEmpty(value.Trim()) Then Exit Sub

	m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
End Sub
Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String) 
	If value Is Nothing Then Exit Sub
	If String.IsNullOrEmpty(value.Trim()) Then Exit Sub

	m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
End Sub
Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String) 
	If value Is Nothing Then Exit Sub
	If String.IsNullOrEmpty(value.Trim()) Then Exit Sub

	m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
End Sub
Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String) 
	If value Is Nothing Then Exit Sub
	If String.IsNullOrEmpty(value.Trim()) Then Exit Sub

	m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
End Sub
''' <summary>
''' "C", "E" or empty, "SW", "EW" and "ENC" select the operator, and any other code adds nothing.
''' </summary>
Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
	If value Is Nothing Then Exit Sub
	If String.IsNullOrEmpty(value.Trim()) Then Exit Sub

	If QueryOption = "C" Then
		m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
	ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
		m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
	ElseIf QueryOption = "SW" Then
		m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
	ElseIf QueryOption = "EW" Then
		m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
	ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
		m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
	End If
End Sub
''' <summary>
''' Count is read first, so a Nothing list cannot be passed here.
''' </summary>
Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
	If values.Count <= 0 Then Exit Sub

	Dim Criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
	Criteria.colname = "Name_TX"
	Criteria.op = DataqueryOps.InQuery
	Criteria.StaticInValues = values
End Sub
Public Sub SetWhere_Name_TX_IsNull()
	m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
End Sub
Public Sub SetWhere_Name_TX_IsNotNull()
	' Every call adds the criterion, with String.Empty filling the value argument.
	m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
End Sub

End Class
