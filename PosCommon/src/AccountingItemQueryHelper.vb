' Builds up filter criteria on an inherited data query for the accounting item columns
' Accounting_Item_ID, Accounting_Item_TX, Name_TX, Creat_DT, Creat_BY, Mod_DT, Mod_BY and
' Activ_YN. Each SetWhere method checks its input first. It then either calls AddCriteria on
' m_DataQuery or fills in a criteria object returned by NewQueryCriteria. Input that is Nothing,
' blank or unparsable adds nothing, so callers can pass raw form fields without checking them.
' Every call adds to the same query object held by the base class. The QueryOption methods map a
' short code onto the same operators the single-purpose Equals, Contains, StartsWith, EndsWith and
' EqualsNoCase methods use.
Imports GalriVik
''' <summary>
''' m_DataQuery and DataQuery are not declared in this class and come from BaseQueryHelper, so every
''' method here writes into the query that base class owns.
''' </summary>
Public Class AccountingItemQueryHelper
	Inherits BaseQueryHelper

	''' <summary>
	''' Restricts Accounting_Item_ID to a set of values. Unlike the other setters, empty input is
	''' not ignored and instead turns into an IsNull criterion.
	''' </summary>
	Public Sub SetWhere_Accounting_Item_ID_In(ByVal ids As IEnumerable(Of Decimal?))
		' A Nothing or empty sequence does not leave the filter open. It falls back to IsNull, so
		' passing no ids matches only rows whose Accounting_Item_ID is null.
		If ids Is Nothing OrElse ids.Count = 0 Then
			SetWhere_Accounting_Item_ID_IsNull()
			Exit Sub
		End If
		' The HashSet drops duplicate values and the loop skips Nothing entries. For example, ids
		' {5, 5, Nothing, 7} become the list "5", "7".
		Dim cleanList As New HashSet(Of String)
		For Each val As Decimal? In ids
			If val.HasValue Then cleanList.Add(val.Value.ToString)
		Next
		' The criteria object is configured in place after NewQueryCriteria returns it. No
		' separate AddCriteria call follows, and it is reached through MyBase.DataQuery rather
		' than m_DataQuery.
		Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
		qc.colname = "Accounting_Item_ID"
		qc.op = DataqueryOps.InQuery
        qc.StaticInValues = cleanList.ToList()
		' Marks this IN criterion to be joined with the others using And.
		qc.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And

	End Sub

	Public Sub SetWhere_Accounting_Item_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			' Non-numeric text and zero add no criterion. For example, "12" adds an equality on
			' 12D, while "0", "0.0" and "abc" add nothing. The check uses CDbl, but the stored
			' value is converted with CDec.
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Accounting_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
			End If
		End If
	End Sub


	Public Sub SetWhere_Accounting_Item_ID_GreaterThan(ByVal value As String)

		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				' Unlike the Equals variant, zero is accepted here. The original string is handed
				' on unconverted, with "Decimal" as its declared type.
				m_DataQuery.AddCriteria("Accounting_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
			End If
		End If
	End Sub
	Public Sub SetWhere_Accounting_Item_ID_IsNull()
		' IsNull needs no input. String.Empty only fills the value slot of AddCriteria.
		m_DataQuery.AddCriteria("Accounting_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Accounting_Item_TX_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Accounting_Item_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub


	Public Sub SetWhere_Accounting_Item_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			' Contains, StartsWith and EndsWith all pass the trailing True argument, which plain
			' Equals leaves out.
			m_DataQuery.AddCriteria("Accounting_Item_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Accounting_Item_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Accounting_Item_TX", value, "String", DataqueryOps.Startswith, True)
		End If
	End Sub

	Public Sub SetWhere_Accounting_Item_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Accounting_Item_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Accounting_Item_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			' Differs from SetWhere_Accounting_Item_TX_Equals only by the trailing True argument
			' passed to AddCriteria.
			m_DataQuery.AddCriteria("Accounting_Item_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Set the Search criteria for the ACCOUNTINGITEMTX field QueryOption Contains
	''' </summary>
	''' <param name="value">the search text</param>
	''' <param name="QueryOption">E=Equals,C=Contains,ENC=EqualsNoCase,SW=StartsWith,EW=EndsWith</param>
	Public Sub SetWhere_Accounting_Item_TX(ByVal value As String, ByVal QueryOption As String)
		' The Trim call is only used to reject whitespace-only input. The untrimmed value is what
		' gets passed on, so "  abc " is searched with its spaces.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Accounting_Item_TX", value, "String", DataqueryOps.Contains, True)
				Exit Sub
			End If
			' A Nothing QueryOption compares equal to String.Empty in Visual Basic string
			' comparison. So both Nothing and "" end up here as a plain Equals without the
			' trailing True.
			If QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Accounting_Item_TX", value, "String", DataqueryOps._Equals)
				Exit Sub
			End If
			If QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Accounting_Item_TX", value, "String", DataqueryOps.Startswith, True)
				Exit Sub
			End If
			If QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Accounting_Item_TX", value, "String", DataqueryOps.EndsWith, True)
				Exit Sub
			End If
			' Because the empty case already exited at the "E" branch, only "ENC" reaches this
			' call. Any unrecognised code, such as "X", adds no criterion.
			If QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Accounting_Item_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Accounting_Item_TX_IsNull()
		m_DataQuery.AddCriteria("Accounting_Item_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub


	Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
		End If
	End Sub

	Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Set the Search criteria for the NAMETX field QueryOption Contains
	''' </summary>
	''' <param name="value">the search text</param>
	''' <param name="QueryOption">E=Equals,C=Contains,ENC=EqualsNoCase,SW=StartsWith,EW=EndsWith</param>
	Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
		' Same code dispatch as SetWhere_Accounting_Item_TX, applied to Name_TX. Nothing or ""
		' selects Equals, and unknown codes add nothing.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
				Exit Sub
			End If
			If QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
				Exit Sub
			End If
			If QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
				Exit Sub
			End If
			If QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
				Exit Sub
			End If
			If QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			' Text that IsDate rejects is skipped silently. Accepted text is converted with CDate,
			' so its reading follows the current culture's date format.
			If IsDate(value) Then
				m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
			End If
		End If
	End Sub

	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		' The two-argument form always asks for date truncation by passing True for
		' TruncDateField.
		SetWhere_Creat_DT_Range(StartValue, EndValue, True)
	End Sub

	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		' StartValue is required. If it is blank, nothing is added even when EndValue holds a
		' valid date.
		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
			' Only when both ends parse as dates does the criterion become a Between from
			' StartValue to EndValue.
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
				qc.colname = "Creat_DT"
				qc.value = CDate(StartValue)
				qc.Endvalue = CDate(EndValue)
				qc.op = DataqueryOps.Between
				qc.TruncDate = TruncDateField
			Else
				' When EndValue is Nothing or not a date but StartValue parses, the range
				' collapses to an equality on StartValue alone.
				If IsDate(StartValue) Then
					Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
					qc.colname = "Creat_DT"
					qc.value = CDate(StartValue)
					qc.op = DataqueryOps._Equals
					qc.TruncDate = TruncDateField
					' This equality branch sets DataType to "DateTime". The Between branch above
					' leaves DataType as NewQueryCriteria returned it.
					qc.DataType = "DateTime"
				End If
			End If
		End If
	End Sub
	''' <summary>
	''' Always builds an equality with TruncDate set to True, the same as calling the three-argument
	''' range with no usable EndValue.
	''' </summary>
	Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsDate(value) Then
				Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
				qc.colname = "Creat_DT"
				qc.value = CDate(value)
				qc.op = DataqueryOps._Equals
				qc.TruncDate = True
				qc.DataType = "DateTime"
			End If
		End If
	End Sub
	Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
		' Takes a DateTime directly, so nothing is validated or parsed. Whatever value the caller
		' passes is added as a strict greater-than.
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub

	Public Sub SetWhere_Creat_DT_IsNull()
		' String.Empty fills the value slot while the declared type stays "DateTime".
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
		End If
	End Sub


	Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
		End If
	End Sub

	Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Set the Search criteria for the CREATBY field QueryOption Contains
	''' </summary>
	''' <param name="value">the search text</param>
	''' <param name="QueryOption">E=Equals,C=Contains,ENC=EqualsNoCase,SW=StartsWith,EW=EndsWith</param>
	Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
		' Same code dispatch as SetWhere_Accounting_Item_TX, applied to Creat_BY.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
				Exit Sub
			End If
			If QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
				Exit Sub
			End If
			If QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
				Exit Sub
			End If
			If QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
				Exit Sub
			End If
			If QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Creat_BY_IsNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsDate(value) Then
				' Mirrors SetWhere_Creat_DT_Equals for Mod_DT. Text that IsDate rejects adds
				' nothing.
				m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
			End If
		End If
	End Sub

	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		' As with Creat_DT, the short overload turns date truncation on by default.
		SetWhere_Mod_DT_Range(StartValue, EndValue, True)
	End Sub

	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		' Same rules as the Creat_DT range: a blank start adds nothing, two valid dates give
		' Between, and a valid start alone gives an equality with DataType set.
		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
				qc.colname = "Mod_DT"
				qc.value = CDate(StartValue)
				qc.Endvalue = CDate(EndValue)
				qc.op = DataqueryOps.Between
				qc.TruncDate = TruncDateField
			Else
				If IsDate(StartValue) Then
					Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
					qc.colname = "Mod_DT"
					qc.value = CDate(StartValue)
					qc.op = DataqueryOps._Equals
					qc.TruncDate = TruncDateField
					qc.DataType = "DateTime"
				End If
			End If
		End If
	End Sub
	Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsDate(value) Then
				Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
				qc.colname = "Mod_DT"
				qc.value = CDate(value)
				qc.op = DataqueryOps._Equals
				' Truncation is forced on regardless of any caller setting, matching
				' SetWhere_Creat_DT_DateTrunc.
				qc.TruncDate = True
				qc.DataType = "DateTime"
			End If
		End If
	End Sub
	Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
		' Unvalidated DateTime greater-than on Mod_DT, the same as the Creat_DT version.
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub

	Public Sub SetWhere_Mod_DT_IsNull()
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
		End If
	End Sub


	Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
		End If
	End Sub

	Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Set the Search criteria for the MODBY field QueryOption Contains
	''' </summary>
	''' <param name="value">the search text</param>
	''' <param name="QueryOption">E=Equals,C=Contains,ENC=EqualsNoCase,SW=StartsWith,EW=EndsWith</param>
	Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
		' Same code dispatch as SetWhere_Accounting_Item_TX, applied to Mod_BY.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
				Exit Sub
			End If
			If QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
				Exit Sub
			End If
			If QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
				Exit Sub
			End If
			If QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
				Exit Sub
			End If
			If QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Mod_BY_IsNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Activ_YN is handled as free text. Any non-blank string is accepted, with no check that it is
	''' a particular letter.
	''' </summary>
	Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub


	Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Set the Search criteria for the ACTIVYN field QueryOption Contains
	''' </summary>
	''' <param name="value">the search text</param>
	''' <param name="QueryOption">E=Equals,C=Contains,ENC=EqualsNoCase,SW=StartsWith,EW=EndsWith</param>
	Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
		' Same code dispatch as SetWhere_Accounting_Item_TX, applied to Activ_YN. For example,
		' ("Y", "SW") adds a StartsWith criterion with the trailing True.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
				Exit Sub
			End If
			If QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
				Exit Sub
			End If
			If QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
				Exit Sub
			End If
			If QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
				Exit Sub
			End If
			If QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_IsNull()
		' Adds a null test on Activ_YN, with String.Empty only filling the value slot.
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

End Class
