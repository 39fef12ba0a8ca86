''' <summary>
''' Collects filter criteria for a query over scale batch detail rows by adding them to the query
''' object inherited from BaseQueryHelper, and sets PLU_TX as the default sort. Each SetWhere method
''' names one column and makes at most one AddCriteria or NewQueryCriteria call, so a caller builds
''' a filter by calling several in turn on the same instance. Numeric columns are tagged Decimal,
''' date columns DateTime and the rest String. Input that fails a method's guard is dropped without
''' an error and adds no criterion: Nothing, blank or whitespace text, non-numeric or unparsable
''' text, zero for numeric equality, or an unknown option code.
''' </summary>
Public Class V_ScaleBatchDtlQueryHelper : Inherits Global.GalriVik.BaseQueryHelper
	Sub New()
	MyBase.New
	' OrderBy is assigned after MyBase.New, so PLU_TX is the sort in place when construction
	' finishes, whatever the base constructor set; no SetWhere method in this class assigns
	' OrderBy again.
	OrderBy = "PLU_TX"
End Sub
	''' <summary>
	''' Adds an equality filter only for a nonblank numeric string whose value is not zero, so "0",
	''' "0.00" or "-0" leave Scale_Batch_Dtl_ID unfiltered while "42" becomes the Decimal 42. The
	''' tests are chained with AndAlso, so Trim never runs on Nothing and CDbl never sees text that
	''' failed IsNumeric.
	''' </summary>
	Public Sub SetWhere_Scale_Batch_Dtl_ID_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
		' CDbl is used only to screen out zero, and the operand comes from CDec, so a numeric
		' string beyond the Decimal range, such as "1E30", passes both tests and then throws
		' OverflowException here instead of being skipped.
		m_DataQuery.AddCriteria("Scale_Batch_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
	End If
End Sub

''' <summary>
''' The zero test is left out here, so "0" is accepted and produces a greater-than criterion with
''' the operand "0".
''' </summary>
Public Sub SetWhere_Scale_Batch_Dtl_ID_GreaterThan(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
		' The input string is passed unconverted with the Decimal type tag; this method never
		' turns it into a number, so forms that IsNumeric accepts, like "1E3", reach AddCriteria
		' exactly as typed.
		m_DataQuery.AddCriteria("Scale_Batch_Dtl_ID", value, "Decimal", GalriVik.DataqueryOps.greaterthan)
	End If
End Sub

''' <summary>
''' Builds an IN criterion through the base DataQuery property rather than AddCriteria. An empty
''' list adds nothing, and the list must not be Nothing, because Count is read before any other
''' check.
''' </summary>
Public Sub SetWhere_Scale_Batch_Dtl_ID_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Scale_Batch_Dtl_ID"
			.op = GalriVik.DataqueryOps.InQuery
			' Only the column, the operator and the list are filled in; no DataType is assigned on
			' this path.
			.StaticInValues = values
		End With
	End If
End Sub

''' <summary>
''' Takes no input and has no guard, so every call reaches AddCriteria with the IsNull operator and
''' the Decimal tag.
''' </summary>
Public Sub SetWhere_Scale_Batch_Dtl_ID_IsNull()
	m_DataQuery.AddCriteria("Scale_Batch_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Scale_Batch_Dtl_ID_IsNotNull()
	m_DataQuery.AddCriteria("Scale_Batch_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' Uses the same zero-skip rule: a request for Scale_Batch_ID "0" is ignored without an error, so a
''' caller who needs such rows has to go through the IN list method, which does no zero test.
''' </summary>
Public Sub SetWhere_Scale_Batch_ID_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
		m_DataQuery.AddCriteria("Scale_Batch_ID", CDec(value), "Decimal", DataqueryOps._Equals)
	End If
End Sub

''' <summary>
''' Negative and fractional strings such as "-5" or "2.5" pass, because IsNumeric is the only test
''' on the content.
''' </summary>
Public Sub SetWhere_Scale_Batch_ID_GreaterThan(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
		m_DataQuery.AddCriteria("Scale_Batch_ID", value, "Decimal", GalriVik.DataqueryOps.greaterthan)
	End If
End Sub

''' <summary>
''' List items are not checked with IsNumeric, so text such as "abc" reaches the criterion unchanged
''' even though the other methods for this column treat it as Decimal.
''' </summary>
Public Sub SetWhere_Scale_Batch_ID_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Scale_Batch_ID"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

Public Sub SetWhere_Scale_Batch_ID_IsNull()
	m_DataQuery.AddCriteria("Scale_Batch_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
End Sub

''' <summary>
''' Like IsNull, this runs without any condition; calling both on Scale_Batch_ID puts two opposite
''' null tests on the same column.
''' </summary>
Public Sub SetWhere_Scale_Batch_ID_IsNotNull()
	m_DataQuery.AddCriteria("Scale_Batch_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' Whitespace-only input such as "  " fails the Trim test and is handled exactly like Nothing: no
''' Item_ID filter is added.
''' </summary>
Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
		' CDec keeps decimal text exact, so "10.10" is sent as 10.10 with its scale and not as a
		' nearby binary double; the CDbl above serves only the zero test.
		m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
	End If
End Sub

''' <summary>
''' The guard has no zero test, so "0" passes here although the Equals method rejects it; negative
''' input such as "-1" passes too.
''' </summary>
Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
		m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.greaterthan)
	End If
End Sub

''' <summary>
''' Duplicate items such as "5","5" are not collapsed; after the Count test the list is assigned to
''' StaticInValues as supplied.
''' </summary>
Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Item_ID"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

''' <summary>
''' Has no guard; Equals drops blank input, so this is the only method here that reaches Item_ID
''' rows with no value.
''' </summary>
Public Sub SetWhere_Item_ID_IsNull()
	m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Item_ID_IsNotNull()
	m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' Matches exactly on the parsed date and time; TruncDate is not set, so any time of day in the
''' string stays in the operand. IsDate and CDate follow the same parsing rules, so input that
''' passes the check converts without error.
''' </summary>
Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
		m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", Global.GalriVik.DataqueryOps._Equals)
	End If
End Sub

''' <summary>
''' Forwards with TruncDateField set to True, and the three-argument form stores that on whichever
''' criterion it builds.
''' </summary>
Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
	SetWhere_Creat_DT_Range(StartValue, EndValue, True)
End Sub

''' <summary>
''' Builds one of two criteria. If both strings parse, a between criterion spans them; if only
''' StartValue parses (EndValue is Nothing, blank or not a date), it falls back to equality on the
''' start. A blank or unparsable start adds nothing even when the end is valid, so ("", a valid
''' date) gives no filter.
''' </summary>
Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
	if StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
		' IsDate(Nothing) returns False, so a Nothing EndValue goes to the ElseIf branch and
		' raises no error.
		If IsDate(StartValue) AndAlso IsDate(EndValue) Then
			With m_DataQuery.NewQueryCriteria
				.colname = "Creat_DT"
				.value = CType(StartValue, Date)
				' Start and end are not compared, so a start later than the end is stored as given
				' and the between operator decides the outcome.
				.Endvalue = CType(EndValue, Date)
				.op = GalriVik.DataqueryOps.between
				.TruncDate = TruncDateField
			End With
		ElseIf IsDate(StartValue) Then
			' Only this fallback branch sets DataType to DateTime; the between branch above leaves
			' it unset.
			With m_DataQuery.NewQueryCriteria
				.colname = "Creat_DT"
				.value = CType(StartValue, Date)
				.op = GalriVik.DataqueryOps._Equals
				.TruncDate = TruncDateField
				.DataType = "DateTime"
			End With
		End If
	End If

End Sub

''' <summary>
''' Sets the same criterion fields as SetWhere_Creat_DT_Range(value, Nothing). That call sees a
''' valid start, an end that fails IsDate and the default TruncDateField of True, so it reaches the
''' same equality branch with TruncDate True and DataType DateTime.
''' </summary>
Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
	'Check for beginning of the day for start date. 
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
		With m_DataQuery.NewQueryCriteria
			.colname = "Creat_DT"
			.value = CType(value, Date)
			.op = GalriVik.DataqueryOps._Equals
			.TruncDate = True
			.DataType = "DateTime"
		End With
	End If

End Sub

''' <summary>
''' Takes a DateTime rather than a string, so there is nothing to parse or reject; a Nothing
''' argument arrives as the DateTime default value and is still added as the bound.
''' </summary>
Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
	m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.greaterthan)
End Sub

''' <summary>
''' Neither this nor the GreaterThan method sets TruncDate, which only the Range and DateTrunc
''' methods set. Calling both adds a lower and an upper bound as two separate criteria.
''' </summary>
Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
	m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.lessthan)
End Sub

''' <summary>
''' Runs without any condition, like the other IsNull methods, and passes the DateTime tag although
''' no date operand is given.
''' </summary>
Public Sub SetWhere_Creat_DT_IsNull()
	m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Creat_DT_IsNotNull()
	m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' Trim only decides whether to skip, and the untrimmed value is what gets sent, so " abc" keeps
''' its leading space and may not equal a stored "abc".
''' </summary>
Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
	End If
End Sub

''' <summary>
''' Uses the same guard as Equals. The trailing True is the only difference from the Equals call,
''' and the StartsWith, EndsWith and EqualsNoCase variants pass it as well.
''' </summary>
Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
	End If
End Sub

''' <summary>
''' A prefix such as "ad" is passed whole with the startswith operator; a blank prefix is dropped by
''' the guard, so it cannot be used to match every row.
''' </summary>
Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.startswith, True)
	End If
End Sub

Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End If
End Sub

''' <summary>
''' Sends the same _Equals operator as SetWhere_Creat_BY_Equals; only the True flag separates the
''' two criteria.
''' </summary>
Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
	End If
End Sub

''' <summary>
''' Maps a short code to one of the single-purpose filters: "C" for contains, "E" or empty for plain
''' equals, "SW" for starts with, "EW" for ends with and "ENC" for equals with the True flag. Any
''' other code, such as "X", adds nothing and reports nothing. The Visual Basic = operator treats a
''' Nothing string as equal to String.Empty, so a Nothing QueryOption takes the plain-equals branch.
''' </summary>
Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			' An empty option is caught here first, so the String.Empty test on the "ENC" branch
			' below never decides a match.
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.startswith, True)
		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			' Reached only when QueryOption is exactly "ENC".
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End If
End Sub


''' <summary>
''' Items are neither trimmed nor checked for blanks, so a whitespace item such as "  " stays in the
''' IN list.
''' </summary>
Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Creat_BY"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

Public Sub SetWhere_Creat_BY_IsNull()
	m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Creat_BY_IsNotNull()
	m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' CDate only runs on a string that IsDate has accepted, so the conversion does not fail here, and
''' the result keeps its time of day.
''' </summary>
Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
		m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", Global.GalriVik.DataqueryOps._Equals)
	End If
End Sub

''' <summary>
''' Two-argument form with TruncDateField set to True.
''' </summary>
Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
	SetWhere_Mod_DT_Range(StartValue, EndValue, True)
End Sub

''' <summary>
''' If StartValue is Nothing or blank, the method returns at the first test; if only EndValue is
''' bad, it narrows to equality on the start rather than dropping the filter.
''' </summary>
Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
	if StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
		If IsDate(StartValue) AndAlso IsDate(EndValue) Then
			With m_DataQuery.NewQueryCriteria
				.colname = "Mod_DT"
				.value = CType(StartValue, Date)
				' The end is converted only in this branch; the fallback below does not read it.
				.Endvalue = CType(EndValue, Date)
				.op = GalriVik.DataqueryOps.between
				.TruncDate = TruncDateField
			End With
		ElseIf IsDate(StartValue) Then
			' The fallback copies TruncDateField as well and, unlike the between branch, sets
			' DataType.
			With m_DataQuery.NewQueryCriteria
				.colname = "Mod_DT"
				.value = CType(StartValue, Date)
				.op = GalriVik.DataqueryOps._Equals
				.TruncDate = TruncDateField
				.DataType = "DateTime"
			End With
		End If
	End If

End Sub

''' <summary>
''' Sets the same fields that SetWhere_Mod_DT_Range(value, Nothing) would set, since that call also
''' ends in the equality fallback with TruncDate True.
''' </summary>
Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
	'Check for beginning of the day for start date. 
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
		With m_DataQuery.NewQueryCriteria
			.colname = "Mod_DT"
			.value = CType(value, Date)
			.op = GalriVik.DataqueryOps._Equals
			.TruncDate = True
			.DataType = "DateTime"
		End With
	End If

End Sub

''' <summary>
''' Takes a DateTime directly, so there is no parsing or guard, and TruncDate is left untouched.
''' </summary>
Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
	m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.greaterthan)
End Sub

''' <summary>
''' Together with GreaterThan, gives two separate criteria that bound Mod_DT from both sides.
''' </summary>
Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
	m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.lessthan)
End Sub

Public Sub SetWhere_Mod_DT_IsNull()
	m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Mod_DT_IsNotNull()
	m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' Nothing and blank input both leave the query unchanged, so an empty Mod_BY cannot be searched
''' for here; SetWhere_Mod_BY_IsNull is the method that reaches rows with no value.
''' </summary>
Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
	End If
End Sub

''' <summary>
''' The fragment "ad" becomes a contains operand; the guard uses Trim only as a test, so " ad" is
''' sent with its leading space.
''' </summary>
Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
	End If
End Sub

Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.startswith, True)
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
''' The value guard runs before the option is read, so a blank value adds nothing even with a valid
''' code like "C". With a nonblank value, at most one branch runs, because the ElseIf chain stops at
''' the first match.
''' </summary>
Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.startswith, True)
		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			' Runs only for "ENC", because an empty option has already taken the "E" branch above.
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End If
End Sub


''' <summary>
''' An empty list adds no criterion, which leaves Mod_BY unfiltered.
''' </summary>
Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Mod_BY"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

''' <summary>
''' Has no guard; each call reaches AddCriteria once with the IsNull operator and the String tag.
''' </summary>
Public Sub SetWhere_Mod_BY_IsNull()
	m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Mod_BY_IsNotNull()
	m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' Nothing limits the value to a single letter; any nonblank text, such as "Yes", is sent unchanged
''' as the equality operand.
''' </summary>
Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
	End If
End Sub

''' <summary>
''' Uses the same contains operator and True flag as the longer text columns, so a one-letter
''' operand is treated as a fragment.
''' </summary>
Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
	End If
End Sub

Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.startswith, True)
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
''' Trace: value "Y" with option "SW" fails the "C" and "E" tests, matches "SW" and adds a
''' starts-with criterion flagged True; option "Q" matches no code and adds nothing.
''' </summary>
Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.startswith, True)
		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End If
End Sub


''' <summary>
''' A list such as {"Y","N"} becomes one IN criterion holding both items; items are not limited to
''' flag letters.
''' </summary>
Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Activ_YN"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

''' <summary>
''' Reaches rows whose Activ_YN has no value at all, which Equals cannot do because it drops blank
''' input.
''' </summary>
Public Sub SetWhere_Activ_YN_IsNull()
	m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Activ_YN_IsNotNull()
	m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' The full log text is the operand; nothing trims it or checks its length before it is sent.
''' </summary>
Public Sub SetWhere_Log_TX_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Log_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End If
End Sub

''' <summary>
''' A fragment such as "err" is sent with the contains operator and the True flag; whitespace-only
''' fragments are dropped by the guard.
''' </summary>
Public Sub SetWhere_Log_TX_Contains(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Log_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End If
End Sub

Public Sub SetWhere_Log_TX_StartsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Log_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
	End If
End Sub

Public Sub SetWhere_Log_TX_EndsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Log_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End If
End Sub

Public Sub SetWhere_Log_TX_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Log_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End If
End Sub

''' <summary>
''' With option "EW", "done" becomes an ends-with criterion. With an unknown option the method
''' returns having added nothing, and the caller gets no sign of it.
''' </summary>
Public Sub SetWhere_Log_TX(ByVal value As String, ByVal QueryOption As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("Log_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("Log_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("Log_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("Log_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Log_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End If
End Sub


''' <summary>
''' Long text items are passed untouched; the only check is that the list holds at least one item.
''' </summary>
Public Sub SetWhere_Log_TX_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Log_TX"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

Public Sub SetWhere_Log_TX_IsNull()
	m_DataQuery.AddCriteria("Log_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Log_TX_IsNotNull()
	m_DataQuery.AddCriteria("Log_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' Status codes are matched as given; this class does no trimming or case folding of the code
''' before sending it.
''' </summary>
Public Sub SetWhere_Ref_Batch_Status_CD_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", GalriVik.DataqueryOps._Equals)
	End If
End Sub

Public Sub SetWhere_Ref_Batch_Status_CD_Contains(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
	End If
End Sub

Public Sub SetWhere_Ref_Batch_Status_CD_StartsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", GalriVik.DataqueryOps.startswith, True)
	End If
End Sub

Public Sub SetWhere_Ref_Batch_Status_CD_EndsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End If
End Sub

''' <summary>
''' Uses the same operator and True flag as the dispatcher's "ENC" branch, so
''' SetWhere_Ref_Batch_Status_CD(value, "ENC") and this call make the same AddCriteria call.
''' </summary>
Public Sub SetWhere_Ref_Batch_Status_CD_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
	End If
End Sub

''' <summary>
''' Order of tests matters: "C" comes first, then "E" or empty, "SW", "EW" and "ENC", and the first
''' match wins, so one call adds at most one criterion.
''' </summary>
Public Sub SetWhere_Ref_Batch_Status_CD(ByVal value As String, ByVal QueryOption As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", GalriVik.DataqueryOps.startswith, True)
		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End If
End Sub


''' <summary>
''' Each call with a nonempty list gets another object from NewQueryCriteria, so two calls give two
''' IN criteria on this column.
''' </summary>
Public Sub SetWhere_Ref_Batch_Status_CD_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Ref_Batch_Status_CD"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

Public Sub SetWhere_Ref_Batch_Status_CD_IsNull()
	m_DataQuery.AddCriteria("Ref_Batch_Status_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Ref_Batch_Status_CD_IsNotNull()
	m_DataQuery.AddCriteria("Ref_Batch_Status_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' PLU_TX is also the constructor's OrderBy column; filtering on it does not change that sort,
''' because no method here assigns OrderBy.
''' </summary>
Public Sub SetWhere_PLU_TX_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End If
End Sub

''' <summary>
''' There is no digit check, so PLU_TX is handled purely as text: "012" and "12" are different
''' operands.
''' </summary>
Public Sub SetWhere_PLU_TX_Contains(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End If
End Sub

Public Sub SetWhere_PLU_TX_StartsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
	End If
End Sub

''' <summary>
''' A suffix such as "99" is sent with the EndsWith operator and the True flag; blank suffixes are
''' dropped by the guard.
''' </summary>
Public Sub SetWhere_PLU_TX_EndsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End If
End Sub

Public Sub SetWhere_PLU_TX_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End If
End Sub

''' <summary>
''' A Nothing or empty QueryOption gives a plain equality without the True flag, the same call
''' SetWhere_PLU_TX_Equals makes.
''' </summary>
Public Sub SetWhere_PLU_TX(ByVal value As String, ByVal QueryOption As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End If
End Sub


''' <summary>
''' A one-item list still builds an IN criterion rather than an equality, and items keep any leading
''' zeros.
''' </summary>
Public Sub SetWhere_PLU_TX_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "PLU_TX"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

Public Sub SetWhere_PLU_TX_IsNull()
	m_DataQuery.AddCriteria("PLU_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_PLU_TX_IsNotNull()
	m_DataQuery.AddCriteria("PLU_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' The operand is sent untrimmed, so "LB " and "LB" are different values for this filter.
''' </summary>
Public Sub SetWhere_Unit_Of_Measure_TX_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End If
End Sub

Public Sub SetWhere_Unit_Of_Measure_TX_Contains(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End If
End Sub

Public Sub SetWhere_Unit_Of_Measure_TX_StartsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
	End If
End Sub

Public Sub SetWhere_Unit_Of_Measure_TX_EndsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End If
End Sub

''' <summary>
''' Passes the same four leading arguments as the Equals method above and adds True, so moving a
''' caller between the two changes only that flag.
''' </summary>
Public Sub SetWhere_Unit_Of_Measure_TX_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End If
End Sub

''' <summary>
''' The = operator treats a Nothing option as empty, so SetWhere_Unit_Of_Measure_TX("LB", Nothing)
''' adds a plain equality.
''' </summary>
Public Sub SetWhere_Unit_Of_Measure_TX(ByVal value As String, ByVal QueryOption As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End If
End Sub


''' <summary>
''' The list must not be Nothing, because Count is read without first testing for Nothing.
''' </summary>
Public Sub SetWhere_Unit_Of_Measure_TX_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Unit_Of_Measure_TX"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

Public Sub SetWhere_Unit_Of_Measure_TX_IsNull()
	m_DataQuery.AddCriteria("Unit_Of_Measure_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Unit_Of_Measure_TX_IsNotNull()
	m_DataQuery.AddCriteria("Unit_Of_Measure_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' Whitespace-only input such as " " counts as absent and adds no Item_Action_TX filter.
''' </summary>
Public Sub SetWhere_Item_Action_TX_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Item_Action_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End If
End Sub

Public Sub SetWhere_Item_Action_TX_Contains(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Item_Action_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End If
End Sub

''' <summary>
''' A prefix such as "A" is sent whole with the startswith operator; the guard does not shorten or
''' trim it.
''' </summary>
Public Sub SetWhere_Item_Action_TX_StartsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Item_Action_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
	End If
End Sub

Public Sub SetWhere_Item_Action_TX_EndsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Item_Action_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End If
End Sub

Public Sub SetWhere_Item_Action_TX_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Item_Action_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End If
End Sub

''' <summary>
''' Padded codes such as " C" equal none of the exact strings tested, so they fall through every
''' branch and add nothing.
''' </summary>
Public Sub SetWhere_Item_Action_TX(ByVal value As String, ByVal QueryOption As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("Item_Action_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("Item_Action_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("Item_Action_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("Item_Action_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Item_Action_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End If
End Sub


''' <summary>
''' Each entry is sent as text; the method does not look for duplicates or blanks in the list.
''' </summary>
Public Sub SetWhere_Item_Action_TX_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Item_Action_TX"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

Public Sub SetWhere_Item_Action_TX_IsNull()
	m_DataQuery.AddCriteria("Item_Action_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Item_Action_TX_IsNotNull()
	m_DataQuery.AddCriteria("Item_Action_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' Zero is never searched for: "0" or "0.00" fails the CDbl test, so a zero-priced row cannot be
''' selected with this method and the call is ignored without an error.
''' </summary>
Public Sub SetWhere_Price_NR_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
		' CDec keeps the decimal text exact, so "1.25" becomes the Decimal 1.25.
		m_DataQuery.AddCriteria("Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
	End If
End Sub

''' <summary>
''' "0" and negative values pass here because only IsNumeric is tested; the operand stays a string.
''' </summary>
Public Sub SetWhere_Price_NR_GreaterThan(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
		m_DataQuery.AddCriteria("Price_NR", value, "Decimal", GalriVik.DataqueryOps.greaterthan)
	End If
End Sub

''' <summary>
''' Price strings in the list are not parsed, so "1.5" and "1.50" stay two separate entries here.
''' </summary>
Public Sub SetWhere_Price_NR_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Price_NR"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

''' <summary>
''' Has no guard; Equals refuses blank input, so this is the method that reaches rows with no price.
''' </summary>
Public Sub SetWhere_Price_NR_IsNull()
	m_DataQuery.AddCriteria("Price_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Price_NR_IsNotNull()
	m_DataQuery.AddCriteria("Price_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' Department numbers are handled as text, so "07" is sent with its leading zero and is a different
''' operand from "7".
''' </summary>
Public Sub SetWhere_Department_Number_TX_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Department_Number_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End If
End Sub

Public Sub SetWhere_Department_Number_TX_Contains(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Department_Number_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End If
End Sub

Public Sub SetWhere_Department_Number_TX_StartsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Department_Number_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
	End If
End Sub

Public Sub SetWhere_Department_Number_TX_EndsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Department_Number_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End If
End Sub

''' <summary>
''' Differs from SetWhere_Department_Number_TX_Equals only by the True flag on the same _Equals
''' operator.
''' </summary>
Public Sub SetWhere_Department_Number_TX_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Department_Number_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End If
End Sub

''' <summary>
''' Trace: value "3" with option "C" takes the first branch and adds a contains criterion flagged
''' True; option "E" adds the unflagged equality instead.
''' </summary>
Public Sub SetWhere_Department_Number_TX(ByVal value As String, ByVal QueryOption As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("Department_Number_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("Department_Number_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("Department_Number_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("Department_Number_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Department_Number_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End If
End Sub


''' <summary>
''' An empty list is skipped entirely, so passing no department numbers leaves the column
''' unfiltered.
''' </summary>
Public Sub SetWhere_Department_Number_TX_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Department_Number_TX"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

Public Sub SetWhere_Department_Number_TX_IsNull()
	m_DataQuery.AddCriteria("Department_Number_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Department_Number_TX_IsNotNull()
	m_DataQuery.AddCriteria("Department_Number_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' A tare of zero cannot be filtered for here, because the CDbl(value) &lt;&gt; 0 test drops "0"
''' without an error.
''' </summary>
Public Sub SetWhere_Wrapped_Tare_NR_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
		m_DataQuery.AddCriteria("Wrapped_Tare_NR", CDec(value), "Decimal", DataqueryOps._Equals)
	End If
End Sub

''' <summary>
''' This guard has no zero test, so "0" is accepted and sent, still as a string, with the
''' greaterthan operator.
''' </summary>
Public Sub SetWhere_Wrapped_Tare_NR_GreaterThan(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
		m_DataQuery.AddCriteria("Wrapped_Tare_NR", value, "Decimal", GalriVik.DataqueryOps.greaterthan)
	End If
End Sub

''' <summary>
''' Items are strings and are not checked, so their numeric format is left as the caller wrote it.
''' </summary>
Public Sub SetWhere_Wrapped_Tare_NR_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Wrapped_Tare_NR"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

''' <summary>
''' Adds the IsNull operator with the Decimal tag on every call, with no guard.
''' </summary>
Public Sub SetWhere_Wrapped_Tare_NR_IsNull()
	m_DataQuery.AddCriteria("Wrapped_Tare_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Wrapped_Tare_NR_IsNotNull()
	m_DataQuery.AddCriteria("Wrapped_Tare_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' The column is tagged String, so "5" and "05" are different operands.
''' </summary>
Public Sub SetWhere_Shelf_Life_TX_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End If
End Sub

''' <summary>
''' The fragment is passed whole with the True flag; the Trim in the guard is only a test and does
''' not alter the operand.
''' </summary>
Public Sub SetWhere_Shelf_Life_TX_Contains(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End If
End Sub

Public Sub SetWhere_Shelf_Life_TX_StartsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
	End If
End Sub

Public Sub SetWhere_Shelf_Life_TX_EndsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End If
End Sub

Public Sub SetWhere_Shelf_Life_TX_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End If
End Sub

''' <summary>
''' The guard on value runs before any option is read, so a blank value adds nothing even with a
''' valid code.
''' </summary>
Public Sub SetWhere_Shelf_Life_TX(ByVal value As String, ByVal QueryOption As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End If
End Sub


''' <summary>
''' The list needs at least one entry; an empty list returns without touching the query.
''' </summary>
Public Sub SetWhere_Shelf_Life_TX_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Shelf_Life_TX"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

Public Sub SetWhere_Shelf_Life_TX_IsNull()
	m_DataQuery.AddCriteria("Shelf_Life_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Shelf_Life_TX_IsNotNull()
	m_DataQuery.AddCriteria("Shelf_Life_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' Nothing is tested first, so Trim never runs on a Nothing value; blank text is dropped next.
''' </summary>
Public Sub SetWhere_Product_Life_TX_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End If
End Sub

Public Sub SetWhere_Product_Life_TX_Contains(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End If
End Sub

''' <summary>
''' A prefix such as "1" is sent unchanged with the True flag; a whitespace-only prefix is rejected
''' by the guard.
''' </summary>
Public Sub SetWhere_Product_Life_TX_StartsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
	End If
End Sub

Public Sub SetWhere_Product_Life_TX_EndsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End If
End Sub

Public Sub SetWhere_Product_Life_TX_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End If
End Sub

''' <summary>
''' An unknown code such as "B" adds no criterion and raises no error, so the caller cannot tell
''' from this method whether a filter was applied.
''' </summary>
Public Sub SetWhere_Product_Life_TX(ByVal value As String, ByVal QueryOption As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End If
End Sub


''' <summary>
''' Each nonempty call gets its own object from NewQueryCriteria, and the With block then sets the
''' column, operator and list on it.
''' </summary>
Public Sub SetWhere_Product_Life_TX_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Product_Life_TX"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

Public Sub SetWhere_Product_Life_TX_IsNull()
	m_DataQuery.AddCriteria("Product_Life_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Product_Life_TX_IsNotNull()
	m_DataQuery.AddCriteria("Product_Life_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' The operand keeps any padding, so the input "A " is not reduced to "A" before it is sent.
''' </summary>
Public Sub SetWhere_Label_Format_TX_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End If
End Sub

Public Sub SetWhere_Label_Format_TX_Contains(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End If
End Sub

Public Sub SetWhere_Label_Format_TX_StartsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
	End If
End Sub

Public Sub SetWhere_Label_Format_TX_EndsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End If
End Sub

''' <summary>
''' Calls _Equals with True, the same call the dispatcher's "ENC" branch below makes.
''' </summary>
Public Sub SetWhere_Label_Format_TX_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End If
End Sub

''' <summary>
''' Only the five codes C, E, SW, EW and ENC, plus empty or Nothing handled as E, lead to a
''' criterion.
''' </summary>
Public Sub SetWhere_Label_Format_TX(ByVal value As String, ByVal QueryOption As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End If
End Sub


''' <summary>
''' The list must not be Nothing, because Count is read directly.
''' </summary>
Public Sub SetWhere_Label_Format_TX_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Label_Format_TX"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

Public Sub SetWhere_Label_Format_TX_IsNull()
	m_DataQuery.AddCriteria("Label_Format_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Label_Format_TX_IsNotNull()
	m_DataQuery.AddCriteria("Label_Format_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' Separate from Label_Format_TX; filtering one column adds no criterion on the other.
''' </summary>
Public Sub SetWhere_Label_Format2_TX_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End If
End Sub

''' <summary>
''' Sends a contains operand flagged True; the guard blocks only whitespace-only fragments.
''' </summary>
Public Sub SetWhere_Label_Format2_TX_Contains(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End If
End Sub

Public Sub SetWhere_Label_Format2_TX_StartsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
	End If
End Sub

Public Sub SetWhere_Label_Format2_TX_EndsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End If
End Sub

Public Sub SetWhere_Label_Format2_TX_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End If
End Sub

''' <summary>
''' Trace: ("F2", "ENC") fails the C, E, SW and EW tests and reaches the last branch, giving an
''' equality flagged True; ("F2", "") stops at the E branch and gets no flag.
''' </summary>
Public Sub SetWhere_Label_Format2_TX(ByVal value As String, ByVal QueryOption As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End If
End Sub


''' <summary>
''' A one-entry list still produces an IN criterion; an empty list produces none.
''' </summary>
Public Sub SetWhere_Label_Format2_TX_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Label_Format2_TX"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

Public Sub SetWhere_Label_Format2_TX_IsNull()
	m_DataQuery.AddCriteria("Label_Format2_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Label_Format2_TX_IsNotNull()
	m_DataQuery.AddCriteria("Label_Format2_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' The UPC is compared as a string with no digit or length check, so leading zeros and inner spaces
''' stay in the operand.
''' </summary>
Public Sub SetWhere_UPC_TX_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End If
End Sub

Public Sub SetWhere_UPC_TX_Contains(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End If
End Sub

''' <summary>
''' A prefix such as "0123" is sent whole; nothing here pads or checks it.
''' </summary>
Public Sub SetWhere_UPC_TX_StartsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
	End If
End Sub

Public Sub SetWhere_UPC_TX_EndsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End If
End Sub

Public Sub SetWhere_UPC_TX_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End If
End Sub

''' <summary>
''' With option "SW", the first two tests fail and the starts-with branch adds the criterion; the
''' remaining ElseIf tests are skipped.
''' </summary>
Public Sub SetWhere_UPC_TX(ByVal value As String, ByVal QueryOption As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End If
End Sub


''' <summary>
''' Items are not normalized, so "0123" and "123" are separate IN values.
''' </summary>
Public Sub SetWhere_UPC_TX_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "UPC_TX"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

Public Sub SetWhere_UPC_TX_IsNull()
	m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_UPC_TX_IsNotNull()
	m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' Free text is compared exactly as given, apart from the skip test, so "1 cup" and "1  cup"
''' differ.
''' </summary>
Public Sub SetWhere_Serving_Size_TX_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Serving_Size_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End If
End Sub

Public Sub SetWhere_Serving_Size_TX_Contains(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Serving_Size_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End If
End Sub

Public Sub SetWhere_Serving_Size_TX_StartsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Serving_Size_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
	End If
End Sub

Public Sub SetWhere_Serving_Size_TX_EndsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Serving_Size_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End If
End Sub

''' <summary>
''' The True flag sets this apart from the plain Equals; both use the _Equals operator.
''' </summary>
Public Sub SetWhere_Serving_Size_TX_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Serving_Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End If
End Sub

''' <summary>
''' A Nothing value returns at the first test, before QueryOption is read, so no criterion is added
''' whatever the option.
''' </summary>
Public Sub SetWhere_Serving_Size_TX(ByVal value As String, ByVal QueryOption As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("Serving_Size_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("Serving_Size_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("Serving_Size_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("Serving_Size_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Serving_Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End If
End Sub


''' <summary>
''' Items are not checked, so a whitespace item such as " " stays in the list.
''' </summary>
Public Sub SetWhere_Serving_Size_TX_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Serving_Size_TX"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

Public Sub SetWhere_Serving_Size_TX_IsNull()
	m_DataQuery.AddCriteria("Serving_Size_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Serving_Size_TX_IsNotNull()
	m_DataQuery.AddCriteria("Serving_Size_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' Tagged String, so numeric-looking input such as "2" is compared as text and not as a number.
''' </summary>
Public Sub SetWhere_Servings_Per_Container_TX_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End If
End Sub

''' <summary>
''' Any nonblank fragment is accepted and passed with the contains operator and the True flag.
''' </summary>
Public Sub SetWhere_Servings_Per_Container_TX_Contains(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End If
End Sub

Public Sub SetWhere_Servings_Per_Container_TX_StartsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
	End If
End Sub

Public Sub SetWhere_Servings_Per_Container_TX_EndsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End If
End Sub

Public Sub SetWhere_Servings_Per_Container_TX_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End If
End Sub

''' <summary>
''' The option must be one of the exact codes; "C " with a trailing space, for example, fails every
''' branch.
''' </summary>
Public Sub SetWhere_Servings_Per_Container_TX(ByVal value As String, ByVal QueryOption As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End If
End Sub


''' <summary>
''' The empty-list test is the only guard, and a single-item list still uses the IN operator.
''' </summary>
Public Sub SetWhere_Servings_Per_Container_TX_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Servings_Per_Container_TX"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

Public Sub SetWhere_Servings_Per_Container_TX_IsNull()
	m_DataQuery.AddCriteria("Servings_Per_Container_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Servings_Per_Container_TX_IsNotNull()
	m_DataQuery.AddCriteria("Servings_Per_Container_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' This column is tagged String and gets no IsNumeric check, unlike the Decimal columns handled
''' near the top of the class.
''' </summary>
Public Sub SetWhere_Ingredient_ID_TX_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Ingredient_ID_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End If
End Sub

''' <summary>
''' The fragment is sent with the contains operator and the True flag, and it needs at least one
''' non-space character to be accepted.
''' </summary>
Public Sub SetWhere_Ingredient_ID_TX_Contains(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Ingredient_ID_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End If
End Sub

Public Sub SetWhere_Ingredient_ID_TX_StartsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Ingredient_ID_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
	End If
End Sub

Public Sub SetWhere_Ingredient_ID_TX_EndsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Ingredient_ID_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End If
End Sub

Public Sub SetWhere_Ingredient_ID_TX_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Ingredient_ID_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End If
End Sub

''' <summary>
''' Each call with a nonblank value and a known code makes one AddCriteria call, so two calls with
''' different options add two criteria on this column.
''' </summary>
Public Sub SetWhere_Ingredient_ID_TX(ByVal value As String, ByVal QueryOption As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("Ingredient_ID_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("Ingredient_ID_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("Ingredient_ID_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("Ingredient_ID_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Ingredient_ID_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End If
End Sub


''' <summary>
''' Ids in the list are not checked, so "7" and "007" stay apart.
''' </summary>
Public Sub SetWhere_Ingredient_ID_TX_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Ingredient_ID_TX"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

Public Sub SetWhere_Ingredient_ID_TX_IsNull()
	m_DataQuery.AddCriteria("Ingredient_ID_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Ingredient_ID_TX_IsNotNull()
	m_DataQuery.AddCriteria("Ingredient_ID_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' The whole untrimmed name is the operand; an empty or whitespace name adds nothing.
''' </summary>
Public Sub SetWhere_Item_Name_TX_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End If
End Sub

''' <summary>
''' Searching for "bread" sends that fragment with the contains operator and the True flag.
''' </summary>
Public Sub SetWhere_Item_Name_TX_Contains(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End If
End Sub

Public Sub SetWhere_Item_Name_TX_StartsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
	End If
End Sub

Public Sub SetWhere_Item_Name_TX_EndsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End If
End Sub

Public Sub SetWhere_Item_Name_TX_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End If
End Sub

''' <summary>
''' A blank QueryOption selects plain equality through the E branch, not the flagged equality, even
''' though the ENC test also names String.Empty.
''' </summary>
Public Sub SetWhere_Item_Name_TX(ByVal value As String, ByVal QueryOption As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End If
End Sub


''' <summary>
''' Names in the list are passed as given, with their case and spacing.
''' </summary>
Public Sub SetWhere_Item_Name_TX_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Item_Name_TX"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

Public Sub SetWhere_Item_Name_TX_IsNull()
	m_DataQuery.AddCriteria("Item_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Item_Name_TX_IsNotNull()
	m_DataQuery.AddCriteria("Item_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' No Y/N rule is enforced here; any nonblank text is sent.
''' </summary>
Public Sub SetWhere_TransmitToScale_YN_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps._Equals)
	End If
End Sub

Public Sub SetWhere_TransmitToScale_YN_Contains(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
	End If
End Sub

Public Sub SetWhere_TransmitToScale_YN_StartsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps.startswith, True)
	End If
End Sub

Public Sub SetWhere_TransmitToScale_YN_EndsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End If
End Sub

''' <summary>
''' Only the True argument separates this from the Equals method above.
''' </summary>
Public Sub SetWhere_TransmitToScale_YN_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
	End If
End Sub

''' <summary>
''' Trace: ("N", "E") adds an unflagged equality on TransmitToScale_YN, ("N", "ENC") adds the
''' flagged one, and ("N", "Z") adds nothing.
''' </summary>
Public Sub SetWhere_TransmitToScale_YN(ByVal value As String, ByVal QueryOption As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps.startswith, True)
		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End If
End Sub


Public Sub SetWhere_TransmitToScale_YN_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "TransmitToScale_YN"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

''' <summary>
''' Reaches rows where the flag has no value, which Equals cannot do because it drops blank input.
''' </summary>
Public Sub SetWhere_TransmitToScale_YN_IsNull()
	m_DataQuery.AddCriteria("TransmitToScale_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_TransmitToScale_YN_IsNotNull()
	m_DataQuery.AddCriteria("TransmitToScale_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' Separate from Unit_Of_Measure_TX; each method here touches only the column named in its
''' AddCriteria call.
''' </summary>
Public Sub SetWhere_Scale_Unit_Of_Measure_TX_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Scale_Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End If
End Sub

Public Sub SetWhere_Scale_Unit_Of_Measure_TX_Contains(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Scale_Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End If
End Sub

Public Sub SetWhere_Scale_Unit_Of_Measure_TX_StartsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Scale_Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
	End If
End Sub

''' <summary>
''' The suffix is passed whole with the EndsWith operator and the True flag.
''' </summary>
Public Sub SetWhere_Scale_Unit_Of_Measure_TX_EndsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Scale_Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End If
End Sub

Public Sub SetWhere_Scale_Unit_Of_Measure_TX_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Scale_Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End If
End Sub

''' <summary>
''' The value is checked first, and a valid value with an unknown code is dropped in the same way as
''' a blank value.
''' </summary>
Public Sub SetWhere_Scale_Unit_Of_Measure_TX(ByVal value As String, ByVal QueryOption As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("Scale_Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("Scale_Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("Scale_Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("Scale_Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Scale_Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End If
End Sub


''' <summary>
''' After the Count test, the given list is assigned directly to StaticInValues.
''' </summary>
Public Sub SetWhere_Scale_Unit_Of_Measure_TX_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Scale_Unit_Of_Measure_TX"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

Public Sub SetWhere_Scale_Unit_Of_Measure_TX_IsNull()
	m_DataQuery.AddCriteria("Scale_Unit_Of_Measure_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Scale_Unit_Of_Measure_TX_IsNotNull()
	m_DataQuery.AddCriteria("Scale_Unit_Of_Measure_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' Same rule as Price_NR: "0" and "0.00" fail the zero test, so a zero regular price cannot be
''' matched here.
''' </summary>
Public Sub SetWhere_Reg_Price_NR_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
		' CDec keeps the written scale, so "2.50" is sent as the Decimal 2.50.
		m_DataQuery.AddCriteria("Reg_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
	End If
End Sub

''' <summary>
''' Fractions and negatives pass, and the string itself goes to AddCriteria with the Decimal tag.
''' </summary>
Public Sub SetWhere_Reg_Price_NR_GreaterThan(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
		m_DataQuery.AddCriteria("Reg_Price_NR", value, "Decimal", GalriVik.DataqueryOps.greaterthan)
	End If
End Sub

''' <summary>
''' Values stay strings, so "2.5" and "2.50" are different items here.
''' </summary>
Public Sub SetWhere_Reg_Price_NR_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Reg_Price_NR"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

''' <summary>
''' Adds an IsNull test on this Decimal column on every call, with no guard.
''' </summary>
Public Sub SetWhere_Reg_Price_NR_IsNull()
	m_DataQuery.AddCriteria("Reg_Price_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Reg_Price_NR_IsNotNull()
	m_DataQuery.AddCriteria("Reg_Price_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' Codes are sent as given, with no trimming or case change in this class.
''' </summary>
Public Sub SetWhere_Price_Type_TX_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Price_Type_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End If
End Sub

Public Sub SetWhere_Price_Type_TX_Contains(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Price_Type_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End If
End Sub

''' <summary>
''' The prefix is sent with the True flag; blank prefixes are dropped.
''' </summary>
Public Sub SetWhere_Price_Type_TX_StartsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Price_Type_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
	End If
End Sub

Public Sub SetWhere_Price_Type_TX_EndsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Price_Type_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End If
End Sub

Public Sub SetWhere_Price_Type_TX_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Price_Type_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End If
End Sub

''' <summary>
''' A blank value returns before the option is read, so even "C" adds nothing when the value is
''' empty.
''' </summary>
Public Sub SetWhere_Price_Type_TX(ByVal value As String, ByVal QueryOption As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("Price_Type_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("Price_Type_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("Price_Type_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("Price_Type_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Price_Type_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End If
End Sub


''' <summary>
''' A list such as {"A","B"} becomes one IN criterion; an empty list adds none.
''' </summary>
Public Sub SetWhere_Price_Type_TX_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Price_Type_TX"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

Public Sub SetWhere_Price_Type_TX_IsNull()
	m_DataQuery.AddCriteria("Price_Type_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Price_Type_TX_IsNotNull()
	m_DataQuery.AddCriteria("Price_Type_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' Size text such as "12 OZ" is compared whole, inner spacing included.
''' </summary>
Public Sub SetWhere_Item_Size_TX_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Item_Size_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End If
End Sub

Public Sub SetWhere_Item_Size_TX_Contains(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Item_Size_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End If
End Sub

Public Sub SetWhere_Item_Size_TX_StartsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Item_Size_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
	End If
End Sub

Public Sub SetWhere_Item_Size_TX_EndsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Item_Size_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End If
End Sub

''' <summary>
''' Uses the same _Equals operator as Equals, plus the True flag.
''' </summary>
Public Sub SetWhere_Item_Size_TX_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Item_Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End If
End Sub

''' <summary>
''' The tests form one If/ElseIf chain, so only one branch can run per call.
''' </summary>
Public Sub SetWhere_Item_Size_TX(ByVal value As String, ByVal QueryOption As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("Item_Size_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("Item_Size_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("Item_Size_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("Item_Size_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Item_Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End If
End Sub


''' <summary>
''' A Nothing list throws NullReferenceException at Count, so a caller who wants no filter passes an
''' empty list.
''' </summary>
Public Sub SetWhere_Item_Size_TX_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Item_Size_TX"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

Public Sub SetWhere_Item_Size_TX_IsNull()
	m_DataQuery.AddCriteria("Item_Size_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Item_Size_TX_IsNotNull()
	m_DataQuery.AddCriteria("Item_Size_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' Group codes are sent untrimmed, so "G1 " and "G1" differ.
''' </summary>
Public Sub SetWhere_Product_Group_TX_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End If
End Sub

''' <summary>
''' The fragment goes out with the contains operator and the True flag; whitespace-only input is
''' skipped.
''' </summary>
Public Sub SetWhere_Product_Group_TX_Contains(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End If
End Sub

Public Sub SetWhere_Product_Group_TX_StartsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
	End If
End Sub

Public Sub SetWhere_Product_Group_TX_EndsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End If
End Sub

Public Sub SetWhere_Product_Group_TX_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End If
End Sub

''' <summary>
''' An empty option gives the unflagged equality, the same call SetWhere_Product_Group_TX_Equals
''' makes.
''' </summary>
Public Sub SetWhere_Product_Group_TX(ByVal value As String, ByVal QueryOption As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End If
End Sub


''' <summary>
''' Each nonempty call adds its own IN criterion through NewQueryCriteria.
''' </summary>
Public Sub SetWhere_Product_Group_TX_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Product_Group_TX"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

Public Sub SetWhere_Product_Group_TX_IsNull()
	m_DataQuery.AddCriteria("Product_Group_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Product_Group_TX_IsNotNull()
	m_DataQuery.AddCriteria("Product_Group_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' Any nonblank text is accepted as the flag value; nothing checks for Y or N.
''' </summary>
Public Sub SetWhere_Force_Tare_YN_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps._Equals)
	End If
End Sub

Public Sub SetWhere_Force_Tare_YN_Contains(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
	End If
End Sub

Public Sub SetWhere_Force_Tare_YN_StartsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps.startswith, True)
	End If
End Sub

Public Sub SetWhere_Force_Tare_YN_EndsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End If
End Sub

''' <summary>
''' Flagged equality; the dispatcher's ENC branch makes the same call.
''' </summary>
Public Sub SetWhere_Force_Tare_YN_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
	End If
End Sub

''' <summary>
''' "ENC" is tested last, so it applies only when none of C, E, SW or EW matched.
''' </summary>
Public Sub SetWhere_Force_Tare_YN(ByVal value As String, ByVal QueryOption As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps.startswith, True)
		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End If
End Sub


Public Sub SetWhere_Force_Tare_YN_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Force_Tare_YN"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

''' <summary>
''' Takes no input and targets rows with no Force_Tare_YN value.
''' </summary>
Public Sub SetWhere_Force_Tare_YN_IsNull()
	m_DataQuery.AddCriteria("Force_Tare_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Force_Tare_YN_IsNotNull()
	m_DataQuery.AddCriteria("Force_Tare_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' Tagged String with no numeric check, so "10" and "010" differ.
''' </summary>
Public Sub SetWhere_Nutrifact_ID_TX_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Nutrifact_ID_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End If
End Sub

''' <summary>
''' Sends a contains operand with the True flag, and the fragment needs a non-space character.
''' </summary>
Public Sub SetWhere_Nutrifact_ID_TX_Contains(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Nutrifact_ID_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End If
End Sub

Public Sub SetWhere_Nutrifact_ID_TX_StartsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Nutrifact_ID_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
	End If
End Sub

Public Sub SetWhere_Nutrifact_ID_TX_EndsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Nutrifact_ID_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End If
End Sub

Public Sub SetWhere_Nutrifact_ID_TX_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Nutrifact_ID_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End If
End Sub

''' <summary>
''' Under the = operator a Nothing QueryOption equals String.Empty, so it selects the plain-equality
''' branch.
''' </summary>
Public Sub SetWhere_Nutrifact_ID_TX(ByVal value As String, ByVal QueryOption As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("Nutrifact_ID_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("Nutrifact_ID_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("Nutrifact_ID_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("Nutrifact_ID_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Nutrifact_ID_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End If
End Sub


''' <summary>
''' List items are passed untouched as strings.
''' </summary>
Public Sub SetWhere_Nutrifact_ID_TX_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Nutrifact_ID_TX"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

Public Sub SetWhere_Nutrifact_ID_TX_IsNull()
	m_DataQuery.AddCriteria("Nutrifact_ID_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Nutrifact_ID_TX_IsNotNull()
	m_DataQuery.AddCriteria("Nutrifact_ID_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' Exact date-and-time equality with no TruncDate; the DateTrunc and Range methods are the ones
''' that set TruncDate.
''' </summary>
Public Sub SetWhere_Scale_Batch_DT_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
		m_DataQuery.AddCriteria("Scale_Batch_DT", CDate(value), "DateTime", Global.GalriVik.DataqueryOps._Equals)
	End If
End Sub

''' <summary>
''' Sets TruncDateField to True by default, as the other two-argument Range overloads do.
''' </summary>
Public Sub SetWhere_Scale_Batch_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
	SetWhere_Scale_Batch_DT_Range(StartValue, EndValue, True)
End Sub

''' <summary>
''' Example: (a valid date, "abc") builds an equality on the start because the end fails IsDate,
''' while ("abc", a valid date) builds nothing because the start is checked first.
''' </summary>
Public Sub SetWhere_Scale_Batch_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
	if StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
		If IsDate(StartValue) AndAlso IsDate(EndValue) Then
			With m_DataQuery.NewQueryCriteria
				.colname = "Scale_Batch_DT"
				.value = CType(StartValue, Date)
				.Endvalue = CType(EndValue, Date)
				.op = GalriVik.DataqueryOps.between
				' Both branches copy TruncDateField unchanged, so a caller's False reaches the
				' criterion whichever branch runs.
				.TruncDate = TruncDateField
			End With
		ElseIf IsDate(StartValue) Then
			' Here the end string is not read at all, and the criterion rests on the start alone.
			With m_DataQuery.NewQueryCriteria
				.colname = "Scale_Batch_DT"
				.value = CType(StartValue, Date)
				.op = GalriVik.DataqueryOps._Equals
				.TruncDate = TruncDateField
				.DataType = "DateTime"
			End With
		End If
	End If

End Sub

''' <summary>
''' Sets the same fields as SetWhere_Scale_Batch_DT_Range(value, ""): the blank end fails IsDate, so
''' the range method takes its fallback with TruncDate True and DataType DateTime.
''' </summary>
Public Sub SetWhere_Scale_Batch_DT_DateTrunc(ByVal value As String)
	'Check for beginning of the day for start date. 
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
		With m_DataQuery.NewQueryCriteria
			.colname = "Scale_Batch_DT"
			.value = CType(value, Date)
			.op = GalriVik.DataqueryOps._Equals
			.TruncDate = True
			.DataType = "DateTime"
		End With
	End If

End Sub

''' <summary>
''' No guard: the DateTime is sent as is, time of day included.
''' </summary>
Public Sub SetWhere_Scale_Batch_DT_GreaterThan(ByVal value As DateTime)
	m_DataQuery.AddCriteria("Scale_Batch_DT", value, "DateTime", GalriVik.DataqueryOps.greaterthan)
End Sub

''' <summary>
''' A Nothing argument arrives as the default DateTime and is sent as the bound without any check.
''' </summary>
Public Sub SetWhere_Scale_Batch_DT_LessThan(ByVal value As DateTime)
	m_DataQuery.AddCriteria("Scale_Batch_DT", value, "DateTime", GalriVik.DataqueryOps.lessthan)
End Sub

Public Sub SetWhere_Scale_Batch_DT_IsNull()
	m_DataQuery.AddCriteria("Scale_Batch_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Scale_Batch_DT_IsNotNull()
	m_DataQuery.AddCriteria("Scale_Batch_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' A store of "0" is ignored, so passing "0" is the same as not filtering by store at all.
''' </summary>
Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
		' A value such as "3" becomes the Decimal 3 and is sent with the _Equals operator.
		m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
	End If
End Sub

''' <summary>
''' Accepts "0" and negatives, and sends the raw text.
''' </summary>
Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
		m_DataQuery.AddCriteria("Store_ID", value, "Decimal", GalriVik.DataqueryOps.greaterthan)
	End If
End Sub

''' <summary>
''' Store ids in the list are not checked with IsNumeric.
''' </summary>
Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Store_ID"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

Public Sub SetWhere_Store_ID_IsNull()
	m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Store_ID_IsNotNull()
	m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' A font size of zero is never filtered for, because "0" adds no criterion.
''' </summary>
Public Sub SetWhere_Desc_Font_Size_NR_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
		m_DataQuery.AddCriteria("Desc_Font_Size_NR", CDec(value), "Decimal", DataqueryOps._Equals)
	End If
End Sub

''' <summary>
''' Fractional sizes such as "8.5" pass IsNumeric and are sent as the original string.
''' </summary>
Public Sub SetWhere_Desc_Font_Size_NR_GreaterThan(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
		m_DataQuery.AddCriteria("Desc_Font_Size_NR", value, "Decimal", GalriVik.DataqueryOps.greaterthan)
	End If
End Sub

''' <summary>
''' An empty list leaves the font size unfiltered.
''' </summary>
Public Sub SetWhere_Desc_Font_Size_NR_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Desc_Font_Size_NR"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

Public Sub SetWhere_Desc_Font_Size_NR_IsNull()
	m_DataQuery.AddCriteria("Desc_Font_Size_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Desc_Font_Size_NR_IsNotNull()
	m_DataQuery.AddCriteria("Desc_Font_Size_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' "-2" passes IsNumeric and the nonzero test and is sent as the Decimal -2; only zero is excluded.
''' </summary>
Public Sub SetWhere_Ingredient_Font_Size_NR_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
		m_DataQuery.AddCriteria("Ingredient_Font_Size_NR", CDec(value), "Decimal", DataqueryOps._Equals)
	End If
End Sub

''' <summary>
''' Unlike Equals, this guard has no zero test.
''' </summary>
Public Sub SetWhere_Ingredient_Font_Size_NR_GreaterThan(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
		m_DataQuery.AddCriteria("Ingredient_Font_Size_NR", value, "Decimal", GalriVik.DataqueryOps.greaterthan)
	End If
End Sub

''' <summary>
''' The list must not be Nothing, and its items stay strings.
''' </summary>
Public Sub SetWhere_Ingredient_Font_Size_NR_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Ingredient_Font_Size_NR"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

Public Sub SetWhere_Ingredient_Font_Size_NR_IsNull()
	m_DataQuery.AddCriteria("Ingredient_Font_Size_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Ingredient_Font_Size_NR_IsNotNull()
	m_DataQuery.AddCriteria("Ingredient_Font_Size_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' Long ingredient text is compared whole, with no length limit or trimming.
''' </summary>
Public Sub SetWhere_Ingredients_TX_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End If
End Sub

''' <summary>
''' A fragment such as "milk" is sent with the contains operator and the True flag.
''' </summary>
Public Sub SetWhere_Ingredients_TX_Contains(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End If
End Sub

Public Sub SetWhere_Ingredients_TX_StartsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
	End If
End Sub

Public Sub SetWhere_Ingredients_TX_EndsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End If
End Sub

Public Sub SetWhere_Ingredients_TX_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End If
End Sub

''' <summary>
''' Any code outside C, E, SW, EW and ENC falls through with no criterion and no error.
''' </summary>
Public Sub SetWhere_Ingredients_TX(ByVal value As String, ByVal QueryOption As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End If
End Sub


''' <summary>
''' Items are full text values passed as given.
''' </summary>
Public Sub SetWhere_Ingredients_TX_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Ingredients_TX"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

Public Sub SetWhere_Ingredients_TX_IsNull()
	m_DataQuery.AddCriteria("Ingredients_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Ingredients_TX_IsNotNull()
	m_DataQuery.AddCriteria("Ingredients_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' Separate from Ingredients_TX; only Store_Ingredients_TX is named in these calls.
''' </summary>
Public Sub SetWhere_Store_Ingredients_TX_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End If
End Sub

Public Sub SetWhere_Store_Ingredients_TX_Contains(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End If
End Sub

Public Sub SetWhere_Store_Ingredients_TX_StartsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
	End If
End Sub

Public Sub SetWhere_Store_Ingredients_TX_EndsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End If
End Sub

''' <summary>
''' Flagged equality, the same as the dispatcher's ENC branch.
''' </summary>
Public Sub SetWhere_Store_Ingredients_TX_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End If
End Sub

''' <summary>
''' A blank value ends the method before QueryOption is read.
''' </summary>
Public Sub SetWhere_Store_Ingredients_TX(ByVal value As String, ByVal QueryOption As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End If
End Sub


''' <summary>
''' An empty list adds nothing, and the list itself must not be Nothing.
''' </summary>
Public Sub SetWhere_Store_Ingredients_TX_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Store_Ingredients_TX"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

Public Sub SetWhere_Store_Ingredients_TX_IsNull()
	m_DataQuery.AddCriteria("Store_Ingredients_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Store_Ingredients_TX_IsNotNull()
	m_DataQuery.AddCriteria("Store_Ingredients_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' The untrimmed name is sent; a whitespace-only name is dropped.
''' </summary>
Public Sub SetWhere_Store_Item_Name_TX_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Store_Item_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End If
End Sub

Public Sub SetWhere_Store_Item_Name_TX_Contains(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Store_Item_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End If
End Sub

''' <summary>
''' The prefix is sent whole with the startswith operator and the True flag.
''' </summary>
Public Sub SetWhere_Store_Item_Name_TX_StartsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Store_Item_Name_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
	End If
End Sub

Public Sub SetWhere_Store_Item_Name_TX_EndsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Store_Item_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End If
End Sub

Public Sub SetWhere_Store_Item_Name_TX_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Store_Item_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End If
End Sub

''' <summary>
''' An empty or Nothing option gives plain equality through the E branch.
''' </summary>
Public Sub SetWhere_Store_Item_Name_TX(ByVal value As String, ByVal QueryOption As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("Store_Item_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("Store_Item_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("Store_Item_Name_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("Store_Item_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Store_Item_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End If
End Sub


''' <summary>
''' Adds one IN criterion per call with a nonempty list.
''' </summary>
Public Sub SetWhere_Store_Item_Name_TX_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Store_Item_Name_TX"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

Public Sub SetWhere_Store_Item_Name_TX_IsNull()
	m_DataQuery.AddCriteria("Store_Item_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Store_Item_Name_TX_IsNotNull()
	m_DataQuery.AddCriteria("Store_Item_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' Any nonblank text is accepted, with no check for Y or N.
''' </summary>
Public Sub SetWhere_Force_Product_Life_YN_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", GalriVik.DataqueryOps._Equals)
	End If
End Sub

Public Sub SetWhere_Force_Product_Life_YN_Contains(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
	End If
End Sub

Public Sub SetWhere_Force_Product_Life_YN_StartsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", GalriVik.DataqueryOps.startswith, True)
	End If
End Sub

Public Sub SetWhere_Force_Product_Life_YN_EndsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End If
End Sub

''' <summary>
''' Differs from Equals only by the True flag.
''' </summary>
Public Sub SetWhere_Force_Product_Life_YN_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
	End If
End Sub

''' <summary>
''' Trace: ("Y", "C") adds a contains criterion, and ("Y", "X") adds nothing.
''' </summary>
Public Sub SetWhere_Force_Product_Life_YN(ByVal value As String, ByVal QueryOption As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", GalriVik.DataqueryOps.startswith, True)
		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End If
End Sub


Public Sub SetWhere_Force_Product_Life_YN_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Force_Product_Life_YN"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

''' <summary>
''' Reaches rows with no Force_Product_Life_YN value.
''' </summary>
Public Sub SetWhere_Force_Product_Life_YN_IsNull()
	m_DataQuery.AddCriteria("Force_Product_Life_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Force_Product_Life_YN_IsNotNull()
	m_DataQuery.AddCriteria("Force_Product_Life_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' Accepts any nonblank string as the flag.
''' </summary>
Public Sub SetWhere_Force_Shelf_Life_YN_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", GalriVik.DataqueryOps._Equals)
	End If
End Sub

Public Sub SetWhere_Force_Shelf_Life_YN_Contains(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
	End If
End Sub

Public Sub SetWhere_Force_Shelf_Life_YN_StartsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", GalriVik.DataqueryOps.startswith, True)
	End If
End Sub

Public Sub SetWhere_Force_Shelf_Life_YN_EndsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End If
End Sub

Public Sub SetWhere_Force_Shelf_Life_YN_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
	End If
End Sub

''' <summary>
''' The tests form one If/ElseIf chain, so each call adds at most one criterion.
''' </summary>
Public Sub SetWhere_Force_Shelf_Life_YN(ByVal value As String, ByVal QueryOption As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", GalriVik.DataqueryOps.startswith, True)
		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End If
End Sub


''' <summary>
''' Count must be readable, so pass an empty list rather than Nothing to add nothing.
''' </summary>
Public Sub SetWhere_Force_Shelf_Life_YN_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Force_Shelf_Life_YN"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

''' <summary>
''' Has no guard and adds the IsNull operator on each call.
''' </summary>
Public Sub SetWhere_Force_Shelf_Life_YN_IsNull()
	m_DataQuery.AddCriteria("Force_Shelf_Life_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Force_Shelf_Life_YN_IsNotNull()
	m_DataQuery.AddCriteria("Force_Shelf_Life_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' A zero tare is dropped without an error, and "0.0" is dropped too.
''' </summary>
Public Sub SetWhere_Unwrapped_Tare_NR_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
		m_DataQuery.AddCriteria("Unwrapped_Tare_NR", CDec(value), "Decimal", DataqueryOps._Equals)
	End If
End Sub

''' <summary>
''' The raw string is sent, and zero is allowed here.
''' </summary>
Public Sub SetWhere_Unwrapped_Tare_NR_GreaterThan(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
		m_DataQuery.AddCriteria("Unwrapped_Tare_NR", value, "Decimal", GalriVik.DataqueryOps.greaterthan)
	End If
End Sub

''' <summary>
''' Items are not checked and stay strings.
''' </summary>
Public Sub SetWhere_Unwrapped_Tare_NR_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Unwrapped_Tare_NR"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

''' <summary>
''' Adds IsNull with the Decimal tag on every call, with no guard.
''' </summary>
Public Sub SetWhere_Unwrapped_Tare_NR_IsNull()
	m_DataQuery.AddCriteria("Unwrapped_Tare_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Unwrapped_Tare_NR_IsNotNull()
	m_DataQuery.AddCriteria("Unwrapped_Tare_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' Nothing restricts the value; any nonblank text becomes the equality operand.
''' </summary>
Public Sub SetWhere_Successfully_Transmitted_YN_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Successfully_Transmitted_YN", value, "String", GalriVik.DataqueryOps._Equals)
	End If
End Sub

Public Sub SetWhere_Successfully_Transmitted_YN_Contains(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Successfully_Transmitted_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
	End If
End Sub

Public Sub SetWhere_Successfully_Transmitted_YN_StartsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Successfully_Transmitted_YN", value, "String", GalriVik.DataqueryOps.startswith, True)
	End If
End Sub

Public Sub SetWhere_Successfully_Transmitted_YN_EndsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Successfully_Transmitted_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End If
End Sub

''' <summary>
''' Uses the flagged equality; the ENC option of the dispatcher gives the same call.
''' </summary>
Public Sub SetWhere_Successfully_Transmitted_YN_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Successfully_Transmitted_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
	End If
End Sub

''' <summary>
''' Trace: ("N", "EW") fails C, E and SW and adds an ends-with criterion flagged True.
''' </summary>
Public Sub SetWhere_Successfully_Transmitted_YN(ByVal value As String, ByVal QueryOption As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("Successfully_Transmitted_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("Successfully_Transmitted_YN", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("Successfully_Transmitted_YN", value, "String", GalriVik.DataqueryOps.startswith, True)
		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("Successfully_Transmitted_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Successfully_Transmitted_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End If
End Sub


''' <summary>
''' An empty list is skipped, and a nonempty one becomes a single IN criterion.
''' </summary>
Public Sub SetWhere_Successfully_Transmitted_YN_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Successfully_Transmitted_YN"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

''' <summary>
''' Reaches rows whose transmit flag has no value, which the guarded methods cannot express.
''' </summary>
Public Sub SetWhere_Successfully_Transmitted_YN_IsNull()
	m_DataQuery.AddCriteria("Successfully_Transmitted_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Successfully_Transmitted_YN_IsNotNull()
	m_DataQuery.AddCriteria("Successfully_Transmitted_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' Any nonblank text is accepted and sent untrimmed.
''' </summary>
Public Sub SetWhere_deleteFromScale_YN_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("deleteFromScale_YN", value, "String", GalriVik.DataqueryOps._Equals)
	End If
End Sub

Public Sub SetWhere_deleteFromScale_YN_Contains(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("deleteFromScale_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
	End If
End Sub

Public Sub SetWhere_deleteFromScale_YN_StartsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("deleteFromScale_YN", value, "String", GalriVik.DataqueryOps.startswith, True)
	End If
End Sub

Public Sub SetWhere_deleteFromScale_YN_EndsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("deleteFromScale_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End If
End Sub

''' <summary>
''' Same operator as the Equals method, distinguished by the True flag.
''' </summary>
Public Sub SetWhere_deleteFromScale_YN_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("deleteFromScale_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
	End If
End Sub

''' <summary>
''' A blank value or an unknown code leaves deleteFromScale_YN unfiltered without any error.
''' </summary>
Public Sub SetWhere_deleteFromScale_YN(ByVal value As String, ByVal QueryOption As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("deleteFromScale_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("deleteFromScale_YN", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("deleteFromScale_YN", value, "String", GalriVik.DataqueryOps.startswith, True)
		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("deleteFromScale_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("deleteFromScale_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End If
End Sub


''' <summary>
''' Count is read directly, so the list must not be Nothing.
''' </summary>
Public Sub SetWhere_deleteFromScale_YN_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "deleteFromScale_YN"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

''' <summary>
''' Has no guard; each call adds the IsNull operator.
''' </summary>
Public Sub SetWhere_deleteFromScale_YN_IsNull()
	m_DataQuery.AddCriteria("deleteFromScale_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_deleteFromScale_YN_IsNotNull()
	m_DataQuery.AddCriteria("deleteFromScale_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' No Y/N rule is applied to the value here.
''' </summary>
Public Sub SetWhere_Dont_Send_Nutrifacts_YN_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", GalriVik.DataqueryOps._Equals)
	End If
End Sub

Public Sub SetWhere_Dont_Send_Nutrifacts_YN_Contains(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
	End If
End Sub

Public Sub SetWhere_Dont_Send_Nutrifacts_YN_StartsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", GalriVik.DataqueryOps.startswith, True)
	End If
End Sub

Public Sub SetWhere_Dont_Send_Nutrifacts_YN_EndsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End If
End Sub

''' <summary>
''' The flagged equality, matching the dispatcher's ENC branch.
''' </summary>
Public Sub SetWhere_Dont_Send_Nutrifacts_YN_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
	End If
End Sub

''' <summary>
''' Nothing as QueryOption is taken as empty by =, so it leads to the unflagged equality.
''' </summary>
Public Sub SetWhere_Dont_Send_Nutrifacts_YN(ByVal value As String, ByVal QueryOption As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", GalriVik.DataqueryOps.startswith, True)
		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End If
End Sub


''' <summary>
''' Items are not trimmed, so "Y " and "Y" are different IN values.
''' </summary>
Public Sub SetWhere_Dont_Send_Nutrifacts_YN_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Dont_Send_Nutrifacts_YN"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

''' <summary>
''' Takes no input and adds the IsNull operator on each call.
''' </summary>
Public Sub SetWhere_Dont_Send_Nutrifacts_YN_IsNull()
	m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Dont_Send_Nutrifacts_YN_IsNotNull()
	m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' Part numbers are compared as text, kept exactly as given, leading zeros included.
''' </summary>
Public Sub SetWhere_VendorPartNo_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps._Equals)
	End If
End Sub

Public Sub SetWhere_VendorPartNo_Contains(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.Contains, True)
	End If
End Sub

Public Sub SetWhere_VendorPartNo_StartsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.startswith, True)
	End If
End Sub

''' <summary>
''' The suffix is passed with the EndsWith operator and the True flag; blank suffixes are dropped.
''' </summary>
Public Sub SetWhere_VendorPartNo_EndsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End If
End Sub

Public Sub SetWhere_VendorPartNo_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps._Equals, True)
	End If
End Sub

''' <summary>
''' The value guard runs first; then the first matching code among C, E or empty, SW, EW and ENC
''' picks the single AddCriteria call.
''' </summary>
Public Sub SetWhere_VendorPartNo(ByVal value As String, ByVal QueryOption As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.startswith, True)
		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End If
End Sub


''' <summary>
''' Items are not checked, so duplicates and padded entries reach the IN criterion.
''' </summary>
Public Sub SetWhere_VendorPartNo_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "VendorPartNo"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

Public Sub SetWhere_VendorPartNo_IsNull()
	m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_VendorPartNo_IsNotNull()
	m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
End Sub

''' <summary>
''' The vendor name is sent untrimmed; whitespace-only input adds nothing.
''' </summary>
Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End If
End Sub

''' <summary>
''' A name fragment is sent with the contains operator and the True flag.
''' </summary>
Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End If
End Sub

Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
	End If
End Sub

Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End If
End Sub

Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

		m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End If
End Sub

''' <summary>
''' An unknown option adds no criterion, and a blank value adds none even with a known option.
''' </summary>
Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)
	If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		If QueryOption = "C" Then

			m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

			m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then

			m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
		ElseIf QueryOption = "EW" Then

			m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End If
End Sub


''' <summary>
''' An empty list returns without touching the query, while a nonempty list becomes one IN
''' criterion.
''' </summary>
Public Sub SetWhere_Vendor_Name_TX_IN_List(ByVal values As List(Of String))
	If values.Count > 0 Then
		With MyBase.DataQuery.NewQueryCriteria
			.colname = "Vendor_Name_TX"
			.op = GalriVik.DataqueryOps.InQuery
			.StaticInValues = values
		End With
	End If
End Sub

''' <summary>
''' Has no guard and reaches rows with no vendor name value.
''' </summary>
Public Sub SetWhere_Vendor_Name_TX_IsNull()
	m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
End Sub

Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
	m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
End Sub


End Class
