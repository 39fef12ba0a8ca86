Imports System.Collections.Generic

Imports GalriVik

''QueryHelper class for the record RefScaleBatchStatus
''
Public Class RefScaleBatchStatusQueryHelper 
	Inherits GalriVik.BaseQueryHelper
	
	''ctor for RefScaleBatchStatusQueryHelper
	''
	Public Sub New()
		' Each SetWhere method hands criteria to m_DataQuery and returns nothing. No method here
		' removes a criterion, so calls add up on one helper.
		MyBase.New()
	End Sub

	''Specify Where clauses for test of equality for Ref_Batch_Status_CD
	Public Sub SetWhere_Ref_Batch_Status_CD_Equals(ByVal value As String)
		' A value of Nothing, empty or only spaces adds no criterion, so a blank search field
		' leaves the column unfiltered. The Nothing test must come first because value.Trim would
		' throw on Nothing.
		If value Is Nothing Then
			Return
		End If
		' The trim is only used for this test. The untrimmed value is what gets passed on, so
		' leading and trailing spaces stay part of the match text.
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		
		' Unlike the Contains, StartsWith, EndsWith and EqualsNoCase variants, Equals passes no
		' trailing True argument.
		Me.m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value ,"String", GalriVik.DataqueryOps._Equals)
	End Sub

	''Specify Where clauses for test of contains for Ref_Batch_Status_CD
	Public Sub SetWhere_Ref_Batch_Status_CD_Contains(ByVal value As String)
		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		
		' Same guards as Equals; only the operator changes.
		Me.m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value ,"String", GalriVik.DataqueryOps.contains, True)
	End Sub

	''Specify Where clauses for test of starts with for Ref_Batch_Status_CD
	Public Sub SetWhere_Ref_Batch_Status_CD_StartsWith(ByVal value As String)
		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		
		Me.m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value ,"String", GalriVik.DataqueryOps.startswith, True)
	End Sub

	''Specify Where clauses for test of ends with for Ref_Batch_Status_CD
	Public Sub SetWhere_Ref_Batch_Status_CD_EndsWith(ByVal value As String)
		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		
		Me.m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value ,"String", GalriVik.DataqueryOps.endswith, True)
	End Sub

	''Specify Where clauses for test of equality for Ref_Batch_Status_CD
	Public Sub SetWhere_Ref_Batch_Status_CD_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		
		' Identical to SetWhere_Ref_Batch_Status_CD_Equals except for the trailing True argument.
		Me.m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value ,"String", GalriVik.DataqueryOps._Equals, True)
	End Sub
	Public Sub SetWhere_Ref_Batch_Status_CD(ByVal value As String, QueryOption As String)
		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		' Recognised codes are C, E, SW, EW and ENC, plus empty. Any other code falls through
		' every branch and adds no criterion, with no error.
		If QueryOption = "C" Then
			Me.m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value ,"String", GalriVik.DataqueryOps.contains, True)
		Else If QueryOption = "E" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value ,"String", GalriVik.DataqueryOps._Equals)
		Else If QueryOption = "SW" Then
			Me.m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value ,"String", GalriVik.DataqueryOps.StartsWith, True)
		Else If QueryOption = "EW" Then
			Me.m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value ,"String", GalriVik.DataqueryOps.EndsWith, True)
		Else If QueryOption = "ENC" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value ,"String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''Specify Where clauses for test of In List of values for Ref_Batch_Status_CD
	Public Sub SetWhere_Ref_Batch_Status_CD_IN_List(ByVal values As List(Of String))
		' An empty list adds no criterion. The list must not be Nothing, because values.Count is
		' read without a check.
		If values.Count > 0 Then
			' The criterion is filled in field by field through NewQueryCriteria rather than
			' through AddCriteria.
			Dim QC As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			QC.colname = "Ref_Batch_Status_CD"
			QC.op = GalriVik.DataqueryOps.InQuery
			QC.StaticInValues = values
		End If
	End Sub
	''Specify Where clauses for test of IS NULL for Ref_Batch_Status_CD
	Public Sub SetWhere_Ref_Batch_Status_CD_IsNull()
		
		' This takes no input and has no guard, so every call adds the criterion.
		Me.m_DataQuery.AddCriteria("Ref_Batch_Status_CD", String.Empty,"String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''Specify Where clauses for test of "is not null" for Ref_Batch_Status_CD
	Public Sub SetWhere_Ref_Batch_Status_CD_IsNotNull()
		
		Me.m_DataQuery.AddCriteria("Ref_Batch_Status_CD", String.Empty,"String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''Specify Where clauses for test of equality for Name_TX
	Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		
		' Same guards and operator choice as the Ref_Batch_Status_CD methods, applied to Name_TX.
		Me.m_DataQuery.AddCriteria("Name_TX", value ,"String", GalriVik.DataqueryOps._Equals)
	End Sub

	''Specify Where clauses for test of contains for Name_TX
	Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		
		Me.m_DataQuery.AddCriteria("Name_TX", value ,"String", GalriVik.DataqueryOps.contains, True)
	End Sub

	''Specify Where clauses for test of starts with for Name_TX
	Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		
		Me.m_DataQuery.AddCriteria("Name_TX", value ,"String", GalriVik.DataqueryOps.startswith, True)
	End Sub

	''Specify Where clauses for test of ends with for Name_TX
	Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		
		Me.m_DataQuery.AddCriteria("Name_TX", value ,"String", GalriVik.DataqueryOps.endswith, True)
	End Sub

	''Specify Where clauses for test of equality for Name_TX
	Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		
		Me.m_DataQuery.AddCriteria("Name_TX", value ,"String", GalriVik.DataqueryOps._Equals, True)
	End Sub
	Public Sub SetWhere_Name_TX(ByVal value As String, QueryOption As String)
		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		' Same option codes as SetWhere_Ref_Batch_Status_CD. An unknown code adds nothing, and
		' Nothing is treated like empty.
		If QueryOption = "C" Then
			Me.m_DataQuery.AddCriteria("Name_TX", value ,"String", GalriVik.DataqueryOps.contains, True)
		Else If QueryOption = "E" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Name_TX", value ,"String", GalriVik.DataqueryOps._Equals)
		Else If QueryOption = "SW" Then
			Me.m_DataQuery.AddCriteria("Name_TX", value ,"String", GalriVik.DataqueryOps.StartsWith, True)
		Else If QueryOption = "EW" Then
			Me.m_DataQuery.AddCriteria("Name_TX", value ,"String", GalriVik.DataqueryOps.EndsWith, True)
		Else If QueryOption = "ENC" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Name_TX", value ,"String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''Specify Where clauses for test of In List of values for Name_TX
	Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
		' An empty list adds nothing. A list of Nothing throws on Count.
		If values.Count > 0 Then
			Dim QC As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			QC.colname = "Name_TX"
			QC.op = GalriVik.DataqueryOps.InQuery
			QC.StaticInValues = values
		End If
	End Sub
	''Specify Where clauses for test of IS NULL for Name_TX
	Public Sub SetWhere_Name_TX_IsNull()
		
		Me.m_DataQuery.AddCriteria("Name_TX", String.Empty,"String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''Specify Where clauses for test of "is not null" for Name_TX
	Public Sub SetWhere_Name_TX_IsNotNull()
		
		Me.m_DataQuery.AddCriteria("Name_TX", String.Empty,"String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''Specify Where clauses for test of equality for Creat_DT
	Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		' Text that IsDate rejects is skipped silently rather than raising an error. Because
		' IsDate passed, the CDate below does not throw on this value.
		If Not IsDate(value) Then
			Return
		End If
		
		' TruncDate is not set here. SetWhere_Creat_DT_DateTrunc is the equality variant that sets
		' it to True.
		Me.m_DataQuery.AddCriteria("Creat_DT", CDate(value) ,"DateTime", GalriVik.DataqueryOps._Equals)
	End Sub

	''Specify Where clauses for test within a range of values for Creat_DT
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		' The two-argument overload always asks for date truncation.
		SetWhere_Creat_DT_Range(StartValue, EndValue, True)
	End Sub

	''Specify Where clauses for test within a range of values for Creat_DT with option to specify truncating the date field
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, TruncDateField As Boolean)
		' Only StartValue gets a null and blank check. EndValue may be Nothing or blank, since
		' IsDate returns False for both and the branches below handle that.
		If StartValue Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(StartValue.Trim) Then
			Return
		End If
		' Both ends must parse for a between test. StartValue goes into value and EndValue into
		' Endvalue, exactly as given.
		If IsDate(StartValue) AndAlso IsDate(EndValue) Then
			Dim QC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
			QC.colname = "Creat_DT"
			QC.value = CDate(StartValue)
			QC.Endvalue = CDate(EndValue)
			QC.op = GalriVik.DataqueryOps.Between
			QC.TruncDate = TruncDateField
		Else If IsDate(StartValue) Then
			Dim QC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
			QC.colname = "Creat_DT"
			QC.value = CDate(StartValue)
			QC.op = GalriVik.DataqueryOps._Equals
			QC.TruncDate = TruncDateField
			' DataType is set here but not in the between branch above.
			QC.DataType = "DateTime"
		End If
	End Sub
	''Specify Where clauses for test of equality for Creat_DT with date truncation
	Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		If Not IsDate(value) Then
			Return
		End If
		
		' This matches SetWhere_Creat_DT_Equals except that TruncDate is forced to True.
		Dim QC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
		QC.colname = "Creat_DT"
		QC.value = CDate(value)
		QC.op = GalriVik.DataqueryOps._Equals
		QC.TruncDate = True
		QC.DataType = "DateTime"
	End Sub
	''Specify > Where clauses Creat_DT values
	Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
		
		' The value is already a Date, so there is no parsing or blank check and every call adds
		' the criterion. The comparison is strict, so a row equal to value does not match.
		Me.m_DataQuery.AddCriteria("Creat_DT", value,"DateTime", GalriVik.DataqueryOps.greaterthan)
	End Sub
	''Specify < Where clauses Creat_DT values
	Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
		
		' The comparison is strict, so a row equal to value does not match.
		Me.m_DataQuery.AddCriteria("Creat_DT", value,"DateTime", GalriVik.DataqueryOps.lessthan)
	End Sub
	''Specify Where clauses for test of IS NULL for Creat_DT
	Public Sub SetWhere_Creat_DT_IsNull()
		
		' This takes no input, so every call adds the criterion.
		Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty,"DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub

	''Specify Where clauses for test of "is not null" for Creat_DT
	Public Sub SetWhere_Creat_DT_IsNotNull()
		
		Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty,"DateTime", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''Specify Where clauses for test of equality for Creat_BY
	Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		
		' Same guards as the other text columns, applied to Creat_BY.
		Me.m_DataQuery.AddCriteria("Creat_BY", value ,"String", GalriVik.DataqueryOps._Equals)
	End Sub

	''Specify Where clauses for test of contains for Creat_BY
	Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		
		Me.m_DataQuery.AddCriteria("Creat_BY", value ,"String", GalriVik.DataqueryOps.contains, True)
	End Sub

	''Specify Where clauses for test of starts with for Creat_BY
	Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		
		Me.m_DataQuery.AddCriteria("Creat_BY", value ,"String", GalriVik.DataqueryOps.startswith, True)
	End Sub

	''Specify Where clauses for test of ends with for Creat_BY
	Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		
		Me.m_DataQuery.AddCriteria("Creat_BY", value ,"String", GalriVik.DataqueryOps.endswith, True)
	End Sub

	''Specify Where clauses for test of equality for Creat_BY
	Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		
		Me.m_DataQuery.AddCriteria("Creat_BY", value ,"String", GalriVik.DataqueryOps._Equals, True)
	End Sub
	Public Sub SetWhere_Creat_BY(ByVal value As String, QueryOption As String)
		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		' Same option handling as SetWhere_Ref_Batch_Status_CD. An unrecognised code adds nothing.
		If QueryOption = "C" Then
			Me.m_DataQuery.AddCriteria("Creat_BY", value ,"String", GalriVik.DataqueryOps.contains, True)
		Else If QueryOption = "E" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Creat_BY", value ,"String", GalriVik.DataqueryOps._Equals)
		Else If QueryOption = "SW" Then
			Me.m_DataQuery.AddCriteria("Creat_BY", value ,"String", GalriVik.DataqueryOps.StartsWith, True)
		Else If QueryOption = "EW" Then
			Me.m_DataQuery.AddCriteria("Creat_BY", value ,"String", GalriVik.DataqueryOps.EndsWith, True)
		Else If QueryOption = "ENC" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Creat_BY", value ,"String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''Specify Where clauses for test of In List of values for Creat_BY
	Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
		' An empty list adds nothing. A list of Nothing throws on Count.
		If values.Count > 0 Then
			Dim QC As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			QC.colname = "Creat_BY"
			QC.op = GalriVik.DataqueryOps.InQuery
			QC.StaticInValues = values
		End If
	End Sub
	''Specify Where clauses for test of IS NULL for Creat_BY
	Public Sub SetWhere_Creat_BY_IsNull()
		
		Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty,"String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''Specify Where clauses for test of "is not null" for Creat_BY
	Public Sub SetWhere_Creat_BY_IsNotNull()
		
		Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty,"String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''Specify Where clauses for test of equality for Mod_DT
	Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		' As with Creat_DT, text that IsDate rejects is skipped silently.
		If Not IsDate(value) Then
			Return
		End If
		
		' No truncation is set here. Use SetWhere_Mod_DT_DateTrunc for a truncated equality test.
		Me.m_DataQuery.AddCriteria("Mod_DT", CDate(value) ,"DateTime", GalriVik.DataqueryOps._Equals)
	End Sub

	''Specify Where clauses for test within a range of values for Mod_DT
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		' The two-argument overload always asks for date truncation.
		SetWhere_Mod_DT_Range(StartValue, EndValue, True)
	End Sub

	''Specify Where clauses for test within a range of values for Mod_DT with option to specify truncating the date field
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, TruncDateField As Boolean)
		' Only StartValue is checked for Nothing. A missing or unparseable EndValue turns the
		' range into an equality test on the start date.
		If StartValue Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(StartValue.Trim) Then
			Return
		End If
		If IsDate(StartValue) AndAlso IsDate(EndValue) Then
			Dim QC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
			QC.colname = "Mod_DT"
			QC.value = CDate(StartValue)
			QC.Endvalue = CDate(EndValue)
			QC.op = GalriVik.DataqueryOps.Between
			QC.TruncDate = TruncDateField
		Else If IsDate(StartValue) Then
			Dim QC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
			QC.colname = "Mod_DT"
			QC.value = CDate(StartValue)
			QC.op = GalriVik.DataqueryOps._Equals
			QC.TruncDate = TruncDateField
			QC.DataType = "DateTime"
		End If
	End Sub
	''Specify Where clauses for test of equality for Mod_DT with date truncation
	Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		If Not IsDate(value) Then
			Return
		End If
		
		Dim QC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
		QC.colname = "Mod_DT"
		QC.value = CDate(value)
		QC.op = GalriVik.DataqueryOps._Equals
		' Forcing truncation is the only difference from SetWhere_Mod_DT_Equals.
		QC.TruncDate = True
		QC.DataType = "DateTime"
	End Sub
	''Specify > Where clauses Mod_DT values
	Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
		
		' The comparison is strict, and the Date value is passed without checks.
		Me.m_DataQuery.AddCriteria("Mod_DT", value,"DateTime", GalriVik.DataqueryOps.greaterthan)
	End Sub
	''Specify < Where clauses Mod_DT values
	Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
		
		Me.m_DataQuery.AddCriteria("Mod_DT", value,"DateTime", GalriVik.DataqueryOps.lessthan)
	End Sub
	''Specify Where clauses for test of IS NULL for Mod_DT
	Public Sub SetWhere_Mod_DT_IsNull()
		
		Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty,"DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub

	''Specify Where clauses for test of "is not null" for Mod_DT
	Public Sub SetWhere_Mod_DT_IsNotNull()
		
		Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty,"DateTime", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''Specify Where clauses for test of equality for Mod_BY
	Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		
		' Same guards as the other text columns, applied to Mod_BY.
		Me.m_DataQuery.AddCriteria("Mod_BY", value ,"String", GalriVik.DataqueryOps._Equals)
	End Sub

	''Specify Where clauses for test of contains for Mod_BY
	Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		
		Me.m_DataQuery.AddCriteria("Mod_BY", value ,"String", GalriVik.DataqueryOps.contains, True)
	End Sub

	''Specify Where clauses for test of starts with for Mod_BY
	Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		
		Me.m_DataQuery.AddCriteria("Mod_BY", value ,"String", GalriVik.DataqueryOps.startswith, True)
	End Sub

	''Specify Where clauses for test of ends with for Mod_BY
	Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		
		Me.m_DataQuery.AddCriteria("Mod_BY", value ,"String", GalriVik.DataqueryOps.endswith, True)
	End Sub

	''Specify Where clauses for test of equality for Mod_BY
	Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		
		Me.m_DataQuery.AddCriteria("Mod_BY", value ,"String", GalriVik.DataqueryOps._Equals, True)
	End Sub
	Public Sub SetWhere_Mod_BY(ByVal value As String, QueryOption As String)
		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		' Same option codes as the other text columns. Unknown codes add nothing.
		If QueryOption = "C" Then
			Me.m_DataQuery.AddCriteria("Mod_BY", value ,"String", GalriVik.DataqueryOps.contains, True)
		Else If QueryOption = "E" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Mod_BY", value ,"String", GalriVik.DataqueryOps._Equals)
		Else If QueryOption = "SW" Then
			Me.m_DataQuery.AddCriteria("Mod_BY", value ,"String", GalriVik.DataqueryOps.StartsWith, True)
		Else If QueryOption = "EW" Then
			Me.m_DataQuery.AddCriteria("Mod_BY", value ,"String", GalriVik.DataqueryOps.EndsWith, True)
		Else If QueryOption = "ENC" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Mod_BY", value ,"String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''Specify Where clauses for test of In List of values for Mod_BY
	Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
		' An empty list adds nothing. A list of Nothing throws on Count.
		If values.Count > 0 Then
			Dim QC As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			QC.colname = "Mod_BY"
			QC.op = GalriVik.DataqueryOps.InQuery
			QC.StaticInValues = values
		End If
	End Sub
	''Specify Where clauses for test of IS NULL for Mod_BY
	Public Sub SetWhere_Mod_BY_IsNull()
		
		Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty,"String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''Specify Where clauses for test of "is not null" for Mod_BY
	Public Sub SetWhere_Mod_BY_IsNotNull()
		
		Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty,"String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''Specify Where clauses for test of equality for Activ_YN
	Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		
		' Activ_YN is compared as a String, so the value is passed as text and not converted to a
		' Boolean.
		Me.m_DataQuery.AddCriteria("Activ_YN", value ,"String", GalriVik.DataqueryOps._Equals)
	End Sub

	''Specify Where clauses for test of contains for Activ_YN
	Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		
		Me.m_DataQuery.AddCriteria("Activ_YN", value ,"String", GalriVik.DataqueryOps.contains, True)
	End Sub

	''Specify Where clauses for test of starts with for Activ_YN
	Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		
		Me.m_DataQuery.AddCriteria("Activ_YN", value ,"String", GalriVik.DataqueryOps.startswith, True)
	End Sub

	''Specify Where clauses for test of ends with for Activ_YN
	Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		
		Me.m_DataQuery.AddCriteria("Activ_YN", value ,"String", GalriVik.DataqueryOps.endswith, True)
	End Sub

	''Specify Where clauses for test of equality for Activ_YN
	Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		
		Me.m_DataQuery.AddCriteria("Activ_YN", value ,"String", GalriVik.DataqueryOps._Equals, True)
	End Sub
	Public Sub SetWhere_Activ_YN(ByVal value As String, QueryOption As String)
		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		' Same option codes as the other text columns. Unknown codes add nothing.
		If QueryOption = "C" Then
			Me.m_DataQuery.AddCriteria("Activ_YN", value ,"String", GalriVik.DataqueryOps.contains, True)
		Else If QueryOption = "E" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Activ_YN", value ,"String", GalriVik.DataqueryOps._Equals)
		Else If QueryOption = "SW" Then
			Me.m_DataQuery.AddCriteria("Activ_YN", value ,"String", GalriVik.DataqueryOps.StartsWith, True)
		Else If QueryOption = "EW" Then
			Me.m_DataQuery.AddCriteria("Activ_YN", value ,"String", GalriVik.DataqueryOps.EndsWith, True)
		Else If QueryOption = "ENC" Or QueryOption = String.Empty Then
			Me.m_DataQuery.AddCriteria("Activ_YN", value ,"String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''Specify Where clauses for test of In List of values for Activ_YN
	Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
		' An empty list adds nothing. A list of Nothing throws on Count.
		If values.Count > 0 Then
			Dim QC As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			QC.colname = "Activ_YN"
			QC.op = GalriVik.DataqueryOps.InQuery
			QC.StaticInValues = values
		End If
	End Sub
	''Specify Where clauses for test of IS NULL for Activ_YN
	Public Sub SetWhere_Activ_YN_IsNull()
		
		Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty,"String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''Specify Where clauses for test of "is not null" for Activ_YN
	Public Sub SetWhere_Activ_YN_IsNotNull()
		
		Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty,"String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

End Class
