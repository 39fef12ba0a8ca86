' Builds filter criteria for a query over a table with a code column, a name column, creator and
' modifier columns, two date columns and an active flag. Each condition is handed to the query
' object that the class inherits from BaseQueryHelper. Each string column gets the same set of
' setters: exact match, contains, starts-with, ends-with, equality with a True flag, an
' option-code dispatcher, an IN list and null checks. The two date columns instead offer parsed
' equality, ranges, truncated equality and strict comparisons. Calls are independent and may come
' in any order, and blank or unparseable inputs add nothing and raise nothing.
Imports GalriVik
''' <summary>
''' Every setter works on the inherited m_DataQuery (or the base DataQuery property), so all
''' criteria set on one instance end up on the same query.
''' </summary>
Public Class RefScaleLocationTypeQueryHelper : Inherits GalriVik.BaseQueryHelper
	''' <summary>
	''' A Nothing, empty or whitespace-only value adds nothing. A non-blank value is passed as
	''' given, untrimmed, so " A1 " keeps its spaces. The Nothing test has to come first because
	''' AndAlso then skips the Trim call that would fail on Nothing.
	''' </summary>
	Public Sub SetWhere_Scale_Location_Type_CD_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			Me.m_DataQuery.AddCriteria("Scale_Location_Type_CD", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Unlike the exact Equals setter, the contains, starts-with and ends-with setters pass True as
	''' the extra AddCriteria argument.
	''' </summary>
	Public Sub SetWhere_Scale_Location_Type_CD_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			Me.m_DataQuery.AddCriteria("Scale_Location_Type_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Scale_Location_Type_CD_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			Me.m_DataQuery.AddCriteria("Scale_Location_Type_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Scale_Location_Type_CD_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			Me.m_DataQuery.AddCriteria("Scale_Location_Type_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' Identical to the Equals setter except for the trailing True argument, which is the same
	''' pairing the dispatcher uses for "E" versus "ENC".
	''' </summary>
	Public Sub SetWhere_Scale_Location_Type_CD_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			Me.m_DataQuery.AddCriteria("Scale_Location_Type_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Maps a short option code to one of the setters above: "C" is contains, "E" or empty is exact
	''' equality, "SW" is starts-with, "EW" is ends-with and "ENC" is equality with the True flag.
	''' The codes are compared exactly, so "c" or any unlisted code adds no criterion. With VB
	''' string equality a QueryOption of Nothing compares equal to String.Empty and therefore takes
	''' the "E" branch.
	''' </summary>
	Public Sub SetWhere_Scale_Location_Type_CD(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				Me.m_DataQuery.AddCriteria("Scale_Location_Type_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				Me.m_DataQuery.AddCriteria("Scale_Location_Type_CD", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				Me.m_DataQuery.AddCriteria("Scale_Location_Type_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				Me.m_DataQuery.AddCriteria("Scale_Location_Type_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				Me.m_DataQuery.AddCriteria("Scale_Location_Type_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' values must not be Nothing, because Count is read without a check, and an empty list leaves
	''' the query untouched. The list reference itself is stored in StaticInValues, so later changes
	''' the caller makes to the same list are seen through the criterion.
	''' </summary>
	Public Sub SetWhere_Scale_Location_Type_CD_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			Dim Criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			Criteria.colname = "Scale_Location_Type_CD"
			Criteria.op = GalriVik.DataqueryOps.InQuery
			Criteria.StaticInValues = values
		End If
	End Sub
	''' <summary>
	''' There is no guard, so every call adds a criterion, and calling both IsNull and IsNotNull for
	''' one column adds both conditions.
	''' </summary>
	Public Sub SetWhere_Scale_Location_Type_CD_IsNull()
		Me.m_DataQuery.AddCriteria("Scale_Location_Type_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Scale_Location_Type_CD_IsNotNull()
		Me.m_DataQuery.AddCriteria("Scale_Location_Type_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Name_TX repeats the code column's setters with the same blank-value guard, under its own
	''' column name.
	''' </summary>
	Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' For example, ("smi", "SW") adds a starts-with criterion, while ("smi", "sw") adds nothing
	''' because the codes are matched case-sensitively.
	''' </summary>
	Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' The same rules apply as for the code column's IN list: the list must not be Nothing, an
	''' empty list adds nothing, and the list is shared by reference.
	''' </summary>
	Public Sub SetWhere_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			Dim Criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			Criteria.colname = "Name_TX"
			Criteria.op = GalriVik.DataqueryOps.InQuery
			Criteria.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Name_TX_IsNull()
		Me.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Name_TX_IsNotNull()
		Me.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Adds a criterion only when the text passes IsDate. CDate parses it under the current
	''' culture, so the same text can give a different date under other regional settings, and text
	''' such as "abc" is dropped without error.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
			Me.m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' This overload always asks for truncation by passing True for TruncDateField.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		SetWhere_Creat_DT_Range(StartValue, EndValue, True)
	End Sub
	''' <summary>
	''' StartValue must be non-blank or nothing is added, even when EndValue is a valid date. If
	''' both strings parse, a between criterion with both bounds is built. If only the start parses,
	''' the call narrows to equality on the start date. That includes an EndValue of Nothing or
	''' blank, since IsDate returns False for those.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				Dim Criteria As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
				Criteria.colname = "Creat_DT"
				Criteria.value = CDate(StartValue)
				Criteria.Endvalue = CDate(EndValue)
				Criteria.op = GalriVik.DataqueryOps.between
				' The caller's TruncDateField decides truncation here, and the two-argument
				' overload passes True.
				Criteria.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
				Dim Criteria As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
				Criteria.colname = "Creat_DT"
				Criteria.value = CDate(StartValue)
				Criteria.op = GalriVik.DataqueryOps._Equals
				Criteria.TruncDate = TruncDateField
				' Only this single-date branch sets DataType explicitly; the between branch keeps
				' whatever NewQueryCriteria supplied.
				Criteria.DataType = "DateTime"
			End If
		End If
	End Sub
	''' <summary>
	''' Same as the single-date path of the range setter, but truncation is always switched on with
	''' no way for the caller to turn it off.
	''' </summary>
	Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
			Dim Criteria As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
			Criteria.colname = "Creat_DT"
			Criteria.value = CDate(value)
			Criteria.op = GalriVik.DataqueryOps._Equals
			Criteria.TruncDate = True
			Criteria.DataType = "DateTime"
		End If
	End Sub
	''' <summary>
	''' Takes an already typed DateTime, so nothing is parsed or checked and every call adds a
	''' criterion; the same holds for LessThan.
	''' </summary>
	Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
		Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub
	Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
		Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
	End Sub
	''' <summary>
	''' The empty value carries no meaning here; the IsNull operator alone decides the condition,
	''' and each call adds one criterion.
	''' </summary>
	Public Sub SetWhere_Creat_DT_IsNull()
		Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Creat_DT_IsNotNull()
		Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Creat_BY uses the same string-column setters, so the blank-value guard applies and values
	''' are passed untrimmed.
	''' </summary>
	Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	''' <summary>
	''' Differs from SetWhere_Creat_BY_Equals only by the trailing True argument.
	''' </summary>
	Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Same code table as the other dispatchers: "C", "E" or empty, "SW", "EW" and "ENC", with any
	''' other code adding nothing.
	''' </summary>
	Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' The list must not be Nothing, and an empty list adds nothing.
	''' </summary>
	Public Sub SetWhere_Creat_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			Dim Criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			Criteria.colname = "Creat_BY"
			Criteria.op = GalriVik.DataqueryOps.InQuery
			Criteria.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Creat_BY_IsNull()
		Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Creat_BY_IsNotNull()
		Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Mod_DT mirrors Creat_DT: the text must pass IsDate and is converted with CDate under the
	''' current culture.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
			Me.m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		SetWhere_Mod_DT_Range(StartValue, EndValue, True)
	End Sub
	''' <summary>
	''' Trace: a valid start with an EndValue of "abc" fails the first test, passes the second, and
	''' becomes an equality criterion on the start date. A blank start adds nothing whatever
	''' EndValue holds.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				Dim Criteria As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
				Criteria.colname = "Mod_DT"
				Criteria.value = CDate(StartValue)
				Criteria.Endvalue = CDate(EndValue)
				Criteria.op = GalriVik.DataqueryOps.between
				Criteria.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
				Dim Criteria As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
				Criteria.colname = "Mod_DT"
				Criteria.value = CDate(StartValue)
				Criteria.op = GalriVik.DataqueryOps._Equals
				Criteria.TruncDate = TruncDateField
				Criteria.DataType = "DateTime"
			End If
		End If
	End Sub
	''' <summary>
	''' Always truncates, unlike the range overload, which lets the caller choose.
	''' </summary>
	Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
			Dim Criteria As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
			Criteria.colname = "Mod_DT"
			Criteria.value = CDate(value)
			Criteria.op = GalriVik.DataqueryOps._Equals
			Criteria.TruncDate = True
			Criteria.DataType = "DateTime"
		End If
	End Sub
	''' <summary>
	''' No validation is done because the parameter is already a DateTime, and each call adds a
	''' criterion.
	''' </summary>
	Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
		Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub
	Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
		Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
	End Sub
	''' <summary>
	''' Unguarded like the other null checks, so repeated calls add repeated criteria.
	''' </summary>
	Public Sub SetWhere_Mod_DT_IsNull()
		Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Mod_DT_IsNotNull()
		Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Mod_BY repeats the string-column setters, including the whitespace-only check that skips
	''' inputs such as "   ".
	''' </summary>
	Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' An unlisted code such as "X" falls through every branch, so the call returns without
	''' touching the query.
	''' </summary>
	Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' The caller's list object itself becomes StaticInValues, and an empty list adds nothing.
	''' </summary>
	Public Sub SetWhere_Mod_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			Dim Criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			Criteria.colname = "Mod_BY"
			Criteria.op = GalriVik.DataqueryOps.InQuery
			Criteria.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Mod_BY_IsNull()
		Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Mod_BY_IsNotNull()
		Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Activ_YN is handled as a plain string column, so every pattern setter applies to it and
	''' nothing limits which values may be passed.
	''' </summary>
	Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' The dispatch is the same as for the other string columns, so for example ("Y", "E") adds
	''' exact equality and ("Y", "ENC") adds equality with the True flag.
	''' </summary>
	Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' The list must not be Nothing, and an empty list adds nothing.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
		If values.Count > 0 Then
			Dim Criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			Criteria.colname = "Activ_YN"
			Criteria.op = GalriVik.DataqueryOps.InQuery
			Criteria.StaticInValues = values
		End If
	End Sub
	Public Sub SetWhere_Activ_YN_IsNull()
		Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Like every null check here, there is no guard, and each call adds one criterion.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IsNotNull()
		Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
End Class
