''' <summary>
''' Builds filter criteria for a query over a table with a code column, a name, creation and
''' modification audit columns and an active flag, by appending entries to the m_DataQuery object
''' inherited from the base helper. Each string column has a family of setters: equals, contains,
''' starts-with, ends-with, a no-case equals, an option-code dispatcher and an is-null test. Each
''' date column has equals, range, truncated-day equals, greater-than, less-than and is-null. Calls
''' accumulate: each setter that passes its guard adds one more criterion and none removes earlier
''' ones, so a caller builds a filter by making several calls before the query runs. Blank or
''' unparseable input is dropped silently rather than raising an error.
''' </summary>
Public Class refCustomUserDropdown28QueryHelper
    Inherits GalriVik.BaseQueryHelper

#Region "refCustomUserDropdown28Query Methods - Add Query Criteria to Query"
	''' <summary>
	''' if not nothing
	''' Entry point to Set criteria for Ref_Custom_User_Dropdown_28_CD	''' </summary>
	Public Sub SetWhere_Ref_Custom_User_Dropdown_28_CD_Equals(ByVal value As String)
		' Null, empty or whitespace-only input adds no criterion, so raw form fields can be passed
		' straight in. The test uses the trimmed text but the untrimmed value is what gets stored,
		' so surrounding spaces still reach the comparison.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			' Plain equality with no trailing flag; that missing flag is the only difference from
			' the EqualsNoCase entry below.
			m_DataQuery.AddCriteria("Ref_Custom_User_Dropdown_28_CD", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Ref_Custom_User_Dropdown_28_CD_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			' The trailing True is passed for every pattern match (contains, starts-with,
			' ends-with) and for EqualsNoCase, but never for plain Equals.
			m_DataQuery.AddCriteria("Ref_Custom_User_Dropdown_28_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Ref_Custom_User_Dropdown_28_CD_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Ref_Custom_User_Dropdown_28_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Ref_Custom_User_Dropdown_28_CD_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Ref_Custom_User_Dropdown_28_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Ref_Custom_User_Dropdown_28_CD_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			' Same operator as SetWhere_Ref_Custom_User_Dropdown_28_CD_Equals; only the added True
			' argument separates the two stored entries.
			m_DataQuery.AddCriteria("Ref_Custom_User_Dropdown_28_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Lets one selector value choose the match type. The recognised codes are C, E, SW, EW and
	''' ENC; any other code, including lowercase forms, leaves the query unchanged even when value
	''' is filled.
	''' </summary>
	Public Sub SetWhere_Ref_Custom_User_Dropdown_28_CD(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Ref_Custom_User_Dropdown_28_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("Ref_Custom_User_Dropdown_28_CD", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Ref_Custom_User_Dropdown_28_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Ref_Custom_User_Dropdown_28_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("Ref_Custom_User_Dropdown_28_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	Public Sub SetWhere_Ref_Custom_User_Dropdown_28_CD_IsNull()
		' Has no input and so no guard. String.Empty fills the value slot, and calling this twice
		' adds two identical entries.
		m_DataQuery.AddCriteria("Ref_Custom_User_Dropdown_28_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' if not nothing
	''' Entry point to Set criteria for Name_TX	''' </summary>
	Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
		' Same guard and operator set as the code column above; only the column name differs.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Example: ("smi", "SW") adds a StartsWith entry with the True flag; ("smi", "X") adds
	''' nothing; ("smi", "") adds a plain equality.
	''' </summary>
	Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' Adds the is-null test unconditionally, alongside any other Name_TX criteria already added.
	''' </summary>
	Public Sub SetWhere_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' if not nothing
	''' Entry point to Set criteria for Creat_DT	''' </summary>
	Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
		' The text guard runs before the date test, so a blank string never reaches IsDate.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			' IsDate filters out text that won't convert, so the CType below is only reached for
			' parseable input. A non-date string adds nothing and raises no error. Parsing follows
			' the current culture's date rules.
			If IsDate(value) Then 
				' The value is stored as a Date with DataType "DateTime", unlike the string
				' columns, which pass the text as given.
				m_DataQuery.AddCriteria("Creat_DT", CType(value, Date), "DateTime", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' if not nothing
	''' Entry point to Set criteria for Creat_DT	''' This test if variables DataBetween	''' </summary>
	''' <param name="StartValue">Start Value.</param>
	''' <param name="EndValue">End Value.</param>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		' The two-argument form always truncates the column, so the range compares whole days.
		SetWhere_Creat_DT_Range(StartValue, EndValue, True)
	End Sub
	''' <summary>
	''' if not nothing
	''' Entry point to Set criteria for Creat_DT	''' This test if variables DataBetween	''' </summary>
	''' <param name="StartValue">Start Value.</param>
	''' <param name="EndValue">End Value.</param>
	''' <param name="TruncDateField">True will trunc the SQL date field .</param>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		' Only StartValue gets the blank check. A blank start means no criterion at all, even when
		' EndValue is a valid date.
		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
			' IsDate returns False for Nothing or blank text, so a missing end falls to the
			' single-date branch rather than failing.
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				' Filled field by field through NewQueryCriteria, because a range needs Endvalue
				' and TruncDate, which none of the AddCriteria calls in this class pass.
				With MyBase.m_DataQuery.NewQueryCriteria
					.colname = "Creat_DT"
					.value = CType(StartValue, Date)
					.Endvalue = CType(EndValue, Date)
					.op = GalriVik.DataqueryOps.Between
					.TruncDate = TruncDateField
				End With
			Else
				' Example: a valid start with EndValue "" gives one equality entry on the start
				' date, honouring TruncDateField. An invalid start with a valid end gives nothing.
				If IsDate(StartValue) Then 
					With MyBase.m_DataQuery.NewQueryCriteria
						.colname = "Creat_DT"
						.value = CType(StartValue, Date)
						.op = GalriVik.DataqueryOps._Equals
						.TruncDate = TruncDateField
						' This branch sets DataType to "DateTime"; the Between branch above leaves
						' DataType unset.
						.DataType = "DateTime"
					End With
				End If
			End If
		End If
	End Sub
	''' <summary>
	''' if not nothing
	''' Entry point to Set criteria for Creat_DT	''' </summary>
	Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
		' Equivalent in effect to SetWhere_Creat_DT_Range(value, "", True): both build an equality
		' entry with TruncDate True and DataType "DateTime". Here truncation cannot be turned off.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsDate(value) Then 
				With MyBase.m_DataQuery.NewQueryCriteria
					.colname = "Creat_DT"
					.value = CType(value, Date)
					.op = GalriVik.DataqueryOps._Equals
					.TruncDate = True
					.DataType = "DateTime"
				End With
			End If
		End If
	End Sub
	''' <summary>
	''' Takes a Date, not text, so there is no parse step or blank guard. Date is a value type, so
	''' passing Nothing gives the default Date value, and that becomes the criterion.
	''' </summary>
	Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
			m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub
	''' <summary>
	''' Calling this with GreaterThan adds two separate entries rather than one Between entry, and
	''' neither sets the TruncDate flag that the range methods use.
	''' </summary>
	Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
			m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
	End Sub
	Public Sub SetWhere_Creat_DT_IsNull()
		' Same pattern as the string is-null setters, but tagged "DateTime" while still carrying
		' String.Empty as its value.
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' if not nothing
	''' Entry point to Set criteria for Creat_BY	''' </summary>
	Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
		' Same guard and operator set as Name_TX; only the column name differs.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Same dispatch as the other string columns: C, E or empty, SW, EW and ENC. Unknown codes add
	''' nothing.
	''' </summary>
	Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' Adds the is-null test with no input check, like the other IsNull setters.
	''' </summary>
	Public Sub SetWhere_Creat_BY_IsNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' if not nothing
	''' Entry point to Set criteria for Mod_DT	''' </summary>
	Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
		' Mirrors the Creat_DT equality setter: text that is blank or not a date is dropped
		' silently.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsDate(value) Then 
				m_DataQuery.AddCriteria("Mod_DT", CType(value, Date), "DateTime", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
	''' if not nothing
	''' Entry point to Set criteria for Mod_DT	''' This test if variables DataBetween	''' </summary>
	''' <param name="StartValue">Start Value.</param>
	''' <param name="EndValue">End Value.</param>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		' Defaults to truncation, the same as the Creat_DT two-argument range.
		SetWhere_Mod_DT_Range(StartValue, EndValue, True)
	End Sub
	''' <summary>
	''' if not nothing
	''' Entry point to Set criteria for Mod_DT	''' This test if variables DataBetween	''' </summary>
	''' <param name="StartValue">Start Value.</param>
	''' <param name="EndValue">End Value.</param>
	''' <param name="TruncDateField">True will trunc the SQL date field .</param>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		' As with Creat_DT, only the start value decides whether anything is added. A missing
		' start with a valid end adds nothing.
		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
			' Both ends must parse for a Between entry. If only the start parses, the else branch
			' narrows the filter to that single date.
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				With MyBase.m_DataQuery.NewQueryCriteria
					.colname = "Mod_DT"
					.value = CType(StartValue, Date)
					.Endvalue = CType(EndValue, Date)
					.op = GalriVik.DataqueryOps.Between
					.TruncDate = TruncDateField
				End With
			Else
				' Example: ("bad", valid end) adds nothing; (valid start, "bad") adds an equality
				' on the start date.
				If IsDate(StartValue) Then 
					With MyBase.m_DataQuery.NewQueryCriteria
						.colname = "Mod_DT"
						.value = CType(StartValue, Date)
						.op = GalriVik.DataqueryOps._Equals
						.TruncDate = TruncDateField
						.DataType = "DateTime"
					End With
				End If
			End If
		End If
	End Sub
	''' <summary>
	''' if not nothing
	''' Entry point to Set criteria for Mod_DT	''' </summary>
	Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
		' Always truncates, whatever setting the range overloads would use; otherwise it behaves
		' like Range with a blank end.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsDate(value) Then 
				With MyBase.m_DataQuery.NewQueryCriteria
					.colname = "Mod_DT"
					.value = CType(value, Date)
					.op = GalriVik.DataqueryOps._Equals
					.TruncDate = True
					.DataType = "DateTime"
				End With
			End If
		End If
	End Sub
	''' <summary>
	''' No guard is needed because a Date argument can't be blank. Each call adds its own entry, so
	''' repeated calls stack up.
	''' </summary>
	Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
			m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub
	Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
			m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
	End Sub
	''' <summary>
	''' Tagged "DateTime" with String.Empty as its value, the same as the Creat_DT is-null setter.
	''' </summary>
	Public Sub SetWhere_Mod_DT_IsNull()
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' if not nothing
	''' Entry point to Set criteria for Mod_BY	''' </summary>
	Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
		' Same string-column pattern; the untrimmed value is stored when it passes the blank
		' check.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Example: ("abc", "ENC") adds an equality entry with the True flag; ("abc", Nothing) adds a
	''' plain equality, because Nothing compares equal to the empty string.
	''' </summary>
	Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' Adds the is-null test with no input check, like the other IsNull setters.
	''' </summary>
	Public Sub SetWhere_Mod_BY_IsNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' if not nothing
	''' Entry point to Set criteria for Activ_YN	''' </summary>
	Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
		' The flag column is treated as free text. Nothing here limits the value to a fixed set,
		' so any non-blank string becomes an equality criterion.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Pattern matching is offered for this column as for the other string columns, with the same
	''' True flag.
	''' </summary>
	Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub
	Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' The same five recognised codes apply here as for the other string columns.
	''' </summary>
	Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub
	''' <summary>
	''' Adds the is-null test on the flag column unconditionally, alongside any other Activ_YN
	''' criteria already added.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IsNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

#End Region

End Class
