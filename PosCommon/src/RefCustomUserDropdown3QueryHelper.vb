' Builds search filters for one table by turning caller input into criteria on m_DataQuery, which
' is inherited from BaseQueryHelper. Each public method covers one column and one comparison. The
' text columns share one set of methods: Equals, Contains, StartsWith, EndsWith, EqualsNoCase, a
' dispatcher keyed by an option code, and IsNull. The two date columns get exact, ranged,
' truncated, greater-than, less-than and IsNull filters. Every call adds to the same m_DataQuery,
' and blank or unparsable input is dropped silently rather than reported.
Option Strict Off
Imports GalriVik
Imports Ops = GalriVik.DataqueryOps

''' <summary>
''' Keeps no state of its own; every method writes through the inherited m_DataQuery, and none of
''' them removes or replaces a criterion already added.
''' </summary>
Public Class RefCustomUserDropdown3QueryHelper
	Inherits BaseQueryHelper
#Region "Where Methods"
	Public Sub SetWhere_Ref_Custom_User_Dropdown_3_CD_Equals(ByVal value As String)
    ' A null, empty or whitespace-only value adds no criterion, so an unfilled search field leaves
    ' the column unfiltered. Trim is used only for the test: the untrimmed value is what gets
    ' passed, so " ab " is matched with its spaces.
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
	    m_DataQuery.AddCriteria("Ref_Custom_User_Dropdown_3_CD", value, "String", Ops._Equals)
    End If
	End Sub
	Public Sub SetWhere_Ref_Custom_User_Dropdown_3_CD_Contains(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
	    ' Contains, StartsWith, EndsWith and EqualsNoCase pass a trailing True that the plain
	    ' Equals call leaves out; that flag is the only difference between Equals and
	    ' EqualsNoCase.
	    m_DataQuery.AddCriteria("Ref_Custom_User_Dropdown_3_CD", value, "String", Ops.CONTAINS, True)
    End If
	End Sub
	Public Sub SetWhere_Ref_Custom_User_Dropdown_3_CD_StartsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
	    m_DataQuery.AddCriteria("Ref_Custom_User_Dropdown_3_CD", value, "String", Ops.STARTSWITH, True)
    End If
	End Sub
	Public Sub SetWhere_Ref_Custom_User_Dropdown_3_CD_EndsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
	    m_DataQuery.AddCriteria("Ref_Custom_User_Dropdown_3_CD", value, "String", Ops.ENDSWITH, True)
    End If
	End Sub
	Public Sub SetWhere_Ref_Custom_User_Dropdown_3_CD_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
	    m_DataQuery.AddCriteria("Ref_Custom_User_Dropdown_3_CD", value, "String", Ops._Equals, True)
    End If
	End Sub
	''' <summary>
	''' Maps a short option code to one of the single-operator calls above: C for contains, E for
	''' plain equals, SW for starts with, EW for ends with, ENC for equals with the trailing True.
	''' Any other code adds nothing. VB's = treats Nothing like an empty string, so a Nothing
	''' QueryOption lands in the E branch and gives plain equality.
	''' </summary>
	Public Sub SetWhere_Ref_Custom_User_Dropdown_3_CD(ByVal value As String, ByVal QueryOption As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then
	        m_DataQuery.AddCriteria("Ref_Custom_User_Dropdown_3_CD", value, "String", Ops.CONTAINS, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
	        m_DataQuery.AddCriteria("Ref_Custom_User_Dropdown_3_CD", value, "String", Ops._Equals)
		ElseIf QueryOption = "SW" Then
	        m_DataQuery.AddCriteria("Ref_Custom_User_Dropdown_3_CD", value, "String", Ops.STARTSWITH, True)
		ElseIf QueryOption = "EW" Then
	        m_DataQuery.AddCriteria("Ref_Custom_User_Dropdown_3_CD", value, "String", Ops.ENDSWITH, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Ref_Custom_User_Dropdown_3_CD", value, "String", Ops._Equals, True)
		End If
    End If
	End Sub
	''' <summary>
	''' Has no guard, so each call adds an ISNULL test on the column; it takes no value parameter.
	''' </summary>
	Public Sub SetWhere_Ref_Custom_User_Dropdown_3_CD_IsNull()
		m_DataQuery.AddCriteria("Ref_Custom_User_Dropdown_3_CD", string.Empty, "String", Ops.ISNULL)
	End Sub
	Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
	    m_DataQuery.AddCriteria("Name_TX", value, "String", Ops._Equals)
    End If
	End Sub
	Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
	    m_DataQuery.AddCriteria("Name_TX", value, "String", Ops.CONTAINS, True)
    End If
	End Sub
	Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
	    m_DataQuery.AddCriteria("Name_TX", value, "String", Ops.STARTSWITH, True)
    End If
	End Sub
	Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
	    m_DataQuery.AddCriteria("Name_TX", value, "String", Ops.ENDSWITH, True)
    End If
	End Sub
	Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
	    m_DataQuery.AddCriteria("Name_TX", value, "String", Ops._Equals, True)
    End If
	End Sub
	''' <summary>
	''' Uses the same option codes and fall-through as the Ref_Custom_User_Dropdown_3_CD dispatcher,
	''' applied to Name_TX.
	''' </summary>
	Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then
	        m_DataQuery.AddCriteria("Name_TX", value, "String", Ops.CONTAINS, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
	        m_DataQuery.AddCriteria("Name_TX", value, "String", Ops._Equals)
		ElseIf QueryOption = "SW" Then
	        m_DataQuery.AddCriteria("Name_TX", value, "String", Ops.STARTSWITH, True)
		ElseIf QueryOption = "EW" Then
	        m_DataQuery.AddCriteria("Name_TX", value, "String", Ops.ENDSWITH, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", Ops._Equals, True)
		End If
    End If
	End Sub
	Public Sub SetWhere_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Name_TX", string.Empty, "String", Ops.ISNULL)
	End Sub
	Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
    ' IsDate guards CDate, so text that does not parse as a date is skipped rather than throwing;
    ' both functions parse using the current culture.
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
	    m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", Ops._Equals)
    End If
	End Sub
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
	' The two-argument form always passes True as TruncDateField.
	SetWhere_Creat_DT_Range(StartValue, EndValue, True)
	End Sub
	''' <summary>
	''' A blank StartValue adds nothing, whatever EndValue holds. Two parsable dates give a Between
	''' criterion, a parsable start alone gives an equality on the start date, and an unparsable
	''' start adds nothing even if the end parses.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
			' IsDate(Nothing) is False, so a missing or unparsable EndValue drops to the
			' single-date branch. A valid start with an end of "soon" filters for equality on the
			' start date, not for an open-ended range.
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
	    		' The criterion is built by setting fields on the object from NewQueryCriteria
	    		' instead of through AddCriteria, which lets Between carry both value and
	    		' Endvalue.
	    		With m_DataQuery.NewQueryCriteria()
					.colname = "Creat_DT"
					.value = CDate(StartValue)
					.Endvalue = CDate(EndValue)
					.op = Ops.Between
					.TruncDate = TruncDateField
					
        	    End With
				
			ElseIf IsDate(StartValue) Then
				With m_DataQuery.NewQueryCriteria()
					.colname = "Creat_DT"
					.value = CDate(StartValue)
					.op = Ops._Equals
					.TruncDate = TruncDateField
					.DataType = "DateTime"
				End With
			End If
		End If
	End Sub
	''' <summary>
	''' Matches the single-date branch of the range method with TruncDate forced on.
	''' SetWhere_Creat_DT_Equals, by contrast, goes through AddCriteria and never sets TruncDate.
	''' </summary>
	Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
	    
			With m_DataQuery.NewQueryCriteria()
    	        .colname = "Creat_DT"
    	        .value = CDate(value)
    	        .op = Ops._Equals
    	        .TruncDate = True
    	        .DataType = "DateTime"
    	    End With
    End If
	End Sub
	''' <summary>
	''' Takes a Date, not a String, so there is no parse or blank check. A Nothing argument arrives
	''' as Date.MinValue and is still added.
	''' </summary>
	Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
	    m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", Ops.GREATERTHAN)
	End Sub
	''' <summary>
	''' Same as GreaterThan but with LESSTHAN; calling both on one helper gives a lower and an upper
	''' bound as two separate criteria.
	''' </summary>
	Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
	    m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", Ops.LESSTHAN)
	End Sub
	''' <summary>
	''' Adds an ISNULL test on Creat_DT unconditionally, under the DateTime type label.
	''' </summary>
	Public Sub SetWhere_Creat_DT_IsNull()
		m_DataQuery.AddCriteria("Creat_DT", string.Empty, "DateTime", Ops.ISNULL)
	End Sub
	''' <summary>
	''' Creat_BY uses the same blank-input rule as the other text columns: null or whitespace-only
	''' input adds nothing.
	''' </summary>
	Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
	    m_DataQuery.AddCriteria("Creat_BY", value, "String", Ops._Equals)
    End If
	End Sub
	Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
	    m_DataQuery.AddCriteria("Creat_BY", value, "String", Ops.CONTAINS, True)
    End If
	End Sub
	Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
	    m_DataQuery.AddCriteria("Creat_BY", value, "String", Ops.STARTSWITH, True)
    End If
	End Sub
	Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
	    m_DataQuery.AddCriteria("Creat_BY", value, "String", Ops.ENDSWITH, True)
    End If
	End Sub
	Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
	    m_DataQuery.AddCriteria("Creat_BY", value, "String", Ops._Equals, True)
    End If
	End Sub
	''' <summary>
	''' Same option codes as the other dispatchers; an unrecognised code such as "X" adds no
	''' Creat_BY criterion.
	''' </summary>
	Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then
	        m_DataQuery.AddCriteria("Creat_BY", value, "String", Ops.CONTAINS, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
	        m_DataQuery.AddCriteria("Creat_BY", value, "String", Ops._Equals)
		ElseIf QueryOption = "SW" Then
	        m_DataQuery.AddCriteria("Creat_BY", value, "String", Ops.STARTSWITH, True)
		ElseIf QueryOption = "EW" Then
	        m_DataQuery.AddCriteria("Creat_BY", value, "String", Ops.ENDSWITH, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", Ops._Equals, True)
		End If
    End If
	End Sub
	Public Sub SetWhere_Creat_BY_IsNull()
		m_DataQuery.AddCriteria("Creat_BY", string.Empty, "String", Ops.ISNULL)
	End Sub
	''' <summary>
	''' Mirrors the Creat_DT methods for Mod_DT, with the same IsDate guard and culture-dependent
	''' CDate.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
	    m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", Ops._Equals)
    End If
	End Sub
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
	SetWhere_Mod_DT_Range(StartValue, EndValue, True)
	End Sub
	''' <summary>
	''' Follows the same branching as the Creat_DT range, including falling back to equality on the
	''' start date when EndValue does not parse.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
	    		With m_DataQuery.NewQueryCriteria()
					.colname = "Mod_DT"
					.value = CDate(StartValue)
					.Endvalue = CDate(EndValue)
					.op = Ops.Between
					.TruncDate = TruncDateField
					
        	    End With
				
			ElseIf IsDate(StartValue) Then
				With m_DataQuery.NewQueryCriteria()
					.colname = "Mod_DT"
					.value = CDate(StartValue)
					.op = Ops._Equals
					.TruncDate = TruncDateField
					.DataType = "DateTime"
				End With
			End If
		End If
	End Sub
	''' <summary>
	''' Forces TruncDate on, unlike SetWhere_Mod_DT_Equals, which goes through AddCriteria without
	''' it.
	''' </summary>
	Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
	    
			With m_DataQuery.NewQueryCriteria()
    	        .colname = "Mod_DT"
    	        .value = CDate(value)
    	        .op = Ops._Equals
    	        .TruncDate = True
    	        .DataType = "DateTime"
    	    End With
    End If
	End Sub
	''' <summary>
	''' Like the Creat_DT bounds, this takes a Date with no validation, so Date.MinValue is accepted
	''' as a real bound.
	''' </summary>
	Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
	    m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", Ops.GREATERTHAN)
	End Sub
	Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
	    m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", Ops.LESSTHAN)
	End Sub
	''' <summary>
	''' Adds an ISNULL test on Mod_DT unconditionally.
	''' </summary>
	Public Sub SetWhere_Mod_DT_IsNull()
		m_DataQuery.AddCriteria("Mod_DT", string.Empty, "DateTime", Ops.ISNULL)
	End Sub
	''' <summary>
	''' Mod_BY follows the same text-column pattern; the value is passed exactly as given after the
	''' blank check.
	''' </summary>
	Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
	    m_DataQuery.AddCriteria("Mod_BY", value, "String", Ops._Equals)
    End If
	End Sub
	Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
	    m_DataQuery.AddCriteria("Mod_BY", value, "String", Ops.CONTAINS, True)
    End If
	End Sub
	Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
	    m_DataQuery.AddCriteria("Mod_BY", value, "String", Ops.STARTSWITH, True)
    End If
	End Sub
	Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
	    m_DataQuery.AddCriteria("Mod_BY", value, "String", Ops.ENDSWITH, True)
    End If
	End Sub
	Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
	    m_DataQuery.AddCriteria("Mod_BY", value, "String", Ops._Equals, True)
    End If
	End Sub
	''' <summary>
	''' Same dispatch as the other text columns, applied to Mod_BY.
	''' </summary>
	Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then
	        m_DataQuery.AddCriteria("Mod_BY", value, "String", Ops.CONTAINS, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
	        m_DataQuery.AddCriteria("Mod_BY", value, "String", Ops._Equals)
		ElseIf QueryOption = "SW" Then
	        m_DataQuery.AddCriteria("Mod_BY", value, "String", Ops.STARTSWITH, True)
		ElseIf QueryOption = "EW" Then
	        m_DataQuery.AddCriteria("Mod_BY", value, "String", Ops.ENDSWITH, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", Ops._Equals, True)
		End If
    End If
	End Sub
	Public Sub SetWhere_Mod_BY_IsNull()
		m_DataQuery.AddCriteria("Mod_BY", string.Empty, "String", Ops.ISNULL)
	End Sub
	''' <summary>
	''' Any non-blank string is accepted here; nothing limits Activ_YN input to particular values
	''' before it reaches m_DataQuery.
	''' </summary>
	Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
	    m_DataQuery.AddCriteria("Activ_YN", value, "String", Ops._Equals)
    End If
	End Sub
	Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
	    m_DataQuery.AddCriteria("Activ_YN", value, "String", Ops.CONTAINS, True)
    End If
	End Sub
	Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
	    m_DataQuery.AddCriteria("Activ_YN", value, "String", Ops.STARTSWITH, True)
    End If
	End Sub
	Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
	    m_DataQuery.AddCriteria("Activ_YN", value, "String", Ops.ENDSWITH, True)
    End If
	End Sub
	Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
	    m_DataQuery.AddCriteria("Activ_YN", value, "String", Ops._Equals, True)
    End If
	End Sub
	''' <summary>
	''' Same option-code dispatch as the other text columns; with a Nothing or empty QueryOption, a
	''' value such as "Y" becomes a plain equality on Activ_YN.
	''' </summary>
	Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then
	        m_DataQuery.AddCriteria("Activ_YN", value, "String", Ops.CONTAINS, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
	        m_DataQuery.AddCriteria("Activ_YN", value, "String", Ops._Equals)
		ElseIf QueryOption = "SW" Then
	        m_DataQuery.AddCriteria("Activ_YN", value, "String", Ops.STARTSWITH, True)
		ElseIf QueryOption = "EW" Then
	        m_DataQuery.AddCriteria("Activ_YN", value, "String", Ops.ENDSWITH, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", Ops._Equals, True)
		End If
    End If
	End Sub
	''' <summary>
	''' Adds an ISNULL test on Activ_YN each time it is called.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IsNull()
		m_DataQuery.AddCriteria("Activ_YN", string.Empty, "String", Ops.ISNULL)
	End Sub
#End Region
End Class
