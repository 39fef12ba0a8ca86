''' <summary>
''' Class to query POS2_POINT_EARNING_PERIODS table with support for all available fields.
''' </summary>
Public Class PosPointEarningPeriodsQueryHelper
	Inherits GalriVik.BaseQueryHelper

''' <summary>
''' m_DataQuery is not declared in this class, so it comes from BaseQueryHelper. Nothing extra is
''' set up here.
''' </summary>
Public Sub New()

End Sub

    ''' <summary>
    ''' Set query criteria for Primary key value
    ''' </summary>
    ''' <param name="value">primary key value</param>
	Public Sub SetWhere_point_earning_period_id_Equals(ByVal value as String)
		' A Nothing, empty or whitespace-only value adds no criterion, so the caller can pass
		' unfilled search fields straight through.
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			' A zero value is skipped, so "0" or "0.00" adds no criterion and does not filter at
			' all. "12.0" becomes the Decimal 12. IsNumeric and CDbl follow the current culture. A
			' value past the Decimal range, such as 1E30, passes both checks, and then CDec throws
			' OverflowException.
			If IsNumeric(value) AndAlso CDbl(value) <> 0.0 then
				m_DataQuery.AddCriteria("point_earning_period_id", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			end if
		End If
	End Sub

	Public Sub SetWhere_point_earning_period_id_GreaterThan(ByVal value as String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			If IsNumeric(value) Then
				' Unlike Equals, zero is accepted here, and the string goes in unconverted. The
				' Decimal conversion of the text is left to the query layer.
				m_DataQuery.AddCriteria("point_earning_period_id", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
			end if
		End If
	End Sub

	Public Sub SetWhere_point_earning_period_id_IsNull()
		' The value is an empty placeholder. The IsNull operator alone decides the test.
		m_DataQuery.AddCriteria("point_earning_period_id", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
    ''' <summary>
    ''' Set query criteria for CUST_ID
    ''' </summary>
    ''' <param name="value">value for field CUST_ID</param>
	Public Sub SetWhere_cust_id_Equals(ByVal value as String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			' Zero is skipped here as well, so "0" adds no customer filter. Values past the
			' Decimal range throw in CDec.
			If IsNumeric(value) AndAlso CDbl(value) <> 0.0 then
				m_DataQuery.AddCriteria("cust_id", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			end if
		End If
	End Sub

	Public Sub SetWhere_cust_id_GreaterThan(ByVal value as String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("cust_id", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
			end if
		End If
	End Sub

	Public Sub SetWhere_cust_id_IsNull()
		' The value is an empty placeholder. The IsNull operator alone decides the test.
		m_DataQuery.AddCriteria("cust_id", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
    ''' <summary>
    ''' Set query criteria for BALANCE_NR
    ''' </summary>
    ''' <param name="value">value for field BALANCE_NR</param>
	Public Sub SetWhere_balance_nr_Equals(ByVal value as String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			' Zero is skipped here as well, so "0" adds no balance filter. Values past the Decimal
			' range throw in CDec.
			If IsNumeric(value) AndAlso CDbl(value) <> 0.0 then
				m_DataQuery.AddCriteria("balance_nr", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
			end if
		End If
	End Sub

	Public Sub SetWhere_balance_nr_GreaterThan(ByVal value as String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			If IsNumeric(value) Then
				m_DataQuery.AddCriteria("balance_nr", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
			end if
		End If
	End Sub

	Public Sub SetWhere_balance_nr_IsNull()
		m_DataQuery.AddCriteria("balance_nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
    ''' <summary>
    ''' Set query criteria for PERIOD_START_DT
    ''' </summary>
    ''' <param name="value">value for field PERIOD_START_DT</param>
	Public Sub SetWhere_period_start_dt_Equals(ByVal value as String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			If IsDate(value) then
				' IsDate and CDate parse with the current culture, so the same text can give a
				' different date, or be rejected, on another machine.
				m_DataQuery.AddCriteria("period_start_dt", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
    ''' Query for value between start and end value. Use Range Query.
	''' Date type fields will be truncated to date only.
    ''' </summary>
    ''' <param name="StartValue">Range start value</param>
    ''' <param name="EndValue">Range end value</param>
	Public Sub SetWhere_period_start_dt_Range(ByVal StartValue as String,ByVal EndValue as String)
		' The two-argument form always truncates to whole days. Use the three-argument form to
		' compare full timestamps.
		SetWhere_period_start_dt_Range(StartValue,EndValue,True)
	End Sub
	''' <summary>
    ''' Query for value between start and end value. Use Range Query.
	''' Date type fields defaults to date only unless TruncDateField is set to false.
    ''' </summary>
    ''' <param name="StartValue">Range start value</param>
    ''' <param name="EndValue">Range end value</param>	
	''' <param name="TruncDateField">If true date registers will be truncated to day only</param>
	Public Sub SetWhere_period_start_dt_Range(ByVal StartValue as String,ByVal EndValue as String,ByVal TruncDateField as Boolean)
		If StartValue IsNot Nothing AndAlso String.IsNullOrEmpty(StartValue.Trim()) = False Then
			' A range needs both ends to parse as dates. If EndValue is Nothing, empty or not a
			' date, the call falls to the Else branch and matches StartValue alone. A missing or
			' blank StartValue adds nothing, even when EndValue is a valid date.
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				dim newC as GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
				newC.colname = "period_start_dt"
				newC.value = CDate(StartValue)
				newC.Endvalue = CDate(EndValue)
				newC.op = GalriVik.DataqueryOps.Between
				newC.TruncDate = TruncDateField
			Else
				' This fallback keeps the caller's TruncDateField, so with True a lone start value
				' matches the whole day, just like DateTrunc does.
				if isdate(StartValue) then
					Dim newC as GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
					newC.colname = "period_start_dt"
					newC.value = CDate(StartValue)
					newC.op = GalriVik.DataqueryOps._Equals
					newC.TruncDate = TruncDateField
					newC.DataType = "DateTime"
				End If
			End If
		End If
	End Sub

	Public Sub SetWhere_period_start_dt_DateTrunc(ByVal value as String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			' TruncDate is fixed at True, so this matches every time on the given day. By
			' contrast, Equals passes the parsed value with no truncation flag.
			If IsDate(value) then
				Dim newC as GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
				newC.colname = "period_start_dt"
				newC.value = CDate(value)
				newC.op = GalriVik.DataqueryOps._Equals
				newC.TruncDate = True
				newC.DataType = "DateTime"
			End If
		End If
	End Sub
    ''' <summary>
    ''' Set query criteria for PERIOD_START_DT
    ''' </summary>
    ''' <param name="value">value for field PERIOD_START_DT</param>
	Public Sub SetWhere_period_start_dt_GreaterThan(ByVal value as DateTime)
		' The DateTime parameter has no check. A default DateTime, which is DateTime.MinValue,
		' still adds a criterion.
		m_DataQuery.AddCriteria("period_start_dt", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	Public Sub SetWhere_period_start_dt_IsNull()
		m_DataQuery.AddCriteria("period_start_dt", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub
    ''' <summary>
    ''' Set query criteria for PERIOD_END_DT
    ''' </summary>
    ''' <param name="value">value for field PERIOD_END_DT</param>
	Public Sub SetWhere_period_end_dt_Equals(ByVal value as String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			If IsDate(value) then
				m_DataQuery.AddCriteria("period_end_dt", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
    ''' Query for value between start and end value. Use Range Query.
	''' Date type fields will be truncated to date only.
    ''' </summary>
    ''' <param name="StartValue">Range start value</param>
    ''' <param name="EndValue">Range end value</param>
	Public Sub SetWhere_period_end_dt_Range(ByVal StartValue as String,ByVal EndValue as String)
		' The two-argument form always truncates to whole days.
		SetWhere_period_end_dt_Range(StartValue,EndValue,True)
	End Sub
	''' <summary>
    ''' Query for value between start and end value. Use Range Query.
	''' Date type fields defaults to date only unless TruncDateField is set to false.
    ''' </summary>
    ''' <param name="StartValue">Range start value</param>
    ''' <param name="EndValue">Range end value</param>	
	''' <param name="TruncDateField">If true date registers will be truncated to day only</param>
	Public Sub SetWhere_period_end_dt_Range(ByVal StartValue as String,ByVal EndValue as String,ByVal TruncDateField as Boolean)
		If StartValue IsNot Nothing AndAlso String.IsNullOrEmpty(StartValue.Trim()) = False Then
			' A range needs both ends to parse as dates. Otherwise only StartValue is matched, in
			' the branch below.
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				dim newC as GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
				newC.colname = "period_end_dt"
				newC.value = CDate(StartValue)
				newC.Endvalue = CDate(EndValue)
				newC.op = GalriVik.DataqueryOps.Between
				newC.TruncDate = TruncDateField
			Else
				if isdate(StartValue) then
					Dim newC as GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
					newC.colname = "period_end_dt"
					newC.value = CDate(StartValue)
					newC.op = GalriVik.DataqueryOps._Equals
					newC.TruncDate = TruncDateField
					newC.DataType = "DateTime"
				End If
			End If
		End If
	End Sub

	Public Sub SetWhere_period_end_dt_DateTrunc(ByVal value as String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			If IsDate(value) then
				Dim newC as GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
				newC.colname = "period_end_dt"
				newC.value = CDate(value)
				newC.op = GalriVik.DataqueryOps._Equals
				newC.TruncDate = True
				newC.DataType = "DateTime"
			End If
		End If
	End Sub
    ''' <summary>
    ''' Set query criteria for PERIOD_END_DT
    ''' </summary>
    ''' <param name="value">value for field PERIOD_END_DT</param>
	Public Sub SetWhere_period_end_dt_GreaterThan(ByVal value as DateTime)
		' The DateTime parameter has no check. A default DateTime, which is DateTime.MinValue,
		' still adds a criterion.
		m_DataQuery.AddCriteria("period_end_dt", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	Public Sub SetWhere_period_end_dt_IsNull()
		m_DataQuery.AddCriteria("period_end_dt", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub
    ''' <summary>
    ''' Set query criteria for CREAT_DT
    ''' </summary>
    ''' <param name="value">value for field CREAT_DT</param>
	Public Sub SetWhere_creat_dt_Equals(ByVal value as String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			If IsDate(value) then
				m_DataQuery.AddCriteria("creat_dt", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
    ''' Query for value between start and end value. Use Range Query.
	''' Date type fields will be truncated to date only.
    ''' </summary>
    ''' <param name="StartValue">Range start value</param>
    ''' <param name="EndValue">Range end value</param>
	Public Sub SetWhere_creat_dt_Range(ByVal StartValue as String,ByVal EndValue as String)
		' The two-argument form always truncates to whole days.
		SetWhere_creat_dt_Range(StartValue,EndValue,True)
	End Sub
	''' <summary>
    ''' Query for value between start and end value. Use Range Query.
	''' Date type fields defaults to date only unless TruncDateField is set to false.
    ''' </summary>
    ''' <param name="StartValue">Range start value</param>
    ''' <param name="EndValue">Range end value</param>	
	''' <param name="TruncDateField">If true date registers will be truncated to day only</param>
	Public Sub SetWhere_creat_dt_Range(ByVal StartValue as String,ByVal EndValue as String,ByVal TruncDateField as Boolean)
		If StartValue IsNot Nothing AndAlso String.IsNullOrEmpty(StartValue.Trim()) = False Then
			' A range needs both ends to parse as dates. Otherwise only StartValue is matched, in
			' the branch below.
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				dim newC as GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
				newC.colname = "creat_dt"
				newC.value = CDate(StartValue)
				newC.Endvalue = CDate(EndValue)
				newC.op = GalriVik.DataqueryOps.Between
				newC.TruncDate = TruncDateField
			Else
				if isdate(StartValue) then
					Dim newC as GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
					newC.colname = "creat_dt"
					newC.value = CDate(StartValue)
					newC.op = GalriVik.DataqueryOps._Equals
					newC.TruncDate = TruncDateField
					newC.DataType = "DateTime"
				End If
			End If
		End If
	End Sub

	Public Sub SetWhere_creat_dt_DateTrunc(ByVal value as String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			If IsDate(value) then
				Dim newC as GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
				newC.colname = "creat_dt"
				newC.value = CDate(value)
				newC.op = GalriVik.DataqueryOps._Equals
				newC.TruncDate = True
				newC.DataType = "DateTime"
			End If
		End If
	End Sub
    ''' <summary>
    ''' Set query criteria for CREAT_DT
    ''' </summary>
    ''' <param name="value">value for field CREAT_DT</param>
	Public Sub SetWhere_creat_dt_GreaterThan(ByVal value as DateTime)
		' The DateTime parameter has no check. A default DateTime, which is DateTime.MinValue,
		' still adds a criterion.
		m_DataQuery.AddCriteria("creat_dt", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	Public Sub SetWhere_creat_dt_IsNull()
		m_DataQuery.AddCriteria("creat_dt", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub
    ''' <summary>
    ''' Query for value equaling string <paramref name="value" />.
    ''' </summary>
    ''' <param name="value">Value to search for</param>
	Public Sub SetWhere_creat_by_Equals(ByVal value as String)
		' The blank check uses a trimmed copy, but the value is passed as given, so " abc" is
		' searched with its leading space.
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			m_DataQuery.AddCriteria("creat_by", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
    ''' <summary>
    ''' Query for value containing string <paramref name="value" />.
    ''' </summary>
    ''' <param name="value">Value to search for</param>
	Public Sub SetWhere_creat_by_Contains(ByVal value as String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			' The trailing True asks for a case-insensitive match, the same flag EqualsNoCase
			' uses. The value goes in untrimmed, so surrounding spaces become part of the search
			' text.
			m_DataQuery.AddCriteria("creat_by", value, "String", GalriVik.DataqueryOps.Contains,True)
		End If
	End Sub
    ''' <summary>
    ''' Query for value starting with string <paramref name="value" />.
    ''' </summary>
    ''' <param name="value">Value to search for</param>
	Public Sub SetWhere_creat_by_StartsWith(ByVal value as String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			m_DataQuery.AddCriteria("creat_by", value, "String", GalriVik.DataqueryOps.StartsWith,True)
		End If
	End Sub
    ''' <summary>
    ''' Query for value ending with string <paramref name="value" />.
    ''' </summary>
    ''' <param name="value">Value to search for</param>
	Public Sub SetWhere_creat_by_EndsWith(ByVal value as String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			m_DataQuery.AddCriteria("creat_by", value, "String", GalriVik.DataqueryOps.EndsWith,True)
		End If
	End Sub
    ''' <summary>
    ''' Query for value equaling string <paramref name="value" /> ignoring case.
    ''' </summary>
    ''' <param name="value">Value to search for</param>
	Public Sub SetWhere_creat_by_EqualsNoCase(ByVal value as String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			' The trailing True is the only difference from SetWhere_creat_by_Equals. It is what
			' makes this match ignore case.
			m_DataQuery.AddCriteria("creat_by", value, "String", GalriVik.DataqueryOps._Equals,True)
		End If
	End Sub
     ''' <summary>
    ''' Set query criteria for CREAT_BY
    ''' </summary>
    ''' <param name="value">value for field CREAT_BY</param>
	''' <param name="QueryOption">
    ''' <para>Query options</para>
    ''' <list type="bullet">
    ''' <item><term>SW </term> <description>=Starts with</description></item>
    ''' <item><term>EW </term> <description>=Ends with</description></item>
    ''' <item><term>E </term> <description>or empty =Equals</description></item>	
    ''' <item><term>ENC </term> <description>=Equals Ignore case</description></item>
    ''' <item><term>C </term> <description>=Contains</description></item>
    ''' </list>    
    ''' </param>
     ''' <remarks>
	 ''' These options are only valid for string fields.
	 ''' </remarks>
	Public Sub SetWhere_creat_by(ByVal value as String ,ByVal QueryOption as String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			' The option is compared with the = operator, which is case-sensitive under the
			' default Option Compare Binary. So "c" or "sw" match no branch, and no criterion is
			' added. Any other unknown code is dropped the same way.
			If QueryOption = "C" Then
					m_DataQuery.AddCriteria("creat_by", value, "String", GalriVik.DataqueryOps.Contains,True)
			elseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("creat_by", value, "String", GalriVik.DataqueryOps._Equals)
			elseIf QueryOption = "SW" Then
					m_DataQuery.AddCriteria("creat_by", value, "String", GalriVik.DataqueryOps.StartsWith,True)
			elseif	QueryOption = "EW" Then
					m_DataQuery.AddCriteria("creat_by", value, "String", GalriVik.DataqueryOps.EndsWith,True)
			elseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("creat_by", value, "String", GalriVik.DataqueryOps._Equals,True)
			End If
		End If
	End Sub

	Public Sub SetWhere_creat_by_IsNull()
		m_DataQuery.AddCriteria("creat_by", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
    ''' <summary>
    ''' Set query criteria for MOD_DT
    ''' </summary>
    ''' <param name="value">value for field MOD_DT</param>
	Public Sub SetWhere_mod_dt_Equals(ByVal value as String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			If IsDate(value) then
				m_DataQuery.AddCriteria("mod_dt", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub
	''' <summary>
    ''' Query for value between start and end value. Use Range Query.
	''' Date type fields will be truncated to date only.
    ''' </summary>
    ''' <param name="StartValue">Range start value</param>
    ''' <param name="EndValue">Range end value</param>
	Public Sub SetWhere_mod_dt_Range(ByVal StartValue as String,ByVal EndValue as String)
		' The two-argument form always truncates to whole days.
		SetWhere_mod_dt_Range(StartValue,EndValue,True)
	End Sub
	''' <summary>
    ''' Query for value between start and end value. Use Range Query.
	''' Date type fields defaults to date only unless TruncDateField is set to false.
    ''' </summary>
    ''' <param name="StartValue">Range start value</param>
    ''' <param name="EndValue">Range end value</param>	
	''' <param name="TruncDateField">If true date registers will be truncated to day only</param>
	Public Sub SetWhere_mod_dt_Range(ByVal StartValue as String,ByVal EndValue as String,ByVal TruncDateField as Boolean)
		If StartValue IsNot Nothing AndAlso String.IsNullOrEmpty(StartValue.Trim()) = False Then
			' A range needs both ends to parse as dates. Otherwise only StartValue is matched, in
			' the branch below.
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				dim newC as GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
				newC.colname = "mod_dt"
				newC.value = CDate(StartValue)
				newC.Endvalue = CDate(EndValue)
				newC.op = GalriVik.DataqueryOps.Between
				newC.TruncDate = TruncDateField
			Else
				if isdate(StartValue) then
					Dim newC as GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
					newC.colname = "mod_dt"
					newC.value = CDate(StartValue)
					newC.op = GalriVik.DataqueryOps._Equals
					newC.TruncDate = TruncDateField
					newC.DataType = "DateTime"
				End If
			End If
		End If
	End Sub

	Public Sub SetWhere_mod_dt_DateTrunc(ByVal value as String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			If IsDate(value) then
				Dim newC as GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
				newC.colname = "mod_dt"
				newC.value = CDate(value)
				newC.op = GalriVik.DataqueryOps._Equals
				newC.TruncDate = True
				newC.DataType = "DateTime"
			End If
		End If
	End Sub
    ''' <summary>
    ''' Set query criteria for MOD_DT
    ''' </summary>
    ''' <param name="value">value for field MOD_DT</param>
	Public Sub SetWhere_mod_dt_GreaterThan(ByVal value as DateTime)
		' The DateTime parameter has no check. A default DateTime, which is DateTime.MinValue,
		' still adds a criterion.
		m_DataQuery.AddCriteria("mod_dt", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	Public Sub SetWhere_mod_dt_IsNull()
		m_DataQuery.AddCriteria("mod_dt", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub
    ''' <summary>
    ''' Query for value equaling string <paramref name="value" />.
    ''' </summary>
    ''' <param name="value">Value to search for</param>
	Public Sub SetWhere_mod_by_Equals(ByVal value as String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			m_DataQuery.AddCriteria("mod_by", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
    ''' <summary>
    ''' Query for value containing string <paramref name="value" />.
    ''' </summary>
    ''' <param name="value">Value to search for</param>
	Public Sub SetWhere_mod_by_Contains(ByVal value as String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			' The trailing True asks for a case-insensitive match, the same flag EqualsNoCase
			' uses.
			m_DataQuery.AddCriteria("mod_by", value, "String", GalriVik.DataqueryOps.Contains,True)
		End If
	End Sub
    ''' <summary>
    ''' Query for value starting with string <paramref name="value" />.
    ''' </summary>
    ''' <param name="value">Value to search for</param>
	Public Sub SetWhere_mod_by_StartsWith(ByVal value as String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			m_DataQuery.AddCriteria("mod_by", value, "String", GalriVik.DataqueryOps.StartsWith,True)
		End If
	End Sub
    ''' <summary>
    ''' Query for value ending with string <paramref name="value" />.
    ''' </summary>
    ''' <param name="value">Value to search for</param>
	Public Sub SetWhere_mod_by_EndsWith(ByVal value as String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			m_DataQuery.AddCriteria("mod_by", value, "String", GalriVik.DataqueryOps.EndsWith,True)
		End If
	End Sub
    ''' <summary>
    ''' Query for value equaling string <paramref name="value" /> ignoring case.
    ''' </summary>
    ''' <param name="value">Value to search for</param>
	Public Sub SetWhere_mod_by_EqualsNoCase(ByVal value as String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			' The trailing True is the only difference from SetWhere_mod_by_Equals.
			m_DataQuery.AddCriteria("mod_by", value, "String", GalriVik.DataqueryOps._Equals,True)
		End If
	End Sub
     ''' <summary>
    ''' Set query criteria for MOD_BY
    ''' </summary>
    ''' <param name="value">value for field MOD_BY</param>
	''' <param name="QueryOption">
    ''' <para>Query options</para>
    ''' <list type="bullet">
    ''' <item><term>SW </term> <description>=Starts with</description></item>
    ''' <item><term>EW </term> <description>=Ends with</description></item>
    ''' <item><term>E </term> <description>or empty =Equals</description></item>	
    ''' <item><term>ENC </term> <description>=Equals Ignore case</description></item>
    ''' <item><term>C </term> <description>=Contains</description></item>
    ''' </list>    
    ''' </param>
     ''' <remarks>
	 ''' These options are only valid for string fields.
	 ''' </remarks>
	Public Sub SetWhere_mod_by(ByVal value as String ,ByVal QueryOption as String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			' The option is compared with the = operator, which is case-sensitive under the
			' default Option Compare Binary. Lowercase or unknown codes match no branch and add no
			' criterion.
			If QueryOption = "C" Then
					m_DataQuery.AddCriteria("mod_by", value, "String", GalriVik.DataqueryOps.Contains,True)
			elseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("mod_by", value, "String", GalriVik.DataqueryOps._Equals)
			elseIf QueryOption = "SW" Then
					m_DataQuery.AddCriteria("mod_by", value, "String", GalriVik.DataqueryOps.StartsWith,True)
			elseif	QueryOption = "EW" Then
					m_DataQuery.AddCriteria("mod_by", value, "String", GalriVik.DataqueryOps.EndsWith,True)
			elseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("mod_by", value, "String", GalriVik.DataqueryOps._Equals,True)
			End If
		End If
	End Sub

	Public Sub SetWhere_mod_by_IsNull()
		m_DataQuery.AddCriteria("mod_by", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
    ''' <summary>
    ''' Query for value equaling string <paramref name="value" />.
    ''' </summary>
    ''' <param name="value">Value to search for</param>
	Public Sub SetWhere_activ_yn_Equals(ByVal value as String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			' Equals without the trailing True is case-sensitive, so "y" and "Y" are separate
			' filters. Use EqualsNoCase to match either.
			m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
    ''' <summary>
    ''' Query for value containing string <paramref name="value" />.
    ''' </summary>
    ''' <param name="value">Value to search for</param>
	Public Sub SetWhere_activ_yn_Contains(ByVal value as String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps.Contains,True)
		End If
	End Sub
    ''' <summary>
    ''' Query for value starting with string <paramref name="value" />.
    ''' </summary>
    ''' <param name="value">Value to search for</param>
	Public Sub SetWhere_activ_yn_StartsWith(ByVal value as String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps.StartsWith,True)
		End If
	End Sub
    ''' <summary>
    ''' Query for value ending with string <paramref name="value" />.
    ''' </summary>
    ''' <param name="value">Value to search for</param>
	Public Sub SetWhere_activ_yn_EndsWith(ByVal value as String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps.EndsWith,True)
		End If
	End Sub
    ''' <summary>
    ''' Query for value equaling string <paramref name="value" /> ignoring case.
    ''' </summary>
    ''' <param name="value">Value to search for</param>
	Public Sub SetWhere_activ_yn_EqualsNoCase(ByVal value as String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			' The trailing True is the only difference from SetWhere_activ_yn_Equals.
			m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps._Equals,True)
		End If
	End Sub
     ''' <summary>
    ''' Set query criteria for ACTIV_YN
    ''' </summary>
    ''' <param name="value">value for field ACTIV_YN</param>
	''' <param name="QueryOption">
    ''' <para>Query options</para>
    ''' <list type="bullet">
    ''' <item><term>SW </term> <description>=Starts with</description></item>
    ''' <item><term>EW </term> <description>=Ends with</description></item>
    ''' <item><term>E </term> <description>or empty =Equals</description></item>	
    ''' <item><term>ENC </term> <description>=Equals Ignore case</description></item>
    ''' <item><term>C </term> <description>=Contains</description></item>
    ''' </list>    
    ''' </param>
     ''' <remarks>
	 ''' These options are only valid for string fields.
	 ''' </remarks>
	Public Sub SetWhere_activ_yn(ByVal value as String ,ByVal QueryOption as String)
		If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
			' The option is compared with the = operator, which is case-sensitive under the
			' default Option Compare Binary. Lowercase or unknown codes match no branch and add no
			' criterion.
			If QueryOption = "C" Then
					m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps.Contains,True)
			elseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps._Equals)
			elseIf QueryOption = "SW" Then
					m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps.StartsWith,True)
			elseif	QueryOption = "EW" Then
					m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps.EndsWith,True)
			elseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps._Equals,True)
			End If
		End If
	End Sub

	Public Sub SetWhere_activ_yn_IsNull()
		m_DataQuery.AddCriteria("activ_yn", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

End Class
