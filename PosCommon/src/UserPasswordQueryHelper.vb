' Builds filter conditions for user password records on the query object that BaseQueryHelper
' provides, with one group of SetWhere methods per column. Each method checks the caller's input,
' usually a string, and then either hands a column name, value, type name and DataqueryOps
' operator to m_DataQuery.AddCriteria, or fills in a DataQueryCriteria obtained from
' NewQueryCriteria. Null, empty or whitespace-only input is skipped without error, so a caller can
' pass unfilled form fields straight through and only the filled ones shape the query. Numeric
' columns accept only strings that pass IsNumeric, and date columns only strings that pass IsDate;
' text columns receive the untrimmed value unchanged. The class keeps no state of its own, and
' every method writes to the query held by the base class.
Imports GalriVik


''' <summary>
''' The column name literal in each call is what the query receives; method and region names are
''' never used at run time, so a renamed column has to be changed in every literal of its region by
''' hand.
''' </summary>
Public Class UserPasswordQueryHelper
	Inherits BaseQueryHelper

#Region "Query properties Where"


#Region "Property UserPwId"
	''' <summary>
	''' Skips Nothing, blank, non-numeric and zero input, so "0" or "  " adds no criterion and a
	''' zero id cannot be searched for here. A value such as " 42 " passes every check and is
	''' converted to the Decimal 42 before it is handed on.
	''' </summary>
	Public Sub SetWhere_UserPwId_Equals(value As String)
		' AndAlso short-circuits from left to right, so value.Trim() runs only once value is known
		' to be non-Nothing, and CDbl runs only after IsNumeric has accepted the string;
		' reordering the tests would raise exceptions on null or non-numeric input.
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			' A numeric string too large for Decimal still gets past the guard, because CDbl
			' accepts it, and then fails in this conversion instead of being skipped.
			m_DataQuery.AddCriteria("UserPwId", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
		End If

	End Sub

	''' <summary>
	''' Unlike Equals, zero is allowed here, so "0" produces a greater-than-zero filter.
	''' </summary>
	Public Sub SetWhere_UserPwId_GreaterThan(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			' The raw string is passed rather than a converted Decimal, tagged only by the
			' "Decimal" type name, and any surrounding spaces are kept because only the blank test
			' trims.
			m_DataQuery.AddCriteria("UserPwId", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' Does nothing for an empty list, and a Nothing list throws a NullReferenceException at
	''' values.Count. The criterion gets its column, the InQuery operator and the caller's list as
	''' StaticInValues; no type name is set, and the entries are not trimmed or checked for being
	''' numeric.
	''' </summary>
	Public Sub SetWhere_UserPwId_IN_List(values As List(Of String))
		If values.Count > 0 Then
			' Obtained through DataQuery here, whereas the single-value methods work through
			' m_DataQuery.
			Dim cr As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			cr.colname = "UserPwId"
			cr.op = GalriVik.DataqueryOps.InQuery
			cr.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' There is no input to validate, so IsNull and IsNotNull add their criterion on every call,
	''' with String.Empty in the value slot.
	''' </summary>
	Public Sub SetWhere_UserPwId_IsNull()
		m_DataQuery.AddCriteria("UserPwId", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_UserPwId_IsNotNull()
		m_DataQuery.AddCriteria("UserPwId", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region

#Region "Property UserId"
	''' <summary>
	''' Uses the same guard as the UserPwId equality: "0", blank and non-numeric strings are dropped
	''' silently, and an accepted string becomes a Decimal.
	''' </summary>
	Public Sub SetWhere_UserId_Equals(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("UserId", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
		End If

	End Sub

	''' <summary>
	''' Zero passes here; for example, "0" filters UserId above zero, a case that
	''' SetWhere_UserId_Equals cannot express because it drops zero.
	''' </summary>
	Public Sub SetWhere_UserId_GreaterThan(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("UserId", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' The list is stored as given. A list holding one blank string still counts as non-empty and
	''' is attached.
	''' </summary>
	Public Sub SetWhere_UserId_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim cr As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			cr.colname = "UserId"
			cr.op = GalriVik.DataqueryOps.InQuery
			cr.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Adds its criterion on every call; calling it together with SetWhere_UserId_IsNotNull places
	''' both conditions on the query.
	''' </summary>
	Public Sub SetWhere_UserId_IsNull()
		m_DataQuery.AddCriteria("UserId", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_UserId_IsNotNull()
		m_DataQuery.AddCriteria("UserId", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region

#Region "Property Hash_Tx"
	''' <summary>
	''' The value is passed untouched, so surrounding spaces are part of the compared text even
	''' though only a trimmed copy is tested for blankness; no fifth argument is given, unlike
	''' EqualsNoCase.
	''' </summary>
	Public Sub SetWhere_Hash_Tx_Equals(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Hash_Tx", value, "String", GalriVik.DataqueryOps._Equals)
		End If

	End Sub

	''' <summary>
	''' Contains, StartsWith and EndsWith all pass True as the fifth AddCriteria argument, the same
	''' flag that EqualsNoCase adds to an equality test.
	''' </summary>
	Public Sub SetWhere_Hash_Tx_Contains(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Hash_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If

	End Sub

	Public Sub SetWhere_Hash_Tx_StartsWith(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Hash_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If

	End Sub

	Public Sub SetWhere_Hash_Tx_EndsWith(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Hash_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If

	End Sub

	''' <summary>
	''' Identical to Equals except for the trailing True given to AddCriteria; that flag is the only
	''' difference between the two.
	''' </summary>
	Public Sub SetWhere_Hash_Tx_EqualsNoCase(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Hash_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Maps a short option code to an operator: "C" means contains, "E" or empty means equals, "SW"
	''' means starts with, "EW" means ends with, and "ENC" means equals with the True flag. A code
	''' outside this set, such as "X", matches no branch, and the call adds nothing. A Nothing
	''' QueryOption compares equal to String.Empty under VB string comparison, so it behaves like an
	''' empty option.
	''' </summary>
	Public Sub SetWhere_Hash_Tx(value As String, QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Hash_Tx", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Hash_Tx", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Hash_Tx", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Hash_Tx", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Hash_Tx", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Returns without touching the query when the list is empty; otherwise the Hash_Tx criterion
	''' carries the caller's strings through StaticInValues as they are.
	''' </summary>
	Public Sub SetWhere_Hash_Tx_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim cr As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			cr.colname = "Hash_Tx"
			cr.op = GalriVik.DataqueryOps.InQuery
			cr.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Hash_Tx_IsNull()
		m_DataQuery.AddCriteria("Hash_Tx", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Like the other IsNotNull methods, it takes no argument and cannot be skipped.
	''' </summary>
	Public Sub SetWhere_Hash_Tx_IsNotNull()
		m_DataQuery.AddCriteria("Hash_Tx", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region

#Region "Property Salt_Tx"
	''' <summary>
	''' Salt_Tx filters follow the Hash_Tx pattern: blank input is ignored, and the text reaches
	''' AddCriteria unchanged, including any spaces.
	''' </summary>
	Public Sub SetWhere_Salt_Tx_Equals(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Salt_Tx", value, "String", GalriVik.DataqueryOps._Equals)
		End If

	End Sub

	''' <summary>
	''' The True fifth argument is shared with StartsWith, EndsWith and EqualsNoCase; only plain
	''' Equals omits it.
	''' </summary>
	Public Sub SetWhere_Salt_Tx_Contains(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Salt_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If

	End Sub

	Public Sub SetWhere_Salt_Tx_StartsWith(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Salt_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If

	End Sub

	Public Sub SetWhere_Salt_Tx_EndsWith(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Salt_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If

	End Sub

	''' <summary>
	''' Produces the same call as the "ENC" branch of SetWhere_Salt_Tx below.
	''' </summary>
	Public Sub SetWhere_Salt_Tx_EqualsNoCase(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Salt_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' For example, SetWhere_Salt_Tx("ab", "SW") adds a StartsWith criterion on "ab",
	''' SetWhere_Salt_Tx("ab", "") adds a plain equality, and SetWhere_Salt_Tx("  ", "C") adds
	''' nothing because the value is blank.
	''' </summary>
	Public Sub SetWhere_Salt_Tx(value As String, QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Salt_Tx", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Salt_Tx", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Salt_Tx", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Salt_Tx", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Salt_Tx", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' An empty list leaves the query untouched; a Nothing list fails at the Count test.
	''' </summary>
	Public Sub SetWhere_Salt_Tx_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim cr As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			cr.colname = "Salt_Tx"
			cr.op = GalriVik.DataqueryOps.InQuery
			cr.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Salt_Tx_IsNull()
		m_DataQuery.AddCriteria("Salt_Tx", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Salt_Tx_IsNotNull()
		m_DataQuery.AddCriteria("Salt_Tx", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region

#Region "Property Fails_Nr"
	''' <summary>
	''' Because zero is rejected, rows whose count is exactly 0 cannot be selected here: "0" adds
	''' nothing, while "3" is converted to the Decimal 3 and compared for equality.
	''' </summary>
	Public Sub SetWhere_Fails_Nr_Equals(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Fails_Nr", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
		End If

	End Sub

	''' <summary>
	''' Accepts "0", so SetWhere_Fails_Nr_GreaterThan("0") selects counts above zero; the string is
	''' passed unconverted.
	''' </summary>
	Public Sub SetWhere_Fails_Nr_GreaterThan(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Fails_Nr", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' The entries are not checked with IsNumeric, unlike the single-value numeric filters, so
	''' non-numeric strings in the list are attached as they are.
	''' </summary>
	Public Sub SetWhere_Fails_Nr_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim cr As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			cr.colname = "Fails_Nr"
			cr.op = GalriVik.DataqueryOps.InQuery
			cr.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Fails_Nr_IsNull()
		m_DataQuery.AddCriteria("Fails_Nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Fails_Nr_IsNotNull()
		m_DataQuery.AddCriteria("Fails_Nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region

#Region "Property Ref_Password_CD"
	''' <summary>
	''' Ref_Password_CD is treated as text, so any non-blank string is accepted, with no check
	''' against a set of known codes.
	''' </summary>
	Public Sub SetWhere_Ref_Password_CD_Equals(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ref_Password_CD", value, "String", GalriVik.DataqueryOps._Equals)
		End If

	End Sub

	Public Sub SetWhere_Ref_Password_CD_Contains(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ref_Password_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If

	End Sub

	Public Sub SetWhere_Ref_Password_CD_StartsWith(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ref_Password_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If

	End Sub

	Public Sub SetWhere_Ref_Password_CD_EndsWith(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ref_Password_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If

	End Sub

	''' <summary>
	''' Same call shape as the "ENC" branch of SetWhere_Ref_Password_CD.
	''' </summary>
	Public Sub SetWhere_Ref_Password_CD_EqualsNoCase(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ref_Password_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' The option codes and their order match the other text columns; an unrecognised code adds
	''' nothing, even for a non-blank value.
	''' </summary>
	Public Sub SetWhere_Ref_Password_CD(value As String, QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Ref_Password_CD", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Ref_Password_CD", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Ref_Password_CD", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Ref_Password_CD", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Ref_Password_CD", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Attaches the caller's list without changing it; duplicates and blank entries in it are kept.
	''' </summary>
	Public Sub SetWhere_Ref_Password_CD_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim cr As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			cr.colname = "Ref_Password_CD"
			cr.op = GalriVik.DataqueryOps.InQuery
			cr.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Ref_Password_CD_IsNull()
		m_DataQuery.AddCriteria("Ref_Password_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Ref_Password_CD_IsNotNull()
		m_DataQuery.AddCriteria("Ref_Password_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region

#Region "Property Creat_DT"
	''' <summary>
	''' IsDate gates the conversion, so CType to DateTime succeeds on any text that reaches it. The
	''' full DateTime is passed, time of day included, and no TruncDate flag is set, unlike
	''' DateTrunc.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Equals(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then

			m_DataQuery.AddCriteria("Creat_DT", CType(value, DateTime), "DateTime", GalriVik.DataqueryOps._Equals)

		End If

	End Sub

	''' <summary>
	''' Shorthand that always sets TruncDateField to True.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
		SetWhere_Creat_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' StartValue must be non-blank for anything to happen. EndValue is only tested with IsDate,
	''' which returns False for Nothing or a blank string, so a missing end turns the call into an
	''' equality on the start value instead of a range. A start that is not a date adds nothing,
	''' even when the end is a valid date.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)

		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
			' When both ends parse, the criterion takes the start as value, the end as Endvalue
			' and the Between operator. Their order is not checked, so a start later than the end
			' is passed on as given.
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				Dim cr As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
				cr.colname = "Creat_DT"
				cr.value = CType(StartValue, DateTime)
				cr.Endvalue = CType(EndValue, DateTime)
				cr.op = GalriVik.DataqueryOps.Between
				cr.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
				Dim cr As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
				cr.colname = "Creat_DT"
				cr.value = CType(StartValue, DateTime)
				cr.op = GalriVik.DataqueryOps._Equals
				cr.TruncDate = TruncDateField
				cr.DataType = "DateTime"
			End If
		End If

	End Sub

	''' <summary>
	''' Does the same as the single-date branch of the Range method, but with TruncDate fixed to
	''' True whatever the caller might prefer.
	''' </summary>
	Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
			Dim cr As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
			cr.colname = "Creat_DT"
			cr.value = CType(value, DateTime)
			cr.op = GalriVik.DataqueryOps._Equals
			cr.TruncDate = True
			cr.DataType = "DateTime"
		End If
	End Sub

	''' <summary>
	''' Takes a DateTime instead of a string, so nothing is validated or skipped; every call adds a
	''' criterion, and a default DateTime value is passed on like any other.
	''' </summary>
	Public Sub SetWhere_Creat_DT_GreaterThan(value As DateTime)
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	Public Sub SetWhere_Creat_DT_LessThan(value As DateTime)
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
	End Sub

	''' <summary>
	''' Only the column name and the "DateTime" type differ from the other IsNull methods;
	''' String.Empty stands in the value position.
	''' </summary>
	Public Sub SetWhere_Creat_DT_IsNull()
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Creat_DT_IsNotNull()
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region

#Region "Property Creat_BY"
	''' <summary>
	''' Creat_BY is filtered as text with the same blank-skipping guard as Hash_Tx.
	''' </summary>
	Public Sub SetWhere_Creat_BY_Equals(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
		End If

	End Sub

	Public Sub SetWhere_Creat_BY_Contains(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If

	End Sub

	Public Sub SetWhere_Creat_BY_StartsWith(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If

	End Sub

	Public Sub SetWhere_Creat_BY_EndsWith(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If

	End Sub

	Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' With QueryOption "EW" and value "x", this adds an EndsWith criterion carrying the True flag;
	''' with "E" it adds a plain equality with no flag.
	''' </summary>
	Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Builds its criterion through DataQuery.NewQueryCriteria, like the other list filters, rather
	''' than through AddCriteria.
	''' </summary>
	Public Sub SetWhere_Creat_BY_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim cr As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			cr.colname = "Creat_BY"
			cr.op = GalriVik.DataqueryOps.InQuery
			cr.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Creat_BY_IsNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Creat_BY_IsNotNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region

#Region "Property Mod_DT"
	''' <summary>
	''' Works like the Creat_DT equality on the Mod_DT column: the full date and time are compared,
	''' and invalid or blank text is ignored.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Equals(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then

			m_DataQuery.AddCriteria("Mod_DT", CType(value, DateTime), "DateTime", GalriVik.DataqueryOps._Equals)

		End If

	End Sub

	''' <summary>
	''' Defaults TruncDateField to True, as the Creat_DT range shorthand does.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
		SetWhere_Mod_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' A blank start adds nothing. If both ends are valid dates, the result is a Between criterion.
	''' If only the start parses, the result is an equality on the start, with the same TruncDate
	''' setting.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)

		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				Dim cr As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
				cr.colname = "Mod_DT"
				cr.value = CType(StartValue, DateTime)
				cr.Endvalue = CType(EndValue, DateTime)
				cr.op = GalriVik.DataqueryOps.Between
				cr.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
				Dim cr As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
				cr.colname = "Mod_DT"
				cr.value = CType(StartValue, DateTime)
				cr.op = GalriVik.DataqueryOps._Equals
				cr.TruncDate = TruncDateField
				cr.DataType = "DateTime"
			End If
		End If

	End Sub

	''' <summary>
	''' Forces TruncDate to True for a single Mod_DT value; blank or non-date text is skipped.
	''' </summary>
	Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
			Dim cr As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
			cr.colname = "Mod_DT"
			cr.value = CType(value, DateTime)
			cr.op = GalriVik.DataqueryOps._Equals
			cr.TruncDate = True
			cr.DataType = "DateTime"
		End If
	End Sub

	''' <summary>
	''' There is no guard here, so every call adds a Mod_DT greater-than criterion; the method has
	''' no string overload.
	''' </summary>
	Public Sub SetWhere_Mod_DT_GreaterThan(value As DateTime)
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	Public Sub SetWhere_Mod_DT_LessThan(value As DateTime)
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
	End Sub

	Public Sub SetWhere_Mod_DT_IsNull()
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Mod_DT_IsNotNull()
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region

#Region "Property Mod_BY"
	''' <summary>
	''' Mod_BY text filters pass the caller's string untouched after checking that its trimmed form
	''' is not empty.
	''' </summary>
	Public Sub SetWhere_Mod_BY_Equals(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
		End If

	End Sub

	Public Sub SetWhere_Mod_BY_Contains(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If

	End Sub

	Public Sub SetWhere_Mod_BY_StartsWith(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If

	End Sub

	Public Sub SetWhere_Mod_BY_EndsWith(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If

	End Sub

	Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Same dispatch as the other text columns; a Nothing option is treated like "" and gives the
	''' flagless equality.
	''' </summary>
	Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' An empty list returns at once; otherwise the list becomes the StaticInValues of a new Mod_BY
	''' criterion.
	''' </summary>
	Public Sub SetWhere_Mod_BY_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim cr As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			cr.colname = "Mod_BY"
			cr.op = GalriVik.DataqueryOps.InQuery
			cr.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Mod_BY_IsNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Mod_BY_IsNotNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region

#Region "Property Activ_YN"
	''' <summary>
	''' Although the name suggests a yes/no flag, the code accepts any non-blank string, so values
	''' are not restricted to particular letters.
	''' </summary>
	Public Sub SetWhere_Activ_YN_Equals(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
		End If

	End Sub

	Public Sub SetWhere_Activ_YN_Contains(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If

	End Sub

	Public Sub SetWhere_Activ_YN_StartsWith(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If

	End Sub

	Public Sub SetWhere_Activ_YN_EndsWith(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If

	End Sub

	''' <summary>
	''' The only difference from SetWhere_Activ_YN_Equals is the trailing True passed to
	''' AddCriteria.
	''' </summary>
	Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Dispatches on the option code; "ENC" uses the equality with the True flag, and codes outside
	''' the known set add nothing.
	''' </summary>
	Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' Entries are attached without checking that they are single letters or non-blank.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim cr As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			cr.colname = "Activ_YN"
			cr.op = GalriVik.DataqueryOps.InQuery
			cr.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_IsNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Activ_YN_IsNotNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region

#Region "Property StoreLiveCloud_UserPw_ID"
	''' <summary>
	''' Zero is skipped, as in the other Decimal equality filters, so "0" gives no criterion, while
	''' " 7 " becomes the Decimal 7.
	''' </summary>
	Public Sub SetWhere_StoreLiveCloud_UserPw_ID_Equals(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("StoreLiveCloud_UserPw_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
		End If

	End Sub

	''' <summary>
	''' Allows zero and passes the raw string, tagged "Decimal", without converting it.
	''' </summary>
	Public Sub SetWhere_StoreLiveCloud_UserPw_ID_GreaterThan(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("StoreLiveCloud_UserPw_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' The StoreLiveCloud_UserPw_ID entries are not checked with IsNumeric, unlike the single-value
	''' filter above.
	''' </summary>
	Public Sub SetWhere_StoreLiveCloud_UserPw_ID_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim cr As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			cr.colname = "StoreLiveCloud_UserPw_ID"
			cr.op = GalriVik.DataqueryOps.InQuery
			cr.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_StoreLiveCloud_UserPw_ID_IsNull()
		m_DataQuery.AddCriteria("StoreLiveCloud_UserPw_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_StoreLiveCloud_UserPw_ID_IsNotNull()
		m_DataQuery.AddCriteria("StoreLiveCloud_UserPw_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region

#Region "Property StoreLiveCloud_LastLocalUpdate_DT"
	''' <summary>
	''' Valid date text is converted to a full DateTime and compared for equality, without
	''' TruncDate; other text is ignored.
	''' </summary>
	Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Equals(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then

			m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", CType(value, DateTime), "DateTime", GalriVik.DataqueryOps._Equals)

		End If

	End Sub

	''' <summary>
	''' Defaults TruncDateField to True.
	''' </summary>
	Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(StartValue As String, EndValue As String)
		SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' As with the other date ranges, a blank start adds nothing, two valid dates give Between, and
	''' a valid start alone gives an equality that keeps the TruncDate choice.
	''' </summary>
	Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)

		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				Dim cr As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
				cr.colname = "StoreLiveCloud_LastLocalUpdate_DT"
				cr.value = CType(StartValue, DateTime)
				cr.Endvalue = CType(EndValue, DateTime)
				cr.op = GalriVik.DataqueryOps.Between
				cr.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
				Dim cr As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
				cr.colname = "StoreLiveCloud_LastLocalUpdate_DT"
				cr.value = CType(StartValue, DateTime)
				cr.op = GalriVik.DataqueryOps._Equals
				cr.TruncDate = TruncDateField
				cr.DataType = "DateTime"
			End If
		End If

	End Sub

	''' <summary>
	''' Same as the single-date branch of the range method, but with TruncDate fixed to True.
	''' </summary>
	Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_DateTrunc(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
			Dim cr As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
			cr.colname = "StoreLiveCloud_LastLocalUpdate_DT"
			cr.value = CType(value, DateTime)
			cr.op = GalriVik.DataqueryOps._Equals
			cr.TruncDate = True
			cr.DataType = "DateTime"
		End If
	End Sub

	''' <summary>
	''' GreaterThan and LessThan are separate calls, so an open-ended interval needs only one of
	''' them, and a closed one needs both.
	''' </summary>
	Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_GreaterThan(value As DateTime)
		m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_LessThan(value As DateTime)
		m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
	End Sub

	Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_IsNull()
		m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_IsNotNull()
		m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region

#Region "Property RequirePasswordChange_YN"
	''' <summary>
	''' RequirePasswordChange_YN is compared as text; any non-blank value is accepted as is.
	''' </summary>
	Public Sub SetWhere_RequirePasswordChange_YN_Equals(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("RequirePasswordChange_YN", value, "String", GalriVik.DataqueryOps._Equals)
		End If

	End Sub

	Public Sub SetWhere_RequirePasswordChange_YN_Contains(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("RequirePasswordChange_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If

	End Sub

	Public Sub SetWhere_RequirePasswordChange_YN_StartsWith(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("RequirePasswordChange_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If

	End Sub

	Public Sub SetWhere_RequirePasswordChange_YN_EndsWith(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("RequirePasswordChange_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If

	End Sub

	Public Sub SetWhere_RequirePasswordChange_YN_EqualsNoCase(value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("RequirePasswordChange_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' For example, ("Y", "E") adds a plain equality on "Y", ("Y", "ENC") adds the same comparison
	''' with the True flag, and ("", "E") adds nothing because the value is blank.
	''' </summary>
	Public Sub SetWhere_RequirePasswordChange_YN(value As String, QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("RequirePasswordChange_YN", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("RequirePasswordChange_YN", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("RequirePasswordChange_YN", value, "String", DataqueryOps.StartsWith, True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("RequirePasswordChange_YN", value, "String", DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("RequirePasswordChange_YN", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' An empty list leaves the query untouched; otherwise the list is attached as StaticInValues
	''' without being checked.
	''' </summary>
	Public Sub SetWhere_RequirePasswordChange_YN_IN_List(values As List(Of String))
		If values.Count > 0 Then
			Dim cr As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
			cr.colname = "RequirePasswordChange_YN"
			cr.op = GalriVik.DataqueryOps.InQuery
			cr.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Like every IsNull method here, it adds its criterion unconditionally, passing String.Empty
	''' as the value.
	''' </summary>
	Public Sub SetWhere_RequirePasswordChange_YN_IsNull()
		m_DataQuery.AddCriteria("RequirePasswordChange_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_RequirePasswordChange_YN_IsNotNull()
		m_DataQuery.AddCriteria("RequirePasswordChange_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub
#End Region

#End Region

End Class
