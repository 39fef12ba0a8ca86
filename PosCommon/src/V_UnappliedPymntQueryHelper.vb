' Builds the filter for a query over an unapplied-payment view by adding conditions to
' m_DataQuery, an object this class uses but does not declare. Each public method targets one
' column and one comparison, and a caller combines as many calls as the search needs. Numeric
' columns take text checked with IsNumeric and date columns take text checked with IsDate. String
' columns only need text that is not blank, and rejected input adds nothing without raising an
' error. Most methods go through AddCriteria with a column name, value, type name and operator,
' while the IN-list, range and DateTrunc methods fill in a DataQueryCriteria object field by
' field.
Imports GalriVik

''' <summary>
''' Holds no fields of its own, so every method reads or changes only the inherited m_DataQuery (or
''' DataQuery in the IN-list methods), and the order of calls is up to the caller.
''' </summary>
Public Class V_UnappliedPymntQueryHelper
	Inherits BaseQueryHelper

#Region " Interger/Decimal Properites "

	''' <summary>
	''' Adds an equality test on Sale_DTl_ID only for a nonblank, numeric, nonzero string, so blank
	''' text, "abc" and "0" all add nothing.
	''' </summary>
	Public Sub SetWhere_Sale_DTl_ID_Equals(ByVal [value] As String)
		' AndAlso short-circuits left to right: Trim runs only on a non-Nothing value, and the
		' late-bound comparison with 0 runs only after IsNumeric passes. Because that comparison
		' is numeric, "0.00" and " 0 " are skipped as well as "0".
		If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) AndAlso IsNumeric([value]) AndAlso [value] <> 0 Then
			' CDec turns the text into a Decimal before it is handed over, so "12.50" arrives as
			' 12.5 rather than as a string.
			m_DataQuery.AddCriteria("Sale_DTl_ID", CDec([value]), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Has no zero filter, unlike Equals, so "0" is accepted and gives the condition Sale_DTl_ID
	''' &gt; 0.
	''' </summary>
	Public Sub SetWhere_Sale_DTl_ID_GreaterThan(ByVal [value] As String)
		If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) AndAlso IsNumeric([value]) Then
			' The raw string is passed with the "Decimal" type name rather than a CDec result, so
			' any conversion is left to AddCriteria. Surrounding spaces in the input pass through
			' unchanged.
			m_DataQuery.AddCriteria("Sale_DTl_ID", [value], "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
    ''' <summary>
    ''' Reads values.Count straight away, so a Nothing list throws a NullReferenceException, and an
    ''' empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Sale_DTl_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' This criterion is taken from DataQuery.NewQueryCriteria, whereas the date methods
            ' call NewQueryCriteria on m_DataQuery. Only its column, operator and list are set,
            ' with no data type.
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Sale_DTl_ID"
            crit.op = DataqueryOps.InQuery
            ' The entries stay strings even though the column is treated as Decimal elsewhere, and
            ' none of them is checked with IsNumeric here.
            crit.StaticInValues = values
        End If
    End Sub
	''' <summary>
	''' String.Empty fills the value slot because a null test has no operand. The "Decimal" type
	''' name matches the other Sale_DTl_ID calls.
	''' </summary>
	Public Sub SetWhere_Sale_DTl_ID_IsNull()
		m_DataQuery.AddCriteria("Sale_DTl_ID", String.Empty, "Decimal", DataqueryOps.isnull)
	End Sub
	''' <summary>
	''' Counterpart of IsNull. Calling both for the same column asks for a value that is at once
	''' null and not null.
	''' </summary>
	Public Sub SetWhere_Sale_DTl_ID_IsNotNull()
		m_DataQuery.AddCriteria("Sale_DTl_ID", String.Empty, "Decimal", DataqueryOps.isnotnull)
	End Sub
	''' <summary>
	''' Same guard as the Sale_DTl_ID version: for example SetWhere_Sale_ID_Equals("") and
	''' SetWhere_Sale_ID_Equals("0") add nothing, while "17" adds Sale_ID = 17D.
	''' </summary>
	Public Sub SetWhere_Sale_ID_Equals(ByVal [value] As String)
		If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) AndAlso IsNumeric([value]) AndAlso [value] <> 0 Then
			m_DataQuery.AddCriteria("Sale_ID", CDec([value]), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Negative numbers pass IsNumeric, so "-1" yields Sale_ID &gt; -1. Zero is not filtered here.
	''' </summary>
	Public Sub SetWhere_Sale_ID_GreaterThan(ByVal [value] As String)
		If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) AndAlso IsNumeric([value]) Then
			m_DataQuery.AddCriteria("Sale_ID", [value], "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
    ''' <summary>
    ''' Differs from the other IN-list methods only in the column name. An empty list leaves the
    ''' query as it was.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Sale_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
	''' <summary>
	''' Passes String.Empty with the "Decimal" type name.
	''' </summary>
	Public Sub SetWhere_Sale_ID_IsNull()
		m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.isnull)
	End Sub
	Public Sub SetWhere_Sale_ID_IsNotNull()
		m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.isnotnull)
	End Sub
	''' <summary>
	''' Because zero input is ignored, Equals cannot select rows whose Unit_Price_NR is exactly 0,
	''' and "0.00" is skipped too. IsNull remains the way to find rows with no price.
	''' </summary>
	Public Sub SetWhere_Unit_Price_NR_Equals(ByVal [value] As String)
		If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) AndAlso IsNumeric([value]) AndAlso [value] <> 0 Then
			' A value such as "9.990" becomes the Decimal 9.990 through CDec before it is passed
			' on.
			m_DataQuery.AddCriteria("Unit_Price_NR", CDec([value]), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Passing "0" here gives Unit_Price_NR &gt; 0, a filter the Equals method's zero rule does not
	''' block.
	''' </summary>
	Public Sub SetWhere_Unit_Price_NR_GreaterThan(ByVal [value] As String)
		If [value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim()) AndAlso IsNumeric([value]) Then
			m_DataQuery.AddCriteria("Unit_Price_NR", [value], "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
    ''' <summary>
    ''' Price entries stay as text in StaticInValues, so "9.99" and "9.990" sit in the list as two
    ''' different strings.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Unit_Price_NR"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
	''' <summary>
	''' Passes String.Empty and "Decimal" for the null test on the price column.
	''' </summary>
	Public Sub SetWhere_Unit_Price_NR_IsNull()
		m_DataQuery.AddCriteria("Unit_Price_NR", String.Empty, "Decimal", DataqueryOps.isnull)
	End Sub
	Public Sub SetWhere_Unit_Price_NR_IsNotNull()
		m_DataQuery.AddCriteria("Unit_Price_NR", String.Empty, "Decimal", DataqueryOps.isnotnull)
	End Sub
#End Region

#Region " String Properties "

	''' <summary>
	''' The only check is that the text is not Nothing and not all whitespace. The untrimmed value
	''' is passed on, so " A1" keeps its leading space. This is the one string call made without the
	''' trailing True argument.
	''' </summary>
	Public Sub SetWhere_Ref_Sale_Dtl_CD_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Contains, StartsWith, EndsWith and EqualsNoCase all pass a trailing True to AddCriteria,
	''' while Equals and the "E" option do not.
	''' </summary>
	Public Sub SetWhere_Ref_Sale_Dtl_CD_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	''' <summary>
	''' Same blank-text guard as Equals, with the startswith operator.
	''' </summary>
	Public Sub SetWhere_Ref_Sale_Dtl_CD_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.startswith, True)
		End If
	End Sub
	''' <summary>
	''' Same blank-text guard as Equals, with the endswith operator.
	''' </summary>
	Public Sub SetWhere_Ref_Sale_Dtl_CD_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.endswith, True)
		End If
	End Sub
	''' <summary>
	''' Uses the same _Equals operator as Equals, and the trailing True is the only difference
	''' between the two calls.
	''' </summary>
	Public Sub SetWhere_Ref_Sale_Dtl_CD_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Dispatches on a code: "C" gives Contains, "E" gives Equals, "SW" StartsWith, "EW" EndsWith,
	''' and "ENC" EqualsNoCase, each with the same arguments as the single-purpose method. Any other
	''' code, such as "X", adds nothing, and blank text adds nothing whatever the code.
	''' </summary>
	Public Sub SetWhere_Ref_Sale_Dtl_CD(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW"
				m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.startswith, True)
			ElseIf QueryOption = "EW"
				m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.endswith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty
				m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
    ''' <summary>
    ''' List entries are passed as given, including any surrounding spaces or blank strings.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Ref_Sale_Dtl_CD"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
	''' <summary>
	''' Null test on Ref_Sale_Dtl_CD, using String.Empty as the placeholder value.
	''' </summary>
	Public Sub SetWhere_Ref_Sale_Dtl_CD_IsNull()
		m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", String.Empty, "String", DataqueryOps.isnull)
	End Sub
	Public Sub SetWhere_Ref_Sale_Dtl_CD_IsNotNull()
		m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", String.Empty, "String", DataqueryOps.isnotnull)
	End Sub

	''' <summary>
	''' ERRCRT_YN is treated as free text: nothing limits the input to particular letters, so any
	''' nonblank string, e.g. "Yes", is compared as given.
	''' </summary>
	Public Sub SetWhere_ERRCRT_YN_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("ERRCRT_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' With Contains on a one-character column, the value "Y" matches any row whose ERRCRT_YN
	''' includes Y.
	''' </summary>
	Public Sub SetWhere_ERRCRT_YN_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("ERRCRT_YN", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_ERRCRT_YN_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("ERRCRT_YN", value, "String", DataqueryOps.startswith, True)
		End If
	End Sub
	Public Sub SetWhere_ERRCRT_YN_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("ERRCRT_YN", value, "String", DataqueryOps.endswith, True)
		End If
	End Sub
	''' <summary>
	''' Same _Equals operator as Equals, differing only by the trailing True.
	''' </summary>
	Public Sub SetWhere_ERRCRT_YN_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("ERRCRT_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' For example, SetWhere_ERRCRT_YN("Y", "ENC") produces the EqualsNoCase call, and
	''' SetWhere_ERRCRT_YN("Y", "") produces the plain Equals call.
	''' </summary>
	Public Sub SetWhere_ERRCRT_YN(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("ERRCRT_YN", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("ERRCRT_YN", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW"
				m_DataQuery.AddCriteria("ERRCRT_YN", value, "String", DataqueryOps.startswith, True)
			ElseIf QueryOption = "EW"
				m_DataQuery.AddCriteria("ERRCRT_YN", value, "String", DataqueryOps.endswith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty
				m_DataQuery.AddCriteria("ERRCRT_YN", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
    ''' <summary>
    ''' An empty list adds nothing, and a Nothing list throws on Count.
    ''' </summary>
    Public Sub SetWhere_ERRCRT_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "ERRCRT_YN"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
	''' <summary>
	''' Null test on ERRCRT_YN, with "String" as the type name.
	''' </summary>
	Public Sub SetWhere_ERRCRT_YN_IsNull()
		m_DataQuery.AddCriteria("ERRCRT_YN", String.Empty, "String", DataqueryOps.isnull)
	End Sub
	Public Sub SetWhere_ERRCRT_YN_IsNotNull()
		m_DataQuery.AddCriteria("ERRCRT_YN", String.Empty, "String", DataqueryOps.isnotnull)
	End Sub
	''' <summary>
	''' Passes the full CDate result with no TruncDate setting, unlike DateTrunc. A date-only string
	''' converts to midnight of that day.
	''' </summary>
	Public Sub SetWhere_Sale_DTL_DT_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
			m_DataQuery.AddCriteria("Sale_DTL_DT", CDate(value), "DateTime", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Two-argument overload that forwards with TruncDateField set to True, so truncation is the
	''' default for ranges.
	''' </summary>
	Public Sub SetWhere_Sale_DTL_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		SetWhere_Sale_DTL_DT_Range(StartValue, EndValue, True)
	End Sub
	''' <summary>
	''' StartValue must be nonblank, or nothing is added even when EndValue is a valid date. Nothing
	''' here checks that the start comes before the end.
	''' </summary>
	Public Sub SetWhere_Sale_DTL_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
			' With both strings accepted by IsDate, a Between criterion spans start to end.
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
				crit.colname = "Sale_DTL_DT"
				crit.value = CDate(StartValue)
				crit.Endvalue = CDate(EndValue)
				crit.op = DataqueryOps.Between
				crit.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
				Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
				crit.colname = "Sale_DTL_DT"
				crit.value = CDate(StartValue)
				crit.op = DataqueryOps._Equals
				crit.TruncDate = TruncDateField
				crit.DataType = "DateTime"
			End If
		End If
	End Sub
	''' <summary>
	''' Does the same as the range fallback but always sets TruncDate to True, whereas Equals goes
	''' through AddCriteria without it.
	''' </summary>
	Public Sub SetWhere_Sale_DTL_DT_DateTrunc(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
			Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
			crit.colname = "Sale_DTL_DT"
			crit.value = CDate(value)
			crit.op = DataqueryOps._Equals
			crit.TruncDate = True
			crit.DataType = "DateTime"
		End If
	End Sub
	''' <summary>
	''' Takes a typed DateTime, so parsing is left to the caller and every call adds a criterion.
	''' Passing Nothing in VB gives DateTime.MinValue.
	''' </summary>
	Public Sub SetWhere_Sale_DTL_DT_GreaterThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Sale_DTL_DT", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub
	''' <summary>
	''' Pairing this with GreaterThan bounds Sale_DTL_DT on both sides without the TruncDate setting
	''' that the range methods apply.
	''' </summary>
	Public Sub SetWhere_Sale_DTL_DT_LessThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Sale_DTL_DT", value, "DateTime", DataqueryOps.LessThan)
	End Sub
	''' <summary>
	''' Null test on Sale_DTL_DT, passing String.Empty with the "DateTime" type name.
	''' </summary>
	Public Sub SetWhere_Sale_DTL_DT_IsNull()
		m_DataQuery.AddCriteria("Sale_DTL_DT", String.Empty, "DateTime", DataqueryOps.isnull)
	End Sub
	Public Sub SetWhere_Sale_DTL_DT_IsNotNull()
		m_DataQuery.AddCriteria("Sale_DTL_DT", String.Empty, "DateTime", DataqueryOps.isnotnull)
	End Sub
	''' <summary>
	''' Uses value without brackets, where the Sale_DTl_ID group writes [value]. The brackets only
	''' escape the identifier, so the guard behaves the same way.
	''' </summary>
	Public Sub SetWhere_POS_Sale_Dtl_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then
			m_DataQuery.AddCriteria("POS_Sale_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Accepts "0" and negatives, passing the untrimmed text with "Decimal".
	''' </summary>
	Public Sub SetWhere_POS_Sale_Dtl_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("POS_Sale_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
    ''' <summary>
    ''' POS_Sale_Dtl_ID list entries are not checked as numbers before being stored.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_Dtl_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "POS_Sale_Dtl_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
	Public Sub SetWhere_POS_Sale_Dtl_ID_IsNull()
		m_DataQuery.AddCriteria("POS_Sale_Dtl_ID", String.Empty, "Decimal", DataqueryOps.isnull)
	End Sub
	Public Sub SetWhere_POS_Sale_Dtl_ID_IsNotNull()
		m_DataQuery.AddCriteria("POS_Sale_Dtl_ID", String.Empty, "Decimal", DataqueryOps.isnotnull)
	End Sub
	''' <summary>
	''' Zero input is ignored, so this method cannot match a Parent_POS_Sale_Dtl_ID of 0. IsNull and
	''' IsNotNull are the ways to test whether the column has a value at all.
	''' </summary>
	Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then
			m_DataQuery.AddCriteria("Parent_POS_Sale_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' "0" is accepted here, giving Parent_POS_Sale_Dtl_ID &gt; 0.
	''' </summary>
	Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Parent_POS_Sale_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
    ''' <summary>
    ''' Same list handling as the other numeric IN-list methods, on Parent_POS_Sale_Dtl_ID.
    ''' </summary>
    Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Parent_POS_Sale_Dtl_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
	Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_IsNull()
		m_DataQuery.AddCriteria("Parent_POS_Sale_Dtl_ID", String.Empty, "Decimal", DataqueryOps.isnull)
	End Sub
	Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_IsNotNull()
		m_DataQuery.AddCriteria("Parent_POS_Sale_Dtl_ID", String.Empty, "Decimal", DataqueryOps.isnotnull)
	End Sub
	''' <summary>
	''' POS_Sale_NR is handled as a string despite its suffix. Values are compared as text, so
	''' "0042" and "42" are different under Equals.
	''' </summary>
	Public Sub SetWhere_POS_Sale_NR_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("POS_Sale_NR", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' With Contains, "42" matches any POS_Sale_NR that has 42 anywhere in it.
	''' </summary>
	Public Sub SetWhere_POS_Sale_NR_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("POS_Sale_NR", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_POS_Sale_NR_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("POS_Sale_NR", value, "String", DataqueryOps.startswith, True)
		End If
	End Sub
	Public Sub SetWhere_POS_Sale_NR_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("POS_Sale_NR", value, "String", DataqueryOps.endswith, True)
		End If
	End Sub
	Public Sub SetWhere_POS_Sale_NR_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("POS_Sale_NR", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Follows the same code table as the other dispatchers. For example,
	''' SetWhere_POS_Sale_NR("42", "EW") uses endswith with the trailing True.
	''' </summary>
	Public Sub SetWhere_POS_Sale_NR(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("POS_Sale_NR", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("POS_Sale_NR", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW"
				m_DataQuery.AddCriteria("POS_Sale_NR", value, "String", DataqueryOps.startswith, True)
			ElseIf QueryOption = "EW"
				m_DataQuery.AddCriteria("POS_Sale_NR", value, "String", DataqueryOps.endswith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty
				m_DataQuery.AddCriteria("POS_Sale_NR", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
    ''' <summary>
    ''' POS_Sale_NR entries are matched as strings, so the leading zeros in each entry count.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "POS_Sale_NR"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
	Public Sub SetWhere_POS_Sale_NR_IsNull()
		m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "String", DataqueryOps.isnull)
	End Sub
	Public Sub SetWhere_POS_Sale_NR_IsNotNull()
		m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "String", DataqueryOps.isnotnull)
	End Sub
	''' <summary>
	''' Creat_BY gets the standard string set. The text is passed untrimmed, so "abc " keeps its
	''' trailing space.
	''' </summary>
	Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Contains passes the trailing True, like the other partial-match methods.
	''' </summary>
	Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.startswith, True)
		End If
	End Sub
	Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.endswith, True)
		End If
	End Sub
	Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' A code in another case, such as "c", is not listed among the codes checked above.
	''' </summary>
	Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW"
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.startswith, True)
			ElseIf QueryOption = "EW"
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.endswith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty
				m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
    ''' <summary>
    ''' An empty list adds nothing, and the entries are used as given.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Creat_BY"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
	Public Sub SetWhere_Creat_BY_IsNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.isnull)
	End Sub
	Public Sub SetWhere_Creat_BY_IsNotNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.isnotnull)
	End Sub
	''' <summary>
	''' Like Sale_DTL_DT Equals, this passes the full DateTime with no truncation flag.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
			m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Defaults to truncating the date field when forwarding.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		SetWhere_Creat_DT_Range(StartValue, EndValue, True)
	End Sub
	''' <summary>
	''' If only StartValue parses, the result is an equality test on that one date. A blank
	''' StartValue adds nothing even when EndValue is valid.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
				crit.colname = "Creat_DT"
				crit.value = CDate(StartValue)
				crit.Endvalue = CDate(EndValue)
				crit.op = DataqueryOps.Between
				crit.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
				Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
				crit.colname = "Creat_DT"
				crit.value = CDate(StartValue)
				crit.op = DataqueryOps._Equals
				crit.TruncDate = TruncDateField
				crit.DataType = "DateTime"
			End If
		End If
	End Sub
	''' <summary>
	''' Forces TruncDate to True and sets the "DateTime" type name.
	''' </summary>
	Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
			Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
			crit.colname = "Creat_DT"
			crit.value = CDate(value)
			crit.op = DataqueryOps._Equals
			crit.TruncDate = True
			crit.DataType = "DateTime"
		End If
	End Sub
	''' <summary>
	''' Typed parameter, so no IsDate check is made and every call adds a criterion.
	''' </summary>
	Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub
	''' <summary>
	''' Combined with GreaterThan, this gives a window on Creat_DT.
	''' </summary>
	Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
	End Sub
	Public Sub SetWhere_Creat_DT_IsNull()
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.isnull)
	End Sub
	Public Sub SetWhere_Creat_DT_IsNotNull()
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.isnotnull)
	End Sub
    ''' <summary>
    ''' Mod_BY works the same way as Creat_BY: the only guard is text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.startswith, True)
		End If
	End Sub
	Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.endswith, True)
		End If
	End Sub
	Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' An unknown code, such as "X", falls through every branch and adds nothing.
	''' </summary>
	Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW"
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.startswith, True)
			ElseIf QueryOption = "EW"
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.endswith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty
				m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
    ''' <summary>
    ''' The list is stored as given, for the Mod_BY column.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Mod_BY"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
	Public Sub SetWhere_Mod_BY_IsNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.isnull)
	End Sub
	Public Sub SetWhere_Mod_BY_IsNotNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.isnotnull)
	End Sub
	''' <summary>
	''' Passes the raw CDate value with no TruncDate setting.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
			m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		SetWhere_Mod_DT_Range(StartValue, EndValue, True)
	End Sub
	''' <summary>
	''' A blank StartValue adds nothing. Only StartValue parsing gives equality, and both parsing
	''' gives Between.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
				crit.colname = "Mod_DT"
				crit.value = CDate(StartValue)
				crit.Endvalue = CDate(EndValue)
				crit.op = DataqueryOps.Between
				crit.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
				Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
				crit.colname = "Mod_DT"
				crit.value = CDate(StartValue)
				crit.op = DataqueryOps._Equals
				crit.TruncDate = TruncDateField
				crit.DataType = "DateTime"
			End If
		End If
	End Sub
	''' <summary>
	''' Equality on Mod_DT with TruncDate always True.
	''' </summary>
	Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
			Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
			crit.colname = "Mod_DT"
			crit.value = CDate(value)
			crit.op = DataqueryOps._Equals
			crit.TruncDate = True
			crit.DataType = "DateTime"
		End If
	End Sub
	''' <summary>
	''' No parsing or blank check, because the argument is already a DateTime.
	''' </summary>
	Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub
	Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
	End Sub
	Public Sub SetWhere_Mod_DT_IsNull()
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.isnull)
	End Sub
	Public Sub SetWhere_Mod_DT_IsNotNull()
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.isnotnull)
	End Sub
	''' <summary>
	''' Activ_YN takes any nonblank text, so "N" and "n" are passed as given.
	''' </summary>
	Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.startswith, True)
		End If
	End Sub
	Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.endswith, True)
		End If
	End Sub
	Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Both "E" and an empty code give a plain _Equals on Activ_YN without the trailing True.
	''' </summary>
	Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW"
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.startswith, True)
			ElseIf QueryOption = "EW"
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.endswith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty
				m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
    ''' <summary>
    ''' Passing a list such as "Y","N" asks for rows in either state, or adds nothing if the list is
    ''' empty.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Activ_YN"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
	Public Sub SetWhere_Activ_YN_IsNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.isnull)
	End Sub
	Public Sub SetWhere_Activ_YN_IsNotNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.isnotnull)
	End Sub
	''' <summary>
	''' Store_ID Equals ignores "0", blank and non-numeric input. "3" becomes 3D through CDec.
	''' </summary>
	Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then
			m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' "0" is accepted here, giving Store_ID &gt; 0.
	''' </summary>
	Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
    ''' <summary>
    ''' Store_ID list entries are not checked as numbers before being stored.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Store_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
	Public Sub SetWhere_Store_ID_IsNull()
		m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.isnull)
	End Sub
	Public Sub SetWhere_Store_ID_IsNotNull()
		m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.isnotnull)
	End Sub
	''' <summary>
	''' Full-precision equality on Trans_DT, with no truncation set.
	''' </summary>
	Public Sub SetWhere_Trans_DT_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
			m_DataQuery.AddCriteria("Trans_DT", CDate(value), "DateTime", DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		SetWhere_Trans_DT_Range(StartValue, EndValue, True)
	End Sub
	''' <summary>
	''' Between when both strings parse. Otherwise, when only StartValue parses, equality on the
	''' start date using the caller's TruncDateField.
	''' </summary>
	Public Sub SetWhere_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
				crit.colname = "Trans_DT"
				crit.value = CDate(StartValue)
				crit.Endvalue = CDate(EndValue)
				crit.op = DataqueryOps.Between
				crit.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
				Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
				crit.colname = "Trans_DT"
				crit.value = CDate(StartValue)
				crit.op = DataqueryOps._Equals
				crit.TruncDate = TruncDateField
				crit.DataType = "DateTime"
			End If
		End If
	End Sub
	''' <summary>
	''' Same as the fallback branch of the range method, with truncation always on.
	''' </summary>
	Public Sub SetWhere_Trans_DT_DateTrunc(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
			Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
			crit.colname = "Trans_DT"
			crit.value = CDate(value)
			crit.op = DataqueryOps._Equals
			crit.TruncDate = True
			crit.DataType = "DateTime"
		End If
	End Sub
	''' <summary>
	''' Typed DateTime, and Nothing becomes DateTime.MinValue.
	''' </summary>
	Public Sub SetWhere_Trans_DT_GreaterThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", DataqueryOps.GreaterThan)
	End Sub
	Public Sub SetWhere_Trans_DT_LessThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", DataqueryOps.LessThan)
	End Sub
	Public Sub SetWhere_Trans_DT_IsNull()
		m_DataQuery.AddCriteria("Trans_DT", String.Empty, "DateTime", DataqueryOps.isnull)
	End Sub
	Public Sub SetWhere_Trans_DT_IsNotNull()
		m_DataQuery.AddCriteria("Trans_DT", String.Empty, "DateTime", DataqueryOps.isnotnull)
	End Sub
	''' <summary>
	''' Void_YN is free text, and the value is passed untrimmed.
	''' </summary>
	Public Sub SetWhere_Void_YN_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Void_YN_Contains(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Void_YN_StartsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps.startswith, True)
		End If
	End Sub
	Public Sub SetWhere_Void_YN_EndsWith(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps.endswith, True)
		End If
	End Sub
	Public Sub SetWhere_Void_YN_EqualsNoCase(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Same code table as the other dispatchers. "ENC" gives _Equals with the trailing True.
	''' </summary>
	Public Sub SetWhere_Void_YN(ByVal value As String, ByVal QueryOption As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps._Equals)
			ElseIf QueryOption = "SW"
				m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps.startswith, True)
			ElseIf QueryOption = "EW"
				m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps.endswith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty
				m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps._Equals, True)
			End If
		End If
	End Sub
    ''' <summary>
    ''' The IN-list for Void_YN, with the same empty-list and Nothing behaviour as the rest.
    ''' </summary>
    Public Sub SetWhere_Void_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Void_YN"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
	Public Sub SetWhere_Void_YN_IsNull()
		m_DataQuery.AddCriteria("Void_YN", String.Empty, "String", DataqueryOps.isnull)
	End Sub
	Public Sub SetWhere_Void_YN_IsNotNull()
		m_DataQuery.AddCriteria("Void_YN", String.Empty, "String", DataqueryOps.isnotnull)
	End Sub
	''' <summary>
	''' Cust_ID equality skips zero and non-numeric input. " 12 " is accepted and converted by CDec
	''' to 12D.
	''' </summary>
	Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then
			m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Negative and zero values pass, and the text is sent as is.
	''' </summary>
	Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
    Public Sub SetWhere_Cust_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Cust_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
	Public Sub SetWhere_Cust_ID_IsNull()
		m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.isnull)
	End Sub
	Public Sub SetWhere_Cust_ID_IsNotNull()
		m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.isnotnull)
	End Sub
	''' <summary>
	''' Unlike POS_Sale_NR, Payment_Dtls_NR is handled as Decimal: "0042" is converted by CDec to
	''' 42D, so leading zeros do not matter here.
	''' </summary>
	Public Sub SetWhere_Payment_Dtls_NR_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then
			m_DataQuery.AddCriteria("Payment_Dtls_NR", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' The raw text is sent as is, so "0042" reaches AddCriteria unconverted.
	''' </summary>
	Public Sub SetWhere_Payment_Dtls_NR_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Payment_Dtls_NR", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
    Public Sub SetWhere_Payment_Dtls_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Payment_Dtls_NR"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
	Public Sub SetWhere_Payment_Dtls_NR_IsNull()
		m_DataQuery.AddCriteria("Payment_Dtls_NR", String.Empty, "Decimal", DataqueryOps.isnull)
	End Sub
	Public Sub SetWhere_Payment_Dtls_NR_IsNotNull()
		m_DataQuery.AddCriteria("Payment_Dtls_NR", String.Empty, "Decimal", DataqueryOps.isnotnull)
	End Sub
	''' <summary>
	''' Pymt_ID equality follows the same numeric guard. "0" and "abc" add nothing.
	''' </summary>
	Public Sub SetWhere_Pymt_ID_Equals(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then
			m_DataQuery.AddCriteria("Pymt_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Pymt_ID_GreaterThan(ByVal value As String)
		If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Pymt_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub
    ''' <summary>
    ''' Pymt_ID list entries are not checked as numbers before being stored.
    ''' </summary>
    Public Sub SetWhere_Pymt_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Pymt_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
	Public Sub SetWhere_Pymt_ID_IsNull()
		m_DataQuery.AddCriteria("Pymt_ID", String.Empty, "Decimal", DataqueryOps.isnull)
	End Sub
	''' <summary>
	''' Passes String.Empty and "Decimal" for the not-null test on Pymt_ID.
	''' </summary>
	Public Sub SetWhere_Pymt_ID_IsNotNull()
		m_DataQuery.AddCriteria("Pymt_ID", String.Empty, "Decimal", DataqueryOps.isnotnull)
	End Sub
#End Region

End Class
