Option Explicit On 

Imports System
Imports System.Collections.Generic

''' <summary>
''' Query helper for web product categories. Each SetWhere_ method adds at most one criterion on a
''' single column. Blank or unparseable input adds nothing rather than raising an error, so callers
''' can pass form fields straight through.
''' </summary>
Public Class RefWebCategoryQueryHelper
	Inherits GalriVik.BaseQueryHelper

Public Sub New()
	' Results default to ordering by the category id. This gives a stable order unless the caller
	' replaces OrderBy.
	OrderBy = "Ref_Web_Category_ID"
End Sub

'
' Set Where Clauses
'

    'Where clause for column Ref_Web_Category_ID
    'Used for Exact Match on a non-zero numeric value
	Public Sub SetWhere_Ref_Web_Category_ID_Equals(ByVal value As String)
		If Not value Is Nothing  AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			' Non-numeric input and any value that converts to zero are skipped, so "0" or "0.00"
			' add no filter. The value is sent as Decimal, not as the raw string.
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Ref_Web_Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub
    'Where clause for column Ref_Web_Category_ID
    'Used for Greater Than Match
	Public Sub SetWhere_Ref_Web_Category_ID_GreaterThan(ByVal value As String)
		If Not value Is Nothing  AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			' Unlike the Equals method, zero is accepted here. The original string is passed
			' through with only a "Decimal" type tag.
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("Ref_Web_Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
    'Where clause for column Ref_Web_Category_ID
    'Used for IN List Membership
	Public Sub SetWhere_Ref_Web_Category_ID_IN_List(ByVal values As List(Of String))
		' An empty list adds no criterion. A list that is Nothing raises NullReferenceException on
		' Count.
		If values.Count > 0 Then
			Dim qry As GalriVik.DataQueryCriteria
			qry = MyBase.DataQuery.NewQueryCriteria
			qry.colname = "Ref_Web_Category_ID"
			qry.op = GalriVik.DataqueryOps.InQuery
			' The caller's list object itself is assigned, not a copy.
			qry.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Ref_Web_Category_ID_IsNull()
		' IsNull and IsNotNull take no operand. String.Empty only fills the value slot.
		m_DataQuery.AddCriteria("Ref_Web_Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Ref_Web_Category_ID_IsNotNull()
		m_DataQuery.AddCriteria("Ref_Web_Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
    'Where clause for column Name_TX
    'Used for Exact Match
	Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
		' The blank check uses the trimmed value, but the untrimmed value is what gets matched.
		' For example, " abc " is sent with its spaces.
		If Not value Is Nothing  AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
    'Where clause for column Name_TX
    'Used for Contains Match
	Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
		If Not value Is Nothing  AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			' Contains, StartsWith, EndsWith and EqualsNoCase pass a trailing True that the plain
			' Equals method does not.
			m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, true)
		End If
	End Sub
    'Where clause for column Name_TX
    'Used for Starts With Match
	Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
		If Not value Is Nothing  AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith,true)
		End If
	End Sub
    'Where clause for column Name_TX
    'Used for Ends With Match
	Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
		If Not value Is Nothing  AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, true)
		End If
	End Sub
	'Where clause for column Name_TX
	'Used for the Equals Operand with the Exact Match Value is set to False
	Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing  AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			' The trailing True is the only difference from SetWhere_Name_TX_Equals.
			m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, true)
		End If
	End Sub
    'Where clause for column Name_TX
    'Allows the caller to specify the type of criteria to apply to Name_TX
	Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
		If Not value Is Nothing  AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			' QueryOption codes: C is contains, E is exact, SW is starts with, EW is ends with,
			' ENC is exact with the trailing True. An empty or Nothing option compares equal to
			' String.Empty, so it takes the E branch. Any other code, such as lowercase "c", adds
			' no criterion.
			If QueryOption = "C" Then	' Value Contains Query string
				m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains,true)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then	' Exact Match
				m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then	' Starts With
				m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith,true)
			ElseIf QueryOption = "EW" Then	' Ends With
				m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith,true)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then ' Exact match without CSI
				' Only "ENC" reaches this branch, because an empty option already matched the E
				' test.
				m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals,true)
			End If
		End If
	End Sub
    'Where clause for column Name_TX
    'Used for IN List Membership
	Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim qry As GalriVik.DataQueryCriteria
			qry = MyBase.DataQuery.NewQueryCriteria
			qry.colname = "Name_TX"
			qry.op = GalriVik.DataqueryOps.InQuery
			qry.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
    'Where clause for column Web_Category_Num_TX
    'Used for Exact Match
	Public Sub SetWhere_Web_Category_Num_TX_Equals(ByVal value As String)
		' Web_Category_Num_TX is text, so numbers are not parsed. For example, "007" and "7" are
		' different values here.
		If Not value Is Nothing  AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Web_Category_Num_TX", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
    'Where clause for column Web_Category_Num_TX
    'Used for Contains Match
	Public Sub SetWhere_Web_Category_Num_TX_Contains(ByVal value As String)
		If Not value Is Nothing  AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Web_Category_Num_TX", value, "String", GalriVik.DataqueryOps.Contains, true)
		End If
	End Sub
    'Where clause for column Web_Category_Num_TX
    'Used for Starts With Match
	Public Sub SetWhere_Web_Category_Num_TX_StartsWith(ByVal value As String)
		If Not value Is Nothing  AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Web_Category_Num_TX", value, "String", GalriVik.DataqueryOps.StartsWith,true)
		End If
	End Sub
    'Where clause for column Web_Category_Num_TX
    'Used for Ends With Match
	Public Sub SetWhere_Web_Category_Num_TX_EndsWith(ByVal value As String)
		If Not value Is Nothing  AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Web_Category_Num_TX", value, "String", GalriVik.DataqueryOps.EndsWith, true)
		End If
	End Sub
	'Where clause for column Web_Category_Num_TX
	'Used for the Equals Operand with the Exact Match Value is set to False
	Public Sub SetWhere_Web_Category_Num_TX_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing  AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Web_Category_Num_TX", value, "String", GalriVik.DataqueryOps._Equals, true)
		End If
	End Sub
    'Where clause for column Web_Category_Num_TX
    'Allows the caller to specify the type of criteria to apply to Web_Category_Num_TX
	Public Sub SetWhere_Web_Category_Num_TX(ByVal value As String, ByVal QueryOption As String)
		' The option codes and empty-option handling are the same as in SetWhere_Name_TX.
		If Not value Is Nothing  AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then	' Value Contains Query string
				m_DataQuery.AddCriteria("Web_Category_Num_TX", value, "String", GalriVik.DataqueryOps.Contains,true)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then	' Exact Match
				m_DataQuery.AddCriteria("Web_Category_Num_TX", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then	' Starts With
				m_DataQuery.AddCriteria("Web_Category_Num_TX", value, "String", GalriVik.DataqueryOps.StartsWith,true)
			ElseIf QueryOption = "EW" Then	' Ends With
				m_DataQuery.AddCriteria("Web_Category_Num_TX", value, "String", GalriVik.DataqueryOps.EndsWith,true)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then ' Exact match without CSI
				m_DataQuery.AddCriteria("Web_Category_Num_TX", value, "String", GalriVik.DataqueryOps._Equals,true)
			End If
		End If
	End Sub
    'Where clause for column Web_Category_Num_TX
    'Used for IN List Membership
	Public Sub SetWhere_Web_Category_Num_TX_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim qry As GalriVik.DataQueryCriteria
			qry = MyBase.DataQuery.NewQueryCriteria
			qry.colname = "Web_Category_Num_TX"
			qry.op = GalriVik.DataqueryOps.InQuery
			qry.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Web_Category_Num_TX_IsNull()
		m_DataQuery.AddCriteria("Web_Category_Num_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Web_Category_Num_TX_IsNotNull()
		m_DataQuery.AddCriteria("Web_Category_Num_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			' A string that IsDate rejects adds no criterion. Both IsDate and CDate parse using
			' the current culture, so the same text can yield different dates on servers with
			' different regional settings.
			If IsDate(value) Then
				' The full date and time are compared with no truncation. Use
				' SetWhere_Creat_DT_DateTrunc to match a whole day.
				m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		' The two-argument form always truncates the column.
		SetWhere_Creat_DT_Range(StartValue, EndValue, true)
	End Sub

    ''' <summary>
    ''' Range query based on date values for column Creat_DT.
    ''' </summary>
    ''' <param name="StartValue">
    ''' First date of the range. If the value is empty or not a date no criteria is added.
    ''' </param>
    ''' <param name="EndValue">
    ''' Last date of the range. If the value is not a date the criteria matches the start date only.
    ''' </param>
    ''' <param name="TruncDateField">
    ''' True to use trunc( column ) as the column in the where clause. False to cause the query proc to use only 'column' to the left side of the criteria. This value defautls to True
    ''' </param>
    ''' <remarks></remarks>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		' Only StartValue is checked for blank. EndValue may be Nothing or empty, and IsDate then
		' returns False.
		If Not StartValue Is Nothing  AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
			' Both ends must parse to get Between. The ends are used in the order given and are
			' not swapped.
			If IsDate(StartValue) AndAlso Isdate(EndValue) Then
				Dim qry As GalriVik.DataQueryCriteria
				qry = m_DataQuery.NewQueryCriteria
				qry.colname = "Creat_DT"
				qry.value = CDate(StartValue)
				qry.Endvalue = CDate(EndValue)
				qry.op = GalriVik.DataqueryOps.Between
				' With TruncDateField True, the column is compared as trunc(Creat_DT) on the left
				' side of the criterion.
				qry.TruncDate = TruncDateField

			ElseIf IsDate(StartValue) Then
				' If EndValue is missing or not a date, the range becomes an Equals match on the
				' start date alone.
				Dim qry As GalriVik.DataQueryCriteria
				qry = m_DataQuery.NewQueryCriteria
				qry.colname = "Creat_DT"
				qry.value = CDate(StartValue)
				qry.op = GalriVik.DataqueryOps._Equals
				qry.TruncDate = TruncDateField
				qry.DataType = "DateTime"
			End If
		End If
	End Sub
	''' <summary>
	''' Matches any time on the given day. TruncDate is always True here, whatever the range methods
	''' default to.
	''' </summary>
	Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsDate(value)  Then
                ' convert the supplied value to a truncated date and use Equals operator
                ' the 'Truncate' property of the DataQuery object should be set to true so that the database column 
                ' is also dropped to the begining of the day
				Dim Qry As GalriVik.DataQueryCriteria
				Qry = m_DataQuery.NewQueryCriteria
				Qry.colname = "Creat_DT"
				Qry.value = CDate(value)
				Qry.op = GalriVik.DataqueryOps._Equals
				Qry.TruncDate = True
				Qry.DataType = "DateTime"
			End If
		End If
	End Sub
	''' <summary>
	''' The DateTime is passed as-is with no blank or validity check. An unset DateTime still adds a
	''' criterion. Neither end is truncated.
	''' </summary>
	Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub
	''' <summary>
	''' This is a strict less-than, so the given instant itself is excluded.
	''' </summary>
	Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
	End Sub
	Public Sub SetWhere_Creat_DT_IsNull()
		m_DataQuery.AddCriteria("Creat_DT",String.Empty,"DateTime",GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Creat_DT_IsNotNull()
		m_DataQuery.AddCriteria("Creat_DT",String.Empty, "DateTime",GalriVik.DataqueryOps.IsNotNull)
	End Sub
    'Where clause for column Creat_BY
    'Used for Exact Match
	Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
		' The creator name is matched as given, after the same blank check as the Name_TX methods.
		If Not value Is Nothing  AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
    'Where clause for column Creat_BY
    'Used for Contains Match
	Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
		If Not value Is Nothing  AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, true)
		End If
	End Sub
    'Where clause for column Creat_BY
    'Used for Starts With Match
	Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
		If Not value Is Nothing  AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith,true)
		End If
	End Sub
    'Where clause for column Creat_BY
    'Used for Ends With Match
	Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
		If Not value Is Nothing  AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, true)
		End If
	End Sub
	'Where clause for column Creat_BY
	'Used for the Equals Operand with the Exact Match Value is set to False
	Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing  AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, true)
		End If
	End Sub
    'Where clause for column Creat_BY
    'Allows the caller to specify the type of criteria to apply to Creat_BY
	Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
		' The option codes are the same as in SetWhere_Name_TX. An empty or Nothing option gives
		' the case-sensitive Equals match.
		If Not value Is Nothing  AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then	' Value Contains Query string
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains,true)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then	' Exact Match
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then	' Starts With
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith,true)
			ElseIf QueryOption = "EW" Then	' Ends With
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith,true)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then ' Exact match without CSI
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals,true)
			End If
		End If
	End Sub
    'Where clause for column Creat_BY
    'Used for IN List Membership
	Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
		' An empty list adds nothing, and a Nothing list throws on Count.
		If values.Count > 0 Then
			Dim qry As GalriVik.DataQueryCriteria
			qry = MyBase.DataQuery.NewQueryCriteria
			qry.colname = "Creat_BY"
			qry.op = GalriVik.DataqueryOps.InQuery
			qry.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Creat_BY_IsNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Creat_BY_IsNotNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			' This has the same culture-dependent parsing as SetWhere_Creat_DT_Equals. Time of day
			' takes part in the comparison.
			If IsDate(value) Then
				m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub
    ''' <summary>
    ''' Range query based on date values
    ''' </summary>
    ''' <param name="StartValue"></param>
    ''' <param name="EndValue"></param>
    ''' <remarks></remarks>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		' This defaults TruncDateField to True, the same as the Creat_DT range.
		SetWhere_Mod_DT_Range(StartValue, EndValue, true)
	End Sub
    ''' <summary>
    ''' Query based on Date ranges. The TruncDateField parameter should be set as 
    ''' appropriate for the caller's QueryHelper object to avoid a SQL sever date/prec error.
    ''' </summary>
    ''' <param name="StartValue"></param>
    ''' <param name="EndValue"></param>
    ''' <param name="TruncDateField"></param>
    ''' <remarks></remarks>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		' Only StartValue is required. EndValue that is missing or not a date turns the range into
		' an Equals match on the start date.
		If Not StartValue Is Nothing  AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
			' The ends are taken in the order given. A start after the end is passed through
			' unchanged.
			If IsDate(StartValue) AndAlso Isdate(EndValue) Then
				Dim qry As GalriVik.DataQueryCriteria
				qry = m_DataQuery.NewQueryCriteria
				qry.colname = "Mod_DT"
				qry.value = CDate(StartValue)
				qry.Endvalue = CDate(EndValue)
				qry.op = GalriVik.DataqueryOps.Between
				qry.TruncDate = TruncDateField

			ElseIf IsDate(StartValue) Then
				Dim qry As GalriVik.DataQueryCriteria
				qry = m_DataQuery.NewQueryCriteria
				qry.colname = "Mod_DT"
				qry.value = CDate(StartValue)
				qry.op = GalriVik.DataqueryOps._Equals
				qry.TruncDate = TruncDateField
				qry.DataType = "DateTime"
			End If
		End If
	End Sub
	''' <summary>
	''' Matches every time on the given day by truncating both sides.
	''' </summary>
	Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsDate(value)  Then
                ' convert the supplied value to a truncated date and use Equals operator
                ' the 'Truncate' property of the DataQuery object should be set to true so that the database column 
                ' is also dropped to the begining of the day
				Dim Qry As GalriVik.DataQueryCriteria
				Qry = m_DataQuery.NewQueryCriteria
				Qry.colname = "Mod_DT"
				Qry.value = CDate(value)
				Qry.op = GalriVik.DataqueryOps._Equals
				Qry.TruncDate = True
				Qry.DataType = "DateTime"
			End If
		End If
	End Sub
	''' <summary>
	''' This has no validation of the DateTime, and no truncation.
	''' </summary>
	Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub
	''' <summary>
	''' This is a strict less-than, so the given instant itself is excluded.
	''' </summary>
	Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
	End Sub
	Public Sub SetWhere_Mod_DT_IsNull()
		m_DataQuery.AddCriteria("Mod_DT",String.Empty,"DateTime",GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Mod_DT_IsNotNull()
		m_DataQuery.AddCriteria("Mod_DT",String.Empty, "DateTime",GalriVik.DataqueryOps.IsNotNull)
	End Sub
    'Where clause for column Mod_BY
    'Used for Exact Match
	Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
		' Mod_BY takes the same blank check and untrimmed value as the other text columns.
		If Not value Is Nothing  AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
    'Where clause for column Mod_BY
    'Used for Contains Match
	Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
		If Not value Is Nothing  AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, true)
		End If
	End Sub
    'Where clause for column Mod_BY
    'Used for Starts With Match
	Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
		If Not value Is Nothing  AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith,true)
		End If
	End Sub
    'Where clause for column Mod_BY
    'Used for Ends With Match
	Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
		If Not value Is Nothing  AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, true)
		End If
	End Sub
	'Where clause for column Mod_BY
	'Used for the Equals Operand with the Exact Match Value is set to False
	Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing  AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, true)
		End If
	End Sub
    'Where clause for column Mod_BY
    'Allows the caller to specify the type of criteria to apply to Mod_BY
	Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
		' The option codes are the same as in SetWhere_Name_TX.
		If Not value Is Nothing  AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then	' Value Contains Query string
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains,true)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then	' Exact Match
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then	' Starts With
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith,true)
			ElseIf QueryOption = "EW" Then	' Ends With
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith,true)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then ' Exact match without CSI
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals,true)
			End If
		End If
	End Sub
    'Where clause for column Mod_BY
    'Used for IN List Membership
	Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim qry As GalriVik.DataQueryCriteria
			qry = MyBase.DataQuery.NewQueryCriteria
			qry.colname = "Mod_BY"
			qry.op = GalriVik.DataqueryOps.InQuery
			qry.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Mod_BY_IsNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Mod_BY_IsNotNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
    'Where clause for column Activ_YN
    'Used for Exact Match
	Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
		' Any non-blank string is accepted. The value is not checked against Y or N, and its case
		' is kept.
		If Not value Is Nothing  AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
    'Where clause for column Activ_YN
    'Used for Contains Match
	Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
		If Not value Is Nothing  AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, true)
		End If
	End Sub
    'Where clause for column Activ_YN
    'Used for Starts With Match
	Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
		If Not value Is Nothing  AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith,true)
		End If
	End Sub
    'Where clause for column Activ_YN
    'Used for Ends With Match
	Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
		If Not value Is Nothing  AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, true)
		End If
	End Sub
	'Where clause for column Activ_YN
	'Used for the Equals Operand with the Exact Match Value is set to False
	Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing  AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, true)
		End If
	End Sub
    'Where clause for column Activ_YN
    'Allows the caller to specify the type of criteria to apply to Activ_YN
	Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
		' The option codes are the same as in SetWhere_Name_TX. An empty option gives the
		' case-sensitive Equals match.
		If Not value Is Nothing  AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then	' Value Contains Query string
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains,true)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then	' Exact Match
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then	' Starts With
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith,true)
			ElseIf QueryOption = "EW" Then	' Ends With
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith,true)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then ' Exact match without CSI
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals,true)
			End If
		End If
	End Sub
    'Where clause for column Activ_YN
    'Used for IN List Membership
	Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
		' An empty list adds nothing, and a Nothing list throws on Count.
		If values.Count > 0 Then
			Dim qry As GalriVik.DataQueryCriteria
			qry = MyBase.DataQuery.NewQueryCriteria
			qry.colname = "Activ_YN"
			qry.op = GalriVik.DataqueryOps.InQuery
			qry.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' This matches rows whose Activ_YN is unset, which are distinct from rows holding any Y or N
	''' value.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IsNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Activ_YN_IsNotNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	
End Class
