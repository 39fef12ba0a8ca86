' Builds filter criteria on the inherited m_DataQuery, one column at a time, for the string
' columns Ref_Invoice_Sts_CD, Name_TX, Creat_BY, Mod_BY, Activ_YN, Web_Status_CD,
' Invoice_Header_Message_TX and Affects_Committed_Qty_YN and the date columns Creat_DT and Mod_DT.
' The string columns share one pattern: a blank-value guard, then a call to
' m_DataQuery.AddCriteria with the column name, the "String" type and an operator. The date
' columns parse text with IsDate and CDate first, and their range and truncation methods fill a
' criteria object from m_DataQuery.NewQueryCriteria instead of calling AddCriteria. No method
' reads another's result, so callers may combine any of them in any order on one helper.
Imports GalriVik

''' <summary>
''' Holds no fields of its own; every method works through m_DataQuery, which comes from
''' BaseQueryHelper, so the criteria added by separate calls build up on that one shared query
''' object.
''' </summary>
Public Class RefInvoiceStsQueryHelper
	Inherits BaseQueryHelper
	''' <summary>
	''' A value that is Nothing, empty or only whitespace adds nothing, so an empty search box never
	''' filters. A non-blank value is passed untrimmed, so " A " is compared with its spaces. No
	''' fifth argument is passed, unlike the other string operators.
	''' </summary>
	Public Sub SetWhere_Ref_Invoice_Sts_CD_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Passes True as the fifth AddCriteria argument, as StartsWith, EndsWith and EqualsNoCase do;
	''' only the plain Equals method leaves it out.
	''' </summary>
	Public Sub SetWhere_Ref_Invoice_Sts_CD_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Ref_Invoice_Sts_CD_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Ref_Invoice_Sts_CD_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Differs from SetWhere_Ref_Invoice_Sts_CD_Equals only by the trailing True, so choose between
	''' them by that flag alone.
	''' </summary>
	Public Sub SetWhere_Ref_Invoice_Sts_CD_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Maps a short option code to an operator: "C", "E", "SW", "EW" or "ENC". The tests are exact
	''' and case-sensitive, so "sw" or "Contains" falls through every branch and adds no criterion.
	''' Under VB string equality a Nothing option equals String.Empty, so Nothing and "" both take
	''' the Equals branch.
	''' </summary>
	Public Sub SetWhere_Ref_Invoice_Sts_CD(ByVal value As String, ByVal QueryOption As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then 'Contains
				m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps.Contains, True) 'Contains does not need to be case sensitive
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
				m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then 'Starts With
				m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps.StartsWith, True) 'StartsWith does not need to be case sensitive
			ElseIf QueryOption = "EW" Then 'Ends With
				m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps.EndsWith, True) 'EndsWith does not need to be case sensitive
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals, no case
                m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

	''' <summary>
	''' values must not be Nothing, because Count is read with no check first; an empty list returns
	''' without building a criteria object.
	''' </summary>
	Public Sub SetWhere_Ref_Invoice_Sts_CD_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
			crit.colname = "Ref_Invoice_Sts_CD"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Runs with no guard, so each call adds the test; String.Empty is passed as the value because
	''' a null test compares against nothing.
	''' </summary>
	Public Sub SetWhere_Ref_Invoice_Sts_CD_IsNull()
		m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Ref_Invoice_Sts_CD_IsNotNull()
		m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub



	''' <summary>
	''' Same guard as the other string columns: Name_TX of "   " is skipped, while "ab " is matched
	''' with its trailing space.
	''' </summary>
	Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Example: value "ab" with option "SW" reaches the StartsWith branch and adds a StartsWith
	''' criterion with the True flag; value "ab" with option "X" adds nothing.
	''' </summary>
	Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then 'Contains
				m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True) 'Contains does not need to be case sensitive
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
				m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then 'Starts With
				m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True) 'StartsWith does not need to be case sensitive
			ElseIf QueryOption = "EW" Then 'Ends With
				m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True) 'EndsWith does not need to be case sensitive
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals, no case
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

	''' <summary>
	''' As with the other IN-list methods, a list of zero items is skipped and a Nothing list raises
	''' an exception at Count.
	''' </summary>
	Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
			crit.colname = "Name_TX"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub



	''' <summary>
	''' IsDate is checked before CType, so text that does not parse as a date, such as "abc", is
	''' skipped instead of raising an InvalidCastException. Both use the current culture, so a
	''' string that IsDate accepts converts the same way. No truncation is requested, so the full
	''' date and time is compared.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
			m_DataQuery.AddCriteria("Creat_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Forwards to the three-argument overload with TruncDateField set to True, so date-only
	''' truncation is the default for ranges.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		SetWhere_Creat_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' StartValue is required; EndValue is optional. When both parse, a Between criterion spans
	''' them. When only StartValue parses, for example an EndValue of "" or Nothing (IsDate returns
	''' False for both), it becomes an Equals on the start date. When StartValue does not parse,
	''' nothing is built.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				' The criteria object comes from m_DataQuery.NewQueryCriteria and is then filled
				' one field at a time: column, start, end, operator and truncation.
				Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
				crit.colname = "Creat_DT"
				crit.value = CDate(StartValue)
				crit.Endvalue = CDate(EndValue)
				crit.op = DataqueryOps.Between
				crit.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
				' Fallback when EndValue is missing or unparsable; unlike the Between branch, this
				' one also sets DataType to "DateTime".
				Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
				crit.colname = "Creat_DT"
				crit.value = CDate(StartValue)
				crit.op = DataqueryOps._Equals
				crit.TruncDate = TruncDateField
				crit.DataType = "DateTime"
			End If
		End If
	End Sub

	''' <summary>
	''' Always sets TruncDate to True, so it behaves like the single-date branch of
	''' SetWhere_Creat_DT_Range called with TruncDateField True.
	''' </summary>
	Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
			Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
			crit.colname = "Creat_DT"
			crit.value = CDate(value)
			crit.op = DataqueryOps._Equals
			crit.TruncDate = True
			crit.DataType = "DateTime"
		End If
	End Sub

	''' <summary>
	''' Takes a Date rather than text, so there is no parsing or blank check, and every call adds
	''' the criterion.
	''' </summary>
	Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub

	Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
	End Sub

	''' <summary>
	''' The value is String.Empty even though the type is "DateTime"; only the IsNull operator and
	''' the column name carry meaning here.
	''' </summary>
	Public Sub SetWhere_Creat_DT_IsNull()
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Creat_DT_IsNotNull()
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
	End Sub



    ''' <summary>
    ''' Creat_BY follows the same pattern as the other string columns: a blank value is ignored, and
    ''' a non-blank value goes to AddCriteria exactly as given.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' An empty QueryOption means Equals, so callers that pass no option get the exact-match form
    ''' without the True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'Contains
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True) 'Contains does not need to be case sensitive
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'Starts With
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True) 'StartsWith does not need to be case sensitive
            ElseIf QueryOption = "EW" Then 'Ends With
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True) 'EndsWith does not need to be case sensitive
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals, no case
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the same Count check as the other list methods before it fills the InQuery criteria
    ''' object for Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
			crit.colname = "Creat_BY"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Creat_BY_IsNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Unconditional, like the IsNull method above it; calling both adds both criteria.
	''' </summary>
	Public Sub SetWhere_Creat_BY_IsNotNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub



	''' <summary>
	''' Matches Mod_DT to the exact parsed date and time. Call SetWhere_Mod_DT_DateTrunc instead
	''' when only the calendar day should count.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
			m_DataQuery.AddCriteria("Mod_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		SetWhere_Mod_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' Mirrors the Creat_DT range on Mod_DT: both parsing gives Between, only a parsed start gives
	''' Equals with DataType "DateTime", and an unparsable start gives nothing. TruncDateField is
	''' copied as given in both branches.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
				crit.colname = "Mod_DT"
				crit.value = CDate(StartValue)
				crit.Endvalue = CDate(EndValue)
				crit.op = DataqueryOps.Between
				crit.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
				Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
				crit.colname = "Mod_DT"
				crit.value = CDate(StartValue)
				crit.op = DataqueryOps._Equals
				crit.TruncDate = TruncDateField
				crit.DataType = "DateTime"
			End If
		End If
	End Sub

	''' <summary>
	''' A blank or unparsable value is skipped. Otherwise the criterion is built as an Equals with
	''' TruncDate forced on.
	''' </summary>
	Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
			Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
			crit.colname = "Mod_DT"
			crit.value = CDate(value)
			crit.op = DataqueryOps._Equals
			crit.TruncDate = True
			crit.DataType = "DateTime"
		End If
	End Sub

	''' <summary>
	''' No parsing and no guard; because value is a Date structure it cannot be Nothing, so each
	''' call adds the criterion.
	''' </summary>
	Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub

	Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
	End Sub

	''' <summary>
	''' Adds the null test on Mod_DT each time it is called, with String.Empty as the value and
	''' "DateTime" as the type.
	''' </summary>
	Public Sub SetWhere_Mod_DT_IsNull()
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Mod_DT_IsNotNull()
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
	End Sub

    ''' <summary>
    ''' Exact match on Mod_BY with no trailing flag; a value of Nothing is caught by the first check
    ''' before Trim runs, so no exception is raised.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same dispatch as the other columns: for example "EW" with "xy" adds an EndsWith criterion
    ''' with True, and an unknown code is dropped without an error.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'Contains
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True) 'Contains does not need to be case sensitive
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'Starts With
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True) 'StartsWith does not need to be case sensitive
            ElseIf QueryOption = "EW" Then 'Ends With
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True) 'EndsWith does not need to be case sensitive
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals, no case
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The Mod_BY list must be non-null; its items are not checked for blanks before they are
    ''' assigned to StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
			crit.colname = "Mod_BY"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Mod_BY_IsNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Mod_BY_IsNotNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub



	''' <summary>
	''' Activ_YN gets the full set of string operators, just as the free-text columns do. A value of
	''' "Y" passes the guard and is matched exactly.
	''' </summary>
	Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' With value "Y" and option "ENC" the last branch runs and adds an Equals criterion with the
	''' True flag.
	''' </summary>
	Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then 'Contains
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True) 'Contains does not need to be case sensitive
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then 'Starts With
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True) 'StartsWith does not need to be case sensitive
			ElseIf QueryOption = "EW" Then 'Ends With
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True) 'EndsWith does not need to be case sensitive
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals, no case
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the same Count check as the other list methods before it fills the InQuery criteria
    ''' object for Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
			crit.colname = "Activ_YN"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_IsNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Activ_YN_IsNotNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub



	''' <summary>
	''' Web_Status_CD uses the same blank guard: Nothing, "" and "  " add no criterion.
	''' </summary>
	Public Sub SetWhere_Web_Status_CD_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Web_Status_CD", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Web_Status_CD_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Web_Status_CD", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Web_Status_CD_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Web_Status_CD", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Web_Status_CD_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Web_Status_CD", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Web_Status_CD_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Web_Status_CD", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' A Nothing option takes the Equals branch, because VB string equality treats Nothing as
	''' String.Empty.
	''' </summary>
	Public Sub SetWhere_Web_Status_CD(ByVal value As String, ByVal QueryOption As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then 'Contains
				m_DataQuery.AddCriteria("Web_Status_CD", value, "String", DataqueryOps.Contains, True) 'Contains does not need to be case sensitive
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
				m_DataQuery.AddCriteria("Web_Status_CD", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then 'Starts With
				m_DataQuery.AddCriteria("Web_Status_CD", value, "String", DataqueryOps.StartsWith, True) 'StartsWith does not need to be case sensitive
			ElseIf QueryOption = "EW" Then 'Ends With
				m_DataQuery.AddCriteria("Web_Status_CD", value, "String", DataqueryOps.EndsWith, True) 'EndsWith does not need to be case sensitive
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals, no case
                m_DataQuery.AddCriteria("Web_Status_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' values must not be Nothing; an empty list leaves no criteria object built for Web_Status_CD.
    ''' </summary>
    Public Sub SetWhere_Web_Status_CD_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
			crit.colname = "Web_Status_CD"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Web_Status_CD_IsNull()
		m_DataQuery.AddCriteria("Web_Status_CD", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Web_Status_CD_IsNotNull()
		m_DataQuery.AddCriteria("Web_Status_CD", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub



	''' <summary>
	''' Invoice_Header_Message_TX gets the same exact-match form as the other columns; text with
	''' only spaces is ignored, but other text keeps its leading and trailing spaces.
	''' </summary>
	Public Sub SetWhere_Invoice_Header_Message_TX_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Invoice_Header_Message_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Invoice_Header_Message_TX_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Invoice_Header_Message_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Invoice_Header_Message_TX_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Invoice_Header_Message_TX", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Invoice_Header_Message_TX_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Invoice_Header_Message_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Invoice_Header_Message_TX_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Invoice_Header_Message_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Example: value "note" with option "C" adds a Contains criterion with True; with option "E"
	''' it adds an Equals criterion without the flag.
	''' </summary>
	Public Sub SetWhere_Invoice_Header_Message_TX(ByVal value As String, ByVal QueryOption As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then 'Contains
				m_DataQuery.AddCriteria("Invoice_Header_Message_TX", value, "String", DataqueryOps.Contains, True) 'Contains does not need to be case sensitive
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
				m_DataQuery.AddCriteria("Invoice_Header_Message_TX", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then 'Starts With
				m_DataQuery.AddCriteria("Invoice_Header_Message_TX", value, "String", DataqueryOps.StartsWith, True) 'StartsWith does not need to be case sensitive
			ElseIf QueryOption = "EW" Then 'Ends With
				m_DataQuery.AddCriteria("Invoice_Header_Message_TX", value, "String", DataqueryOps.EndsWith, True) 'EndsWith does not need to be case sensitive
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals, no case
                m_DataQuery.AddCriteria("Invoice_Header_Message_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The same Count check applies, so an empty list adds no filter on Invoice_Header_Message_TX.
    ''' </summary>
    Public Sub SetWhere_Invoice_Header_Message_TX_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
			crit.colname = "Invoice_Header_Message_TX"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Invoice_Header_Message_TX_IsNull()
		m_DataQuery.AddCriteria("Invoice_Header_Message_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Invoice_Header_Message_TX_IsNotNull()
		m_DataQuery.AddCriteria("Invoice_Header_Message_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub



	''' <summary>
	''' Affects_Committed_Qty_YN is filtered as a string column, so the caller supplies the exact
	''' text, such as "Y" or "N", that should match.
	''' </summary>
	Public Sub SetWhere_Affects_Committed_Qty_YN_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Affects_Committed_Qty_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Affects_Committed_Qty_YN_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Affects_Committed_Qty_YN", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Affects_Committed_Qty_YN_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Affects_Committed_Qty_YN", value, "String", DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Affects_Committed_Qty_YN_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Affects_Committed_Qty_YN", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Affects_Committed_Qty_YN_EqualsNoCase(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Affects_Committed_Qty_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Option codes are compared with "=", so "e" in lower case matches no branch and leaves the
	''' query unchanged.
	''' </summary>
	Public Sub SetWhere_Affects_Committed_Qty_YN(ByVal value As String, ByVal QueryOption As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then 'Contains
				m_DataQuery.AddCriteria("Affects_Committed_Qty_YN", value, "String", DataqueryOps.Contains, True) 'Contains does not need to be case sensitive
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
				m_DataQuery.AddCriteria("Affects_Committed_Qty_YN", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then 'Starts With
				m_DataQuery.AddCriteria("Affects_Committed_Qty_YN", value, "String", DataqueryOps.StartsWith, True) 'StartsWith does not need to be case sensitive
			ElseIf QueryOption = "EW" Then 'Ends With
				m_DataQuery.AddCriteria("Affects_Committed_Qty_YN", value, "String", DataqueryOps.EndsWith, True) 'EndsWith does not need to be case sensitive
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals, no case
                m_DataQuery.AddCriteria("Affects_Committed_Qty_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' values must not be Nothing, because Count is read first; a zero-length list builds nothing.
    ''' </summary>
    Public Sub SetWhere_Affects_Committed_Qty_YN_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
			crit.colname = "Affects_Committed_Qty_YN"
			crit.op = DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Affects_Committed_Qty_YN_IsNull()
		m_DataQuery.AddCriteria("Affects_Committed_Qty_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' The last of the unguarded null tests; like the others it passes String.Empty with the
	''' "String" type and adds its criterion on every call.
	''' </summary>
	Public Sub SetWhere_Affects_Committed_Qty_YN_IsNotNull()
		m_DataQuery.AddCriteria("Affects_Committed_Qty_YN", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub


End Class
