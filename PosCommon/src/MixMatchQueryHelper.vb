Option Explicit On
Option Strict On

Imports System.Xml.Serialization

Imports GalriVik
Imports GalriVik.DataQueryOps
Imports GalriVik.DataQueryCriteria

''' -----------------------------------------------------------------------------
''' <summary>
''' This is the Query Helper layer class for Mix Match
''' </summary>
''' <remarks>
''' </remarks>
''' -----------------------------------------------------------------------------
Public Class MixMatchQueryHelper
	Inherits GalriVik.BaseQueryHelper

#Region " Where Methods "

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Mix_Match_ID'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Mix_Match_ID_Equals(ByVal value As String)
		' The ID is added only when the text is numeric and not zero. " 0 " or "0.00" therefore
		' adds nothing, so a zero ID can never be matched through this method. Blank or
		' whitespace-only text also adds nothing.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			' The value goes in as a Decimal, so "12" and "12.0" build the same condition.
			m_DataQuery.AddCriteria("Mix_Match_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Mix_Match_ID'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Mix_Match_ID_GreaterThan(ByVal value As String)
		' Unlike the Equals form there is no zero check, so "0" here adds a condition for IDs
		' above zero.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Mix_Match_ID", value, "Decimal", GreaterThan)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Mix_Match_ID'
	' ''' </summary>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Mix_Match_ID_IsNull()

		' Takes no input and adds the empty-value condition every time it is called. The empty
		' string only fills the value slot.
		m_DataQuery.AddCriteria("Mix_Match_ID", String.Empty, "Decimal", IsNull)

	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Name_TX'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
		' Blank or whitespace-only text adds no condition. The text passed on is the untrimmed
		' original, so " Spring " keeps its spaces in the comparison.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Name_TX'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
		' The trailing True is the no-case flag from the option table. The contains, starts-with
		' and ends-with forms all pass it.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", Contains, True)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Name_TX'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", StartsWith, True)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Name_TX'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", EndsWith, True)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Name_TX'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
		' This is the Equals form plus the trailing True, which makes it the no-case equality
		' listed as "ENC" in the option table.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Name_TX'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <param name="QueryOption">
	''' Use One of these string values to specify your operator: (default to E)
	''' "C" --> "Like "%Value%"
	''' "E" --> "="
	''' "SW" --> "Like "value%"
	''' "EW" --> "Like "%value"
	''' "ENC" --> "= nocase"
	''' </param>
	' ''' <remarks>
	''' Use One of these string values to specify your operator:
	''' "C" --> "Like "%Value%"
	''' "E" --> "="
	''' "SW" --> "Like "value%"
	''' "EW" --> "Like "%value"
	''' "ENC" --> "= nocase"
	''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)

		' The value is checked before the option, so blank text adds nothing whatever option is
		' given.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

			' Visual Basic's = on strings treats Nothing as empty, so a missing option lands on
			' the "E" branch. An option other than the five listed matches no branch and adds no
			' condition. The option is compared case-sensitively, so "c" is not "C".
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Name_TX", value, "String", Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Name_TX", value, "String", StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Name_TX", value, "String", EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' An empty option never reaches this test because the "E" branch above has already
				' taken it. Only "ENC" selects the no-case equality.
				m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)

			End If
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Name_TX'
	' ''' </summary>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Name_TX_IsNull()

		m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", IsNull)

	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Ref_Mix_Match_CD'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Ref_Mix_Match_CD_Equals(ByVal value As String)
		' Same rules as the Name_TX filters: blank text adds nothing and the untrimmed text is
		' what gets compared.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Ref_Mix_Match_CD'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Ref_Mix_Match_CD_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", Contains, True)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Ref_Mix_Match_CD'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Ref_Mix_Match_CD_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", StartsWith, True)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Ref_Mix_Match_CD'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Ref_Mix_Match_CD_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", EndsWith, True)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Ref_Mix_Match_CD'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Ref_Mix_Match_CD_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Ref_Mix_Match_CD'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <param name="QueryOption">
	''' Use One of these string values to specify your operator: (default to E)
	''' "C" --> "Like "%Value%"
	''' "E" --> "="
	''' "SW" --> "Like "value%"
	''' "EW" --> "Like "%value"
	''' "ENC" --> "= nocase"
	''' </param>
	' ''' <remarks>
	''' Use One of these string values to specify your operator:
	''' "C" --> "Like "%Value%"
	''' "E" --> "="
	''' "SW" --> "Like "value%"
	''' "EW" --> "Like "%value"
	''' "ENC" --> "= nocase"
	''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Ref_Mix_Match_CD(ByVal value As String, ByVal QueryOption As String)

		' Same option handling as SetWhere_Name_TX. A missing option means exact match, and an
		' unlisted option adds nothing.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' Reached only with "ENC", since an empty option was taken by the "E" branch.
				m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps._Equals, True)

			End If
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Ref_Mix_Match_CD'
	' ''' </summary>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Ref_Mix_Match_CD_IsNull()

		m_DataQuery.AddCriteria("Ref_Mix_Match_CD", String.Empty, "String", IsNull)

	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Creat_DT'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
		' Text that IsDate rejects adds no condition, and no error is raised. IsDate and CDate
		' parse with the current culture, so the same text can be read as a different day on
		' machines with other regional settings.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
			m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Creat_DT'
	' ''' </summary>
	' ''' <param name="StartValue"></param>
	' ''' <param name="EndValue"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		' The two-argument form always passes True, so callers get the truncating behaviour unless
		' they use the three-argument overload.
		SetWhere_Creat_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Creat_DT'
	' ''' </summary>
	' ''' <param name="StartValue"></param>
	' ''' <param name="EndValue"></param>
	' ''' <param name="TruncDateField"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		' Only the start value decides whether anything is added. A blank, missing or unparsable
		' start adds nothing, even when the end date is valid.
		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
			' IsDate returns False for Nothing, so a missing end date falls through to the
			' start-only branch below instead of failing.
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				With m_DataQuery.NewQueryCriteria()
					.colname = "Creat_DT"
					' The start and end are not reordered, so a start later than the end goes into
					' the range exactly as given.
					.value = CDate(StartValue)
					.Endvalue = CDate(EndValue)
					.op = Between
					.TruncDate = TruncDateField
				End With
			ElseIf IsDate(StartValue) Then
				With m_DataQuery.NewQueryCriteria()
					.colname = "Creat_DT"
					.value = CDate(StartValue)
					.op = DataqueryOps._Equals
					.TruncDate = TruncDateField
					.DataType = "DateTime"
				End With
			End If
		End If
	End Sub

	''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	'  ''' Column 'Creat_DT'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
		' Behaves like the start-only branch of the range, but with truncation always on.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
			With m_DataQuery.NewQueryCriteria()
				.colname = "Creat_DT"
				.value = CDate(value)
				.op = DataqueryOps._Equals
				.TruncDate = True
				.DataType = "DateTime"
			End With
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Creat_DT'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
		' Date is a value type, so this always adds a condition. Passing Nothing gives
		' Date.MinValue.
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GreaterThan)
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Creat_DT'
	' ''' </summary>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Creat_DT_IsNull()

		' Adds the empty-value condition unconditionally. The DataType tag still says DateTime
		' even though the value slot holds an empty string.
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", IsNull)

	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Creat_BY'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
		' Same rules as the other text filters: whitespace-only input adds nothing and the value
		' is not trimmed.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Creat_BY'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", Contains, True)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Creat_BY'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", StartsWith, True)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Creat_BY'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", EndsWith, True)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Creat_BY'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Creat_BY'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <param name="QueryOption">
	''' Use One of these string values to specify your operator: (default to E)
	''' "C" --> "Like "%Value%"
	''' "E" --> "="
	''' "SW" --> "Like "value%"
	''' "EW" --> "Like "%value"
	''' "ENC" --> "= nocase"
	''' </param>
	' ''' <remarks>
	''' Use One of these string values to specify your operator:
	''' "C" --> "Like "%Value%"
	''' "E" --> "="
	''' "SW" --> "Like "value%"
	''' "EW" --> "Like "%value"
	''' "ENC" --> "= nocase"
	''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)

		' Same option handling as SetWhere_Name_TX. Missing means exact match, "ENC" means no-case
		' equality, and anything unlisted adds nothing.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' Reached only with "ENC", since an empty option was taken by the "E" branch.
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)

			End If
		End If
	End Sub

	''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Creat_BY'
	' ''' </summary>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Creat_BY_IsNull()

		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", IsNull)

	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Mod_DT'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
		' Same parsing rules as SetWhere_Creat_DT_Equals. Unparsable text is dropped silently, and
		' parsing follows the current culture.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
			m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Mod_DT'
	' ''' </summary>
	' ''' <param name="StartValue"></param>
	' ''' <param name="EndValue"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		' Defaults to truncation, the same as the Creat_DT range.
		SetWhere_Mod_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Mod_DT'
	' ''' </summary>
	' ''' <param name="StartValue"></param>
	' ''' <param name="EndValue"></param>
	' ''' <param name="TruncDateField"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		' As with Creat_DT, the start value alone gates the filter. A bad start discards a good
		' end.
		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				With m_DataQuery.NewQueryCriteria()
					.colname = "Mod_DT"
					.value = CDate(StartValue)
					.Endvalue = CDate(EndValue)
					.op = Between
					.TruncDate = TruncDateField
				End With
			ElseIf IsDate(StartValue) Then
				With m_DataQuery.NewQueryCriteria()
					.colname = "Mod_DT"
					.value = CDate(StartValue)
					.op = DataqueryOps._Equals
					.TruncDate = TruncDateField
					.DataType = "DateTime"
				End With
			End If
		End If
	End Sub

	''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	'  ''' Column 'Mod_DT'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
		' The start-only range branch with truncation forced on.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
			With m_DataQuery.NewQueryCriteria()
				.colname = "Mod_DT"
				.value = CDate(value)
				.op = DataqueryOps._Equals
				.TruncDate = True
				.DataType = "DateTime"
			End With
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Mod_DT'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
		' Always adds a condition. A Nothing argument arrives as Date.MinValue.
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GreaterThan)
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Mod_DT'
	' ''' </summary>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Mod_DT_IsNull()

		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", IsNull)

	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Mod_BY'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
		' Same rules as the other text filters: whitespace-only input adds nothing and the value
		' is not trimmed.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Mod_BY'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", Contains, True)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Mod_BY'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", StartsWith, True)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Mod_BY'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", EndsWith, True)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Mod_BY'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Mod_BY'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <param name="QueryOption">
	''' Use One of these string values to specify your operator: (default to E)
	''' "C" --> "Like "%Value%"
	''' "E" --> "="
	''' "SW" --> "Like "value%"
	''' "EW" --> "Like "%value"
	''' "ENC" --> "= nocase"
	''' </param>
	' ''' <remarks>
	''' Use One of these string values to specify your operator:
	''' "C" --> "Like "%Value%"
	''' "E" --> "="
	''' "SW" --> "Like "value%"
	''' "EW" --> "Like "%value"
	''' "ENC" --> "= nocase"
	''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)

		' Same option handling as SetWhere_Name_TX, including the empty option resolving to "E".
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)

			End If
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Mod_BY'
	' ''' </summary>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Mod_BY_IsNull()

		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", IsNull)

	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Activ_YN'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
		' The YN columns take free text here and the value is not checked against any fixed set.
		' Lowercase text only matches through the no-case forms.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Activ_YN'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", Contains, True)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Activ_YN'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", StartsWith, True)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Activ_YN'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", EndsWith, True)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Activ_YN'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Activ_YN'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <param name="QueryOption">
	''' Use One of these string values to specify your operator: (default to E)
	''' "C" --> "Like "%Value%"
	''' "E" --> "="
	''' "SW" --> "Like "value%"
	''' "EW" --> "Like "%value"
	''' "ENC" --> "= nocase"
	''' </param>
	' ''' <remarks>
	''' Use One of these string values to specify your operator:
	''' "C" --> "Like "%Value%"
	''' "E" --> "="
	''' "SW" --> "Like "value%"
	''' "EW" --> "Like "%value"
	''' "ENC" --> "= nocase"
	''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)

		' Same option handling as SetWhere_Name_TX. Pattern options on a flag column still pass
		' through unchanged.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)

			End If
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Activ_YN'
	' ''' </summary>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Activ_YN_IsNull()

		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", IsNull)

	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Coupon_TX'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Coupon_TX_Equals(ByVal value As String)
		' Same rules as the other text filters: whitespace-only input adds nothing and the value
		' is not trimmed.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Coupon_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Coupon_TX'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Coupon_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Coupon_TX", value, "String", Contains, True)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Coupon_TX'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Coupon_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Coupon_TX", value, "String", StartsWith, True)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Coupon_TX'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Coupon_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Coupon_TX", value, "String", EndsWith, True)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Coupon_TX'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Coupon_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Coupon_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Coupon_TX'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <param name="QueryOption">
	''' Use One of these string values to specify your operator: (default to E)
	''' "C" --> "Like "%Value%"
	''' "E" --> "="
	''' "SW" --> "Like "value%"
	''' "EW" --> "Like "%value"
	''' "ENC" --> "= nocase"
	''' </param>
	' ''' <remarks>
	''' Use One of these string values to specify your operator:
	''' "C" --> "Like "%Value%"
	''' "E" --> "="
	''' "SW" --> "Like "value%"
	''' "EW" --> "Like "%value"
	''' "ENC" --> "= nocase"
	''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Coupon_TX(ByVal value As String, ByVal QueryOption As String)

		' Same option handling as SetWhere_Name_TX.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Coupon_TX", value, "String", Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Coupon_TX", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Coupon_TX", value, "String", StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Coupon_TX", value, "String", EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Coupon_TX", value, "String", DataqueryOps._Equals, True)

			End If
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Coupon_TX'
	' ''' </summary>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Coupon_TX_IsNull()

		m_DataQuery.AddCriteria("Coupon_TX", String.Empty, "String", IsNull)

	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Ref_Discount_ID'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Ref_Discount_ID_Equals(ByVal value As String)
		' Same rule as the Mix_Match_ID equality: non-numeric or zero text adds nothing, so "0"
		' cannot be used to look for unlinked records. SetWhere_Ref_Discount_ID_IsNull is the way
		' to select records with no discount value.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			' Converted to Decimal, so "7" and "7.00" build the same condition.
			m_DataQuery.AddCriteria("Ref_Discount_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Ref_Discount_ID'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Ref_Discount_ID_GreaterThan(ByVal value As String)
		' No zero check here, so "0" adds a condition for values above zero.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Ref_Discount_ID", value, "Decimal", GreaterThan)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Ref_Discount_ID'
	' ''' </summary>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Ref_Discount_ID_IsNull()

		' Always adds the empty-value condition, whatever other discount filters are set.
		m_DataQuery.AddCriteria("Ref_Discount_ID", String.Empty, "Decimal", IsNull)

	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Discount_All_Items_YN'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Discount_All_Items_YN_Equals(ByVal value As String)
		' Same rules as the other text filters, with no check that the flag text is one of a fixed
		' set.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Discount_All_Items_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Discount_All_Items_YN'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Discount_All_Items_YN_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Discount_All_Items_YN", value, "String", Contains, True)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Discount_All_Items_YN'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Discount_All_Items_YN_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Discount_All_Items_YN", value, "String", StartsWith, True)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Discount_All_Items_YN'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Discount_All_Items_YN_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Discount_All_Items_YN", value, "String", EndsWith, True)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Discount_All_Items_YN'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Discount_All_Items_YN_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Discount_All_Items_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Discount_All_Items_YN'
	' ''' </summary>
	' ''' <param name="value"></param>
	' ''' <param name="QueryOption">
	''' Use One of these string values to specify your operator: (default to E)
	''' "C" --> "Like "%Value%"
	''' "E" --> "="
	''' "SW" --> "Like "value%"
	''' "EW" --> "Like "%value"
	''' "ENC" --> "= nocase"
	''' </param>
	' ''' <remarks>
	''' Use One of these string values to specify your operator:
	''' "C" --> "Like "%Value%"
	''' "E" --> "="
	''' "SW" --> "Like "value%"
	''' "EW" --> "Like "%value"
	''' "ENC" --> "= nocase"
	''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Discount_All_Items_YN(ByVal value As String, ByVal QueryOption As String)

		' Same option handling as SetWhere_Name_TX.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Discount_All_Items_YN", value, "String", Contains, True)

			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Discount_All_Items_YN", value, "String", DataqueryOps._Equals)

			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Discount_All_Items_YN", value, "String", StartsWith, True)

			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Discount_All_Items_YN", value, "String", EndsWith, True)

			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Discount_All_Items_YN", value, "String", DataqueryOps._Equals, True)

			End If
		End If
	End Sub

	' ''' <summary>
	' ''' Add Parmameters to Where Criteria  for
	' ''' Column 'Discount_All_Items_YN'
	' ''' </summary>
	' ''' <remarks>
	' ''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SetWhere_Discount_All_Items_YN_IsNull()

		m_DataQuery.AddCriteria("Discount_All_Items_YN", String.Empty, "String", IsNull)

	End Sub

#End Region

End Class
