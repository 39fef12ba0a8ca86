''' <summary>
''' Collects filter conditions for the Warehouse_Item_Detail columns onto the query object inherited
''' from GalriVik.BaseQueryHelper, with one public Sub for each column and comparison. Callers may
''' call any mix of these setters before the inherited query is used. Each setter either calls
''' m_DataQuery.AddCriteria with a column name, value, type name and operator, or gets a criterion
''' from NewQueryCriteria and sets its fields one by one. Most setters screen their text input
''' first, so Nothing, blank, non-numeric or non-date text is dropped without adding a condition.
''' Numeric columns are tagged "Decimal", date columns "DateTime" and the rest "String".
''' </summary>
Public Class WarehouseItemDetailQueryHelper
	Inherits GalriVik.BaseQueryHelper


	''' <summary>
	''' Adds an equality test only when the text is numeric and not zero, so zero means "no filter":
	''' "0" or "0.00" is skipped, while "12" is stored as Decimal 12. The zero test uses CDbl but
	''' the stored value uses CDec. A numeric string beyond Decimal's range, such as "1E30", passes
	''' every check and then throws OverflowException.
	''' </summary>
	Public Sub SetWhere_Warehouse_Item_Detail_ID_Equals(ByVal value As String)
		' AndAlso short-circuits, so Trim is never called on Nothing and CDbl runs only on text
		' that IsNumeric accepted.
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0)) Then
			m_DataQuery.AddCriteria("Warehouse_Item_Detail_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Unlike the Equals setter, zero is accepted here, so "0" adds a greater-than-zero condition.
	''' The original string, not a converted number, is handed to AddCriteria together with the
	''' "Decimal" type name.
	''' </summary>
	Public Sub SetWhere_Warehouse_Item_Detail_ID_GreaterThan(ByVal value As String)
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value))) Then
			m_DataQuery.AddCriteria("Warehouse_Item_Detail_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' Builds an IN condition from a list of strings. An empty list adds nothing, and a Nothing
	''' list throws NullReferenceException at the Count check. The list items are neither screened
	''' nor converted to numbers here, so "0" or blank entries reach the criterion as given.
	''' </summary>
	Public Sub SetWhere_Warehouse_Item_Detail_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			' The criterion comes from NewQueryCriteria and is filled in field by field rather
			' than through AddCriteria, and no DataType is set on it.
			Dim crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			crit.colname = "Warehouse_Item_Detail_ID"
			crit.op = GalriVik.DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Takes no input, so every call adds its condition; String.Empty only fills the value argument
	''' of AddCriteria.
	''' </summary>
	Public Sub SetWhere_Warehouse_Item_Detail_ID_IsNull()
		m_DataQuery.AddCriteria("Warehouse_Item_Detail_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Warehouse_Item_Detail_ID_IsNotNull()
		m_DataQuery.AddCriteria("Warehouse_Item_Detail_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Same screening as the Warehouse_Item_Detail_ID equality setter: Nothing, blank, non-numeric
	''' and zero inputs add nothing.
	''' </summary>
	Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0)) Then
			m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Accepts zero and negative numbers and passes the raw text on, so "-1" adds a greater-than
	''' condition.
	''' </summary>
	Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value))) Then
			m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' Entries are not checked to be numeric even though the column is tagged "Decimal" elsewhere.
	''' </summary>
	Public Sub SetWhere_Warehouse_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			crit.colname = "Warehouse_ID"
			crit.op = GalriVik.DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Warehouse_ID_IsNull()
		m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Warehouse_ID_IsNotNull()
		m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Zero is skipped here as well, so "0" and "" both leave Item_ID unfiltered.
	''' </summary>
	Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0)) Then
			m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Raw string passed on, as with the other numeric greater-than setters.
	''' </summary>
	Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value))) Then
			m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

	Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			crit.colname = "Item_ID"
			crit.op = GalriVik.DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Item_ID_IsNull()
		m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Item_ID_IsNotNull()
		m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Accepts any text that IsDate recognises and stores the CDate result as "DateTime". CDate
	''' reads the text using the current culture's date order. Unlike the DateTrunc and Range
	''' setters, it sets no TruncDate flag.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsDate(value))) Then
			m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Two-argument overload that passes True for TruncDateField, so ranges built this way always
	''' request date truncation.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		SetWhere_Mod_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' Requires a non-blank start value. If both ends are valid dates, it adds a Between criterion
	''' from start to end. If only the start is a date (end blank, Nothing or unparsable), it falls
	''' back to an equality test on the start date alone. If the start is not a date, nothing is
	''' added. The order of start and end is not checked.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		If ((StartValue IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim))) Then
			' IsDate returns False for Nothing, so a missing EndValue leads to the ElseIf branch
			' rather than an exception.
			If ((IsDate(StartValue)) AndAlso (IsDate(EndValue))) Then
				Dim q As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
				q.colname = "Mod_DT"
				q.value = CDate(StartValue)
				q.Endvalue = CDate(EndValue)
				q.op = GalriVik.DataqueryOps.Between
				q.TruncDate = TruncDateField
			ElseIf (IsDate(StartValue)) Then
				Dim q As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
				q.colname = "Mod_DT"
				q.value = CDate(StartValue)
				q.op = GalriVik.DataqueryOps._Equals
				q.TruncDate = TruncDateField
				q.DataType = "DateTime"
			End If
		End If
	End Sub

	''' <summary>
	''' Builds the same criterion as the single-date branch of SetWhere_Mod_DT_Range, but with
	''' truncation always on.
	''' </summary>
	Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsDate(value))) Then
			Dim q As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
			q.colname = "Mod_DT"
			q.value = CDate(value)
			q.op = GalriVik.DataqueryOps._Equals
			q.TruncDate = True
			q.DataType = "DateTime"
		End If
	End Sub

	''' <summary>
	''' Takes a DateTime rather than text, so there is no parsing or blank check, and every call
	''' adds a strict greater-than condition without TruncDate.
	''' </summary>
	Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' Same as GreaterThan but with the LessThan operator; no input screening is done.
	''' </summary>
	Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
	End Sub

	''' <summary>
	''' Adds its condition on every call, with String.Empty in the value slot and the type still
	''' tagged "DateTime".
	''' </summary>
	Public Sub SetWhere_Mod_DT_IsNull()
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Mod_DT_IsNotNull()
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Trim is used only for the blank test, so the original value, including any leading or
	''' trailing spaces, is what gets compared.
	''' </summary>
	Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Contains, StartsWith, EndsWith and EqualsNoCase all pass an extra True argument to
	''' AddCriteria. That argument is the only difference between EqualsNoCase and Equals.
	''' </summary>
	Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Identical to SetWhere_Mod_BY_Equals except for the trailing True argument.
	''' </summary>
	Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Maps a short option code to one of the string operators: "C" for contains, "E" for equals,
	''' "SW" for starts with, "EW" for ends with, and "ENC" for equals with the extra True argument.
	''' Any other code adds no condition. A Nothing option compares equal to String.Empty under VB
	''' string comparison, so it behaves like "E".
	''' </summary>
	Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
			If (QueryOption = "C") Then 'contains
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then  'Equals
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf (QueryOption = "SW") Then 'starts with
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf (QueryOption = "EW") Then 'ends with
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then 'Equals no case
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' An empty list adds nothing; the entries are stored without trimming or blank checks.
	''' </summary>
	Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			crit.colname = "Mod_BY"
			crit.op = GalriVik.DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Adds the null test on every call, tagged "String".
	''' </summary>
	Public Sub SetWhere_Mod_BY_IsNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Mod_BY_IsNotNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Same behaviour as SetWhere_Mod_DT_Equals, applied to Creat_DT.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsDate(value))) Then
			m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Defaults truncation to True, as the Mod_DT range overload does.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		SetWhere_Creat_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' With a start and end that are both dates, adds Between. With a start date and an end of
	''' "n/a", adds equality on the start date. With a start of "n/a", adds nothing.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		If ((StartValue IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim))) Then
			If ((IsDate(StartValue)) AndAlso (IsDate(EndValue))) Then
				Dim q As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
				q.colname = "Creat_DT"
				q.value = CDate(StartValue)
				q.Endvalue = CDate(EndValue)
				q.op = GalriVik.DataqueryOps.Between
				q.TruncDate = TruncDateField
			ElseIf (IsDate(StartValue)) Then
				Dim q As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
				q.colname = "Creat_DT"
				q.value = CDate(StartValue)
				q.op = GalriVik.DataqueryOps._Equals
				q.TruncDate = TruncDateField
				q.DataType = "DateTime"
			End If
		End If
	End Sub

	''' <summary>
	''' Equality on Creat_DT with TruncDate always True and DataType set to "DateTime".
	''' </summary>
	Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsDate(value))) Then
			Dim q As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
			q.colname = "Creat_DT"
			q.value = CDate(value)
			q.op = GalriVik.DataqueryOps._Equals
			q.TruncDate = True
			q.DataType = "DateTime"
		End If
	End Sub

	''' <summary>
	''' No parsing or checks on the DateTime argument; every call adds a strict greater-than
	''' condition.
	''' </summary>
	Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub

	''' <summary>
	''' Strict less-than, with no truncation flag, on the DateTime as passed.
	''' </summary>
	Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
	End Sub

	Public Sub SetWhere_Creat_DT_IsNull()
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Creat_DT_IsNotNull()
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Only blank or Nothing text is rejected, and the untrimmed value is stored.
	''' </summary>
	Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Differs from SetWhere_Creat_BY_Equals only in the extra True argument.
	''' </summary>
	Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Same option codes as SetWhere_Mod_BY: "C", "E" or empty, "SW", "EW" and "ENC". Unrecognised
	''' codes add no condition.
	''' </summary>
	Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
			If (QueryOption = "C") Then 'contains
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then  'Equals
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf (QueryOption = "SW") Then 'starts with
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf (QueryOption = "EW") Then 'ends with
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then 'Equals no case
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' A Nothing list throws at the Count check; an empty list adds nothing.
	''' </summary>
	Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			crit.colname = "Creat_BY"
			crit.op = GalriVik.DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Creat_BY_IsNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Creat_BY_IsNotNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Any non-blank text is accepted; it is not limited to particular letters, and it is compared
	''' as given, untrimmed.
	''' </summary>
	Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Dispatches on the same codes as the other string option setters. For example, ("Y", "C")
	''' adds a contains test, and ("Y", "X") adds nothing.
	''' </summary>
	Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
			If (QueryOption = "C") Then 'contains
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then  'Equals
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf (QueryOption = "SW") Then 'starts with
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf (QueryOption = "EW") Then 'ends with
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then 'Equals no case
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' List entries are stored as given, so a list holding "Y" and "y" passes both strings to the
	''' criterion.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			crit.colname = "Activ_YN"
			crit.op = GalriVik.DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Activ_YN_IsNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Activ_YN_IsNotNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Zero is skipped, so a Skid_NR of 0 cannot be matched by this setter.
	''' SetWhere_Skid_NR_IN_List with "0" still adds a condition, because list entries are not
	''' screened.
	''' </summary>
	Public Sub SetWhere_Skid_NR_Equals(ByVal value As String)
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0)) Then
			m_DataQuery.AddCriteria("Skid_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' "0" is accepted here and adds a greater-than-zero condition on the raw text.
	''' </summary>
	Public Sub SetWhere_Skid_NR_GreaterThan(ByVal value As String)
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value))) Then
			m_DataQuery.AddCriteria("Skid_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

	Public Sub SetWhere_Skid_NR_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			crit.colname = "Skid_NR"
			crit.op = GalriVik.DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Skid_NR_IsNull()
		m_DataQuery.AddCriteria("Skid_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Skid_NR_IsNotNull()
		m_DataQuery.AddCriteria("Skid_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Zero quantities are skipped by the non-zero check, so "0" adds no equality filter.
	''' </summary>
	Public Sub SetWhere_Warehouse_Case_Qty_NR_Equals(ByVal value As String)
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0)) Then
			m_DataQuery.AddCriteria("Warehouse_Case_Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' A value of "0" adds a greater-than-zero condition on Warehouse_Case_Qty_NR, the string being
	''' passed through unconverted.
	''' </summary>
	Public Sub SetWhere_Warehouse_Case_Qty_NR_GreaterThan(ByVal value As String)
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value))) Then
			m_DataQuery.AddCriteria("Warehouse_Case_Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

	''' <summary>
	''' An empty list is ignored; the entries are not checked to be numeric.
	''' </summary>
	Public Sub SetWhere_Warehouse_Case_Qty_NR_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			crit.colname = "Warehouse_Case_Qty_NR"
			crit.op = GalriVik.DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Warehouse_Case_Qty_NR_IsNull()
		m_DataQuery.AddCriteria("Warehouse_Case_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Warehouse_Case_Qty_NR_IsNotNull()
		m_DataQuery.AddCriteria("Warehouse_Case_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Non-blank text is stored untrimmed with the "String" type and the case-sensitive-form equals
	''' call, that is, without the extra True argument.
	''' </summary>
	Public Sub SetWhere_Primary_Warehouse_YN_Equals(ByVal value As String)
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Primary_Warehouse_YN_Contains(ByVal value As String)
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Primary_Warehouse_YN_StartsWith(ByVal value As String)
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Primary_Warehouse_YN_EndsWith(ByVal value As String)
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Primary_Warehouse_YN_EqualsNoCase(ByVal value As String)
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
			m_DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' Same dispatch as the other option setters. For example, ("N", "") gives plain equality,
	''' because the empty option matches the "E" branch first.
	''' </summary>
	Public Sub SetWhere_Primary_Warehouse_YN(ByVal value As String, ByVal QueryOption As String)
		If ((value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
			If (QueryOption = "C") Then 'contains
				m_DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then  'Equals
				m_DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf (QueryOption = "SW") Then 'starts with
				m_DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
			ElseIf (QueryOption = "EW") Then 'ends with
				m_DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then 'Equals no case
				m_DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End If
	End Sub

	''' <summary>
	''' The criterion is set up field by field on the object from NewQueryCriteria, with no DataType
	''' assigned.
	''' </summary>
	Public Sub SetWhere_Primary_Warehouse_YN_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
			crit.colname = "Primary_Warehouse_YN"
			crit.op = GalriVik.DataqueryOps.InQuery
			crit.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Adds the null test on every call, tagged "String".
	''' </summary>
	Public Sub SetWhere_Primary_Warehouse_YN_IsNull()
		m_DataQuery.AddCriteria("Primary_Warehouse_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' Adds the not-null test on every call, tagged "String".
	''' </summary>
	Public Sub SetWhere_Primary_Warehouse_YN_IsNotNull()
		m_DataQuery.AddCriteria("Primary_Warehouse_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

End Class
