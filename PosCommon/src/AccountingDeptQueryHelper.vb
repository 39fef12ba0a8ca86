' Builds row filters on accounting department records by turning caller-supplied strings into
' criteria on the inherited m_DataQuery object. Each column gets its own group of setters. Text
' columns have case-sensitive equality, case-insensitive contains, starts-with, ends-with and
' equality, a dispatcher keyed by an option code, and an IS NULL setter. The ID column has numeric
' equality and greater-than, and the two date columns add equality, range, truncated-date,
' greater-than and IS NULL setters. Input that is Nothing, blank or unparseable is dropped
' silently, with no error, so a caller can pass raw form fields and skip the checks. Nothing is
' returned; the setters only change m_DataQuery, so the filter is whatever set of calls was made
' before the query runs.
Option Explicit On
Option Strict On
Imports System.Math
''' <summary>
''' All state lives in the inherited m_DataQuery field, and every setter below writes to it. Column
''' names are passed as literal strings, so renaming a database column means editing each literal in
''' its group.
''' </summary>
Public Class AccountingDeptQueryHelper
	Inherits GalriVik.BaseQueryHelper
		'＊＊＊　フレームワーク生成 Where句ロジック　必要に応じて修正してください　＊＊＊
	''' <summary>
	''' Where句をAccounting_Dept_IDに対して設定します.
	''' <example>
' '''Accounting_Dept_IDが1に等しい条件を生成します.
'qh.SetWhere_Accounting_Dept_ID_Equals("1")</example>
	''' </summary>
	''' <param name="value">Decimalに変換可能な値を指定してください.</param>
	Public Sub SetWhere_Accounting_Dept_ID_Equals(value As String)
		' This Nothing test must run before value.Trim on the next line, because calling Trim on
		' Nothing throws a NullReferenceException.
		If (value Is Nothing) Then Exit Sub
		' A whitespace-only string such as "   " is treated as "no filter" and ignored. The caller
		' gets no signal that nothing was added.
		If (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
		' Text that IsNumeric rejects, such as "abc", leaves here, so the CDbl and CDec calls
		' below only ever see numeric text and cannot throw a conversion error.
		If (Not IsNumeric(value)) Then Exit Sub
		' Zero counts as "not selected": "0" or "0.00" gives CDbl 0 and the method exits. As a
		' result, an ID of zero can never be searched for through this setter.
		If (CDbl(value) = 0) Then Exit Sub
		' CDec parses with the current culture. For example, "12" becomes 12D and is compared with
		' _Equals under the "Decimal" type label.
		Me.m_DataQuery.AddCriteria("Accounting_Dept_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
	End Sub
	''' <summary>
	''' Where句(比較「>」)をAccounting_Dept_IDに対して設定します.
	''' <example>Accounting_Dept_IDが1より大きい条件を生成します.
' ''' qh.SetWhere_Accounting_Dept_ID_GreaterThan("1")</example>
	''' </summary>
	''' <param name="value">Decimalに変換可能な値を指定してください.</param>
	Public Sub SetWhere_Accounting_Dept_ID_GreaterThan(value As String)
		' The guards match the Equals setter above, except that there is no zero test. A value of
		' "0" therefore does add a greater-than criterion.
		If (value Is Nothing) Then Exit Sub
		If (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
		If (Not IsNumeric(value)) Then Exit Sub
		' The original string, not a converted Decimal, is what goes into the criterion, with
		' "Decimal" as its type name. For example, "5" is stored as the text "5" with GreaterThan.
		Me.m_DataQuery.AddCriteria("Accounting_Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
	End Sub
	''' <summary>
	''' Where句(IS NULL)をAccounting_Dept_IDに対して設定します.
	''' <example>Accounting_Dept_IDが設定されていないという条件を生成します.
' ''' qh.SetWhere_Accounting_Dept_ID_IsNull()</example>
	''' </summary>
	Public Sub SetWhere_Accounting_Dept_ID_IsNull()
		' No input is needed. String.Empty only fills the value slot, and the IsNull operation
		' decides the condition. Each call reaches AddCriteria with no guard at all.
		Me.m_DataQuery.AddCriteria("Accounting_Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Where句をAccounting_Dept_Name_TXに対して設定します.
	''' <example>Accounting_Dept_Name_TXが"HOGE"に等しい条件を生成します.
' ''' qh.SetWhere_Accounting_Dept_Name_TX_Equals("HOGE")</example>
	''' </summary>
	''' <param name="value">文字列を指定してください.</param>
	''' <remarks>大文字小文字を区別します.</remarks>
	Public Sub SetWhere_Accounting_Dept_Name_TX_Equals(value As String)
		' The Nothing and blank checks apply to every text setter in this class. Only a
		' whitespace-only test is made; the value itself is never trimmed.
		If (value Is Nothing) Then Exit Sub
		If (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
		' No trailing flag is passed here, which is what makes this the case-sensitive form. A
		' value such as " Sales" keeps its leading space in the criterion.
		Me.m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub
	''' <summary>
	''' Where句をAccounting_Dept_Name_TX に対して設定します.
	''' <example>Accounting_Dept_Name_TX が"HOGE"を含む行を生成します.
' ''' qh.SetWhere_Accounting_Dept_Name_TX_Contains("HOGE")</example>
	''' </summary>
	''' <param name="value">文字列 </param>
	''' <remarks>大文字小文字を区別しない検索条件を作成します.</remarks>
	Public Sub SetWhere_Accounting_Dept_Name_TX_Contains(value As String)
		If (value Is Nothing) Then Exit Sub
		If (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
		' The trailing True is the only argument that differs from a case-sensitive call. Pattern
		' operations in this class always pass it.
		Me.m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub
	''' <summary>
	''' Where句をAccounting_Dept_Name_TX に対して設定します.
	''' <example>Accounting_Dept_Name_TX が"HOGE"から始まる条件を生成します.
' ''' qh.SetWhere_Accounting_Dept_Name_TX_StartsWith("HOGE")</example>
	''' </summary>
	''' <param name="value">文字列 </param>
	''' <remarks>大文字小文字を区別しない検索条件を作成します.</remarks>
	Public Sub SetWhere_Accounting_Dept_Name_TX_StartsWith(value As String)
		If (value Is Nothing) Then Exit Sub
		If (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
		' Same guard pattern as Contains; only the operation changes to StartsWith.
		Me.m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub
	''' <summary>
	''' Where句をAccounting_Dept_Name_TX に対して設定します.
	''' <example>Accounting_Dept_Name_TX が"HOGE"で終わる条件を生成します.
' ''' qh.SetWhere_Accounting_Dept_Name_TX_EndsWith("HOGE")</example>
	''' </summary>
	''' <param name="value">Accounting_Dept_Name_TX</param>
	''' <remarks>大文字小文字を区別しない検索条件を作成します.</remarks>
	Public Sub SetWhere_Accounting_Dept_Name_TX_EndsWith(value As String)
		If (value Is Nothing) Then Exit Sub
		If (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
		' Same guard pattern as Contains; only the operation changes to EndsWith.
		Me.m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub
	''' <summary>
	''' Where句をAccounting_Dept_Name_TXに対して設定します.
	''' <example>Accounting_Dept_Name_TXが"HOGE"に等しい条件を生成します.
' ''' qh.SetWhere_Accounting_Dept_Name_TX_EqualsNoCase("HOGE")</example>
	''' </summary>
	''' <param name="value">文字列を指定してください.</param>
	''' <remarks>大文字小文字を区別しない検索条件を作成します.</remarks>
	Public Sub SetWhere_Accounting_Dept_Name_TX_EqualsNoCase(value As String)
		If (value Is Nothing) Then Exit Sub
		If (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
		' This passes the same _Equals operation as the Equals setter; the trailing True is the
		' only difference between the two.
		Me.m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub
	''' <summary>
	''' Where句をAccounting_Dept_Name_TXに対して設定します.
	''' <example>Accounting_Dept_Name_TXが"HOGE"に等しい条件を生成します.
' ''' qh.SetWhere_Accounting_Dept_Name_TX("HOGE")</example>
	''' </summary>
	''' <param name="value">文字列を指定してください.</param>
	''' <param name="QueryOption">オペレータを指定してください.
	''' <para>"C":含む(大文字小文字を区別しない),"E":等しい(大文字小文字を区別),"ENC":等しい(大文字小文字を区別しない),
	''' "SW":から始まる(大文字小文字を区別しない),"EW":で終わる(大文字小文字を区別しない）</para>
	''' </param>
	Public Sub SetWhere_Accounting_Dept_Name_TX(value As String, QueryOption As String)
		' The dispatcher applies the same Nothing and blank guards before it reads QueryOption, so
		' a blank value adds nothing whatever the option is.
		If (value Is Nothing) Then Exit Sub
		If (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
		' Option codes are compared exactly, with the file's default binary string comparison. A
		' lowercase "c" matches no branch, and any unlisted code falls through every test and adds
		' no criterion.
		If (QueryOption = "C") Then
			Me.m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
			Me.m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf (QueryOption = "SW") Then
			Me.m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf (QueryOption = "EW") Then
			Me.m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
			Me.m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Where句(IS NULL)をAccounting_Dept_Name_TXに対して設定します.
	''' <example>Accounting_Dept_Name_TXが設定されていないという条件を生成します.
' ''' qh.SetWhere_Accounting_Dept_Name_TX_IsNull()</example>
	''' </summary>
	Public Sub SetWhere_Accounting_Dept_Name_TX_IsNull()
		' Like the other IS NULL setters, this runs on every call with no input check.
		Me.m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Where句をAccounting_List_TXに対して設定します.
	''' <example>Accounting_List_TXが"HOGE"に等しい条件を生成します.
' ''' qh.SetWhere_Accounting_List_TX_Equals("HOGE")</example>
	''' </summary>
	''' <param name="value">文字列を指定してください.</param>
	''' <remarks>大文字小文字を区別します.</remarks>
	Public Sub SetWhere_Accounting_List_TX_Equals(value As String)
		' Same guards as the department-name setters; a value of Nothing or whitespace adds
		' nothing for Accounting_List_TX.
		If (value Is Nothing) Then Exit Sub
		If (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
		' This is a case-sensitive match, since no trailing flag is given.
		Me.m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub
	''' <summary>
	''' Where句をAccounting_List_TX に対して設定します.
	''' <example>Accounting_List_TX が"HOGE"を含む行を生成します.
' ''' qh.SetWhere_Accounting_List_TX_Contains("HOGE")</example>
	''' </summary>
	''' <param name="value">文字列 </param>
	''' <remarks>大文字小文字を区別しない検索条件を作成します.</remarks>
	Public Sub SetWhere_Accounting_List_TX_Contains(value As String)
		If (value Is Nothing) Then Exit Sub
		If (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
		' The case-insensitive contains search on Accounting_List_TX; the value is passed
		' untrimmed.
		Me.m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub
	''' <summary>
	''' Where句をAccounting_List_TX に対して設定します.
	''' <example>Accounting_List_TX が"HOGE"から始まる条件を生成します.
' ''' qh.SetWhere_Accounting_List_TX_StartsWith("HOGE")</example>
	''' </summary>
	''' <param name="value">文字列 </param>
	''' <remarks>大文字小文字を区別しない検索条件を作成します.</remarks>
	Public Sub SetWhere_Accounting_List_TX_StartsWith(value As String)
		If (value Is Nothing) Then Exit Sub
		If (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
		' A case-insensitive prefix match on Accounting_List_TX.
		Me.m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub
	''' <summary>
	''' Where句をAccounting_List_TX に対して設定します.
	''' <example>Accounting_List_TX が"HOGE"で終わる条件を生成します.
' ''' qh.SetWhere_Accounting_List_TX_EndsWith("HOGE")</example>
	''' </summary>
	''' <param name="value">Accounting_List_TX</param>
	''' <remarks>大文字小文字を区別しない検索条件を作成します.</remarks>
	Public Sub SetWhere_Accounting_List_TX_EndsWith(value As String)
		If (value Is Nothing) Then Exit Sub
		If (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
		' A case-insensitive suffix match on Accounting_List_TX.
		Me.m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub
	''' <summary>
	''' Where句をAccounting_List_TXに対して設定します.
	''' <example>Accounting_List_TXが"HOGE"に等しい条件を生成します.
' ''' qh.SetWhere_Accounting_List_TX_EqualsNoCase("HOGE")</example>
	''' </summary>
	''' <param name="value">文字列を指定してください.</param>
	''' <remarks>大文字小文字を区別しない検索条件を作成します.</remarks>
	Public Sub SetWhere_Accounting_List_TX_EqualsNoCase(value As String)
		If (value Is Nothing) Then Exit Sub
		If (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
		' This is equality with the trailing True, unlike SetWhere_Accounting_List_TX_Equals.
		Me.m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub
	''' <summary>
	''' Where句をAccounting_List_TXに対して設定します.
	''' <example>Accounting_List_TXが"HOGE"に等しい条件を生成します.
' ''' qh.SetWhere_Accounting_List_TX("HOGE")</example>
	''' </summary>
	''' <param name="value">文字列を指定してください.</param>
	''' <param name="QueryOption">オペレータを指定してください.
	''' <para>"C":含む(大文字小文字を区別しない),"E":等しい(大文字小文字を区別),"ENC":等しい(大文字小文字を区別しない),
	''' "SW":から始まる(大文字小文字を区別しない),"EW":で終わる(大文字小文字を区別しない）</para>
	''' </param>
	Public Sub SetWhere_Accounting_List_TX(value As String, QueryOption As String)
		' The dispatcher for Accounting_List_TX has the same branch order and codes as the
		' department-name dispatcher, so changes should be made to both.
		If (value Is Nothing) Then Exit Sub
		If (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
		' An unrecognised code such as "X" matches no branch, and the call leaves m_DataQuery
		' unchanged.
		If (QueryOption = "C") Then
			Me.m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
			Me.m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf (QueryOption = "SW") Then
			Me.m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf (QueryOption = "EW") Then
			Me.m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
			Me.m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Where句(IS NULL)をAccounting_List_TXに対して設定します.
	''' <example>Accounting_List_TXが設定されていないという条件を生成します.
' ''' qh.SetWhere_Accounting_List_TX_IsNull()</example>
	''' </summary>
	Public Sub SetWhere_Accounting_List_TX_IsNull()
		' Adds an IS NULL test for Accounting_List_TX; String.Empty is only a placeholder value.
		Me.m_DataQuery.AddCriteria("Accounting_List_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Where句をCreat_DTに対して設定します.
	''' <example>Creat_DTが2015/07/16に等しい条件を生成します.
' ''' qh.SetWhere_Creat_DT_Equals("2015/07/16")</example>
	''' </summary>
	''' <param name="value">Dateに変換できる文字列 を指定してください.</param>
	Public Sub SetWhere_Creat_DT_Equals(value As String)
		' OrElse short-circuits, so Trim is never called on Nothing. A whitespace-only string
		' exits here before IsDate is consulted.
		If (value Is Nothing OrElse value.Trim = "") Then Exit Sub
		' IsDate and CDate both parse with the current culture, so a string that fails to parse is
		' dropped rather than raising an error.
		If (Not IsDate(value)) Then Exit Sub
		' The parsed value keeps its time part. A date-only string becomes midnight of that day,
		' so, unlike the DateTrunc setter, this exact equality will not match rows stamped later
		' that day.
		Me.m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
	End Sub
	''' <summary>
	''' Where句をCreat_DTに対して設定します.
	''' <example>Creat_DTに2015/07/16から2015/09/25までのBetween句の条件を生成します.
' ''' qh.SetWhere_Creat_DT_Range("2015/07/16","2015/09/25")</example>
	''' </summary>
	''' <param name="StartValue">Dateに変換できる文字列 を指定してください.</param>
	''' <param name="EndValue">Dateに変換できる文字列 を指定してください.</param>
	Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
		' The two-argument form always asks for truncated dates by passing True.
		SetWhere_Creat_DT_Range(StartValue, EndValue, True)
	End Sub
	''' <summary>
	''' Produces a BETWEEN when both ends parse, falls back to single-date equality when only the
	''' start parses, and does nothing otherwise. TruncDateField is copied onto the criterion in
	''' both cases.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
		' Only StartValue gets a blank check. An EndValue of Nothing or blank simply fails IsDate
		' below and leads to the equality branch.
		If (StartValue Is Nothing OrElse StartValue.Trim = "") Then Exit Sub
		' Both ends must parse for a range. The order is taken as given: the start always goes in
		' value and the end in Endvalue, with no swap if the start is later than the end.
		If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
			' The criterion comes from NewQueryCriteria, and its fields are then set one by one
			' instead of through AddCriteria.
			Dim dc As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
			dc.colname = "Creat_DT"
			dc.value = CDate(StartValue)
			dc.Endvalue = CDate(EndValue)
			dc.op = GalriVik.DataqueryOps.BETWEEN
			dc.TruncDate = TruncDateField
		ElseIf (IsDate(StartValue)) Then
			Dim dc As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
			dc.colname = "Creat_DT"
			dc.value = CDate(StartValue)
			dc.op = GalriVik.DataqueryOps._Equals
			dc.TruncDate = TruncDateField
			' The equality branch labels its criterion "DateTime" in the same way AddCriteria
			' calls do.
			dc.DataType = "DateTime"
		Else
			' An unparseable start exits with no criterion, even if EndValue is a valid date.
			Exit Sub
		End If
	End Sub
	''' <summary>
	''' Where句をCreat_DTに対して設定します.
	''' <example>Creat_DTに2015/07/16に等しいという条件を生成します.
' ''' qh.SetWhere_Creat_DT_DateTrunc("2015/07/16")</example>
	''' </summary>
	''' <param name="value">Dateに変換できる文字列 を指定してください.</param>
	Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
		' Blank and Nothing inputs are dropped with the same short-circuit check used by
		' SetWhere_Creat_DT_Equals.
		If (value Is Nothing OrElse value.Trim = "") Then Exit Sub
		If (IsDate(value)) Then
			Dim dc As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
			dc.colname = "Creat_DT"
			dc.value = CDate(value)
			dc.op = GalriVik.DataqueryOps._Equals
			' Truncation is forced on here, which is how this setter differs from
			' SetWhere_Creat_DT_Equals, which passes the full timestamp.
			dc.TruncDate = True
			dc.DataType = "DateTime"
		Else
			Exit Sub
		End If
	End Sub
	''' <summary>
	''' Where句(比較「>」)をCreat_DTに対して設定します.
	''' <example>Creat_DTが2015/07/16より大きいという条件を生成します.
' ''' qh.SetWhere_Creat_DT_GreaterThan("2015/07/16")</example>
	''' </summary>
	''' <param name="value">Dateに変換できる文字列 を指定してください.</param>
	Public Sub SetWhere_Creat_DT_GreaterThan(value As DateTime)
		' The parameter is already a DateTime, so no parsing or blank check happens, and the
		' caller must convert. An unset DateTime (MinValue) is still added as a criterion.
		Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub
	''' <summary>
	''' Where句(IS NULL)をCreat_DTに対して設定します.
	''' <example>Creat_DTが設定されていないという条件を生成します.
' ''' qh.SetWhere_Creat_DT_IsNull()</example>
	''' </summary>
	Public Sub SetWhere_Creat_DT_IsNull()
		' The IS NULL criterion on Creat_DT is tagged "DateTime" but takes String.Empty as its
		' placeholder value.
		Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Where句をCreat_BYに対して設定します.
	''' <example>Creat_BYが"HOGE"に等しい条件を生成します.
' ''' qh.SetWhere_Creat_BY_Equals("HOGE")</example>
	''' </summary>
	''' <param name="value">文字列を指定してください.</param>
	''' <remarks>大文字小文字を区別します.</remarks>
	Public Sub SetWhere_Creat_BY_Equals(value As String)
		' The Creat_BY setters repeat the text-column pattern. Nothing or whitespace input adds no
		' criterion.
		If (value Is Nothing) Then Exit Sub
		If (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
		' A case-sensitive equality on Creat_BY.
		Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub
	''' <summary>
	''' Where句をCreat_BY に対して設定します.
	''' <example>Creat_BY が"HOGE"を含む行を生成します.
' ''' qh.SetWhere_Creat_BY_Contains("HOGE")</example>
	''' </summary>
	''' <param name="value">文字列 </param>
	''' <remarks>大文字小文字を区別しない検索条件を作成します.</remarks>
	Public Sub SetWhere_Creat_BY_Contains(value As String)
		If (value Is Nothing) Then Exit Sub
		If (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
		' A case-insensitive contains on Creat_BY; the value is not trimmed.
		Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub
	''' <summary>
	''' Where句をCreat_BY に対して設定します.
	''' <example>Creat_BY が"HOGE"から始まる条件を生成します.
' ''' qh.SetWhere_Creat_BY_StartsWith("HOGE")</example>
	''' </summary>
	''' <param name="value">文字列 </param>
	''' <remarks>大文字小文字を区別しない検索条件を作成します.</remarks>
	Public Sub SetWhere_Creat_BY_StartsWith(value As String)
		If (value Is Nothing) Then Exit Sub
		If (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
		' A case-insensitive starts-with on Creat_BY.
		Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub
	''' <summary>
	''' Where句をCreat_BY に対して設定します.
	''' <example>Creat_BY が"HOGE"で終わる条件を生成します.
' ''' qh.SetWhere_Creat_BY_EndsWith("HOGE")</example>
	''' </summary>
	''' <param name="value">Creat_BY</param>
	''' <remarks>大文字小文字を区別しない検索条件を作成します.</remarks>
	Public Sub SetWhere_Creat_BY_EndsWith(value As String)
		If (value Is Nothing) Then Exit Sub
		If (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
		' A case-insensitive ends-with on Creat_BY.
		Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub
	''' <summary>
	''' Where句をCreat_BYに対して設定します.
	''' <example>Creat_BYが"HOGE"に等しい条件を生成します.
' ''' qh.SetWhere_Creat_BY_EqualsNoCase("HOGE")</example>
	''' </summary>
	''' <param name="value">文字列を指定してください.</param>
	''' <remarks>大文字小文字を区別しない検索条件を作成します.</remarks>
	Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
		If (value Is Nothing) Then Exit Sub
		If (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
		' Equality on Creat_BY, made case-insensitive by the trailing True.
		Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub
	''' <summary>
	''' Where句をCreat_BYに対して設定します.
	''' <example>Creat_BYが"HOGE"に等しい条件を生成します.
' ''' qh.SetWhere_Creat_BY("HOGE")</example>
	''' </summary>
	''' <param name="value">文字列を指定してください.</param>
	''' <param name="QueryOption">オペレータを指定してください.
	''' <para>"C":含む(大文字小文字を区別しない),"E":等しい(大文字小文字を区別),"ENC":等しい(大文字小文字を区別しない),
	''' "SW":から始まる(大文字小文字を区別しない),"EW":で終わる(大文字小文字を区別しない）</para>
	''' </param>
	Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
		' The dispatcher for Creat_BY uses the same codes as the other text columns: "C", "E",
		' "SW", "EW", "ENC".
		If (value Is Nothing) Then Exit Sub
		If (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
		If (QueryOption = "C") Then
			Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
			Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf (QueryOption = "SW") Then
			Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf (QueryOption = "EW") Then
			Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
			Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Where句(IS NULL)をCreat_BYに対して設定します.
	''' <example>Creat_BYが設定されていないという条件を生成します.
' ''' qh.SetWhere_Creat_BY_IsNull()</example>
	''' </summary>
	Public Sub SetWhere_Creat_BY_IsNull()
		' Adds an IS NULL test on Creat_BY with no input check.
		Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Where句をMod_DTに対して設定します.
	''' <example>Mod_DTが2015/07/16に等しい条件を生成します.
' ''' qh.SetWhere_Mod_DT_Equals("2015/07/16")</example>
	''' </summary>
	''' <param name="value">Dateに変換できる文字列 を指定してください.</param>
	Public Sub SetWhere_Mod_DT_Equals(value As String)
		' Mod_DT equality uses the same guards as Creat_DT. Blank or unparseable input adds
		' nothing.
		If (value Is Nothing OrElse value.Trim = "") Then Exit Sub
		If (Not IsDate(value)) Then Exit Sub
		' The full parsed timestamp is compared, so a date-only input matches only rows stamped
		' exactly at midnight.
		Me.m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
	End Sub
	''' <summary>
	''' Where句をMod_DTに対して設定します.
	''' <example>Mod_DTに2015/07/16から2015/09/25までのBetween句の条件を生成します.
' ''' qh.SetWhere_Mod_DT_Range("2015/07/16","2015/09/25")</example>
	''' </summary>
	''' <param name="StartValue">Dateに変換できる文字列 を指定してください.</param>
	''' <param name="EndValue">Dateに変換できる文字列 を指定してください.</param>
	Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
		' The short overload defaults to truncated dates, mirroring the Creat_DT range.
		SetWhere_Mod_DT_Range(StartValue, EndValue, True)
	End Sub
	Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
		' Only the start value is checked for blank; a missing end is handled by the IsDate tests
		' below.
		If (StartValue Is Nothing OrElse StartValue.Trim = "") Then Exit Sub
		' When both strings parse, a BETWEEN from start to end is built without reordering them.
		If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
			Dim dc As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
			dc.colname = "Mod_DT"
			dc.value = CDate(StartValue)
			dc.Endvalue = CDate(EndValue)
			dc.op = GalriVik.DataqueryOps.BETWEEN
			dc.TruncDate = TruncDateField
		ElseIf (IsDate(StartValue)) Then
			Dim dc As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
			dc.colname = "Mod_DT"
			dc.value = CDate(StartValue)
			dc.op = GalriVik.DataqueryOps._Equals
			dc.TruncDate = TruncDateField
			dc.DataType = "DateTime"
		Else
			' An invalid start means the method exits with no criterion.
			Exit Sub
		End If
	End Sub
	''' <summary>
	''' Where句をMod_DTに対して設定します.
	''' <example>Mod_DTに2015/07/16に等しいという条件を生成します.
' ''' qh.SetWhere_Mod_DT_DateTrunc("2015/07/16")</example>
	''' </summary>
	''' <param name="value">Dateに変換できる文字列 を指定してください.</param>
	Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
		' The same blank and Nothing guard as the other date setters.
		If (value Is Nothing OrElse value.Trim = "") Then Exit Sub
		If (IsDate(value)) Then
			Dim dc As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
			dc.colname = "Mod_DT"
			dc.value = CDate(value)
			dc.op = GalriVik.DataqueryOps._Equals
			' Truncation is always on here, regardless of any flag, unlike the Range overload,
			' which takes it from the caller.
			dc.TruncDate = True
			dc.DataType = "DateTime"
		Else
			Exit Sub
		End If
	End Sub
	''' <summary>
	''' Where句(比較「>」)をMod_DTに対して設定します.
	''' <example>Mod_DTが2015/07/16より大きいという条件を生成します.
' ''' qh.SetWhere_Mod_DT_GreaterThan("2015/07/16")</example>
	''' </summary>
	''' <param name="value">Dateに変換できる文字列 を指定してください.</param>
	Public Sub SetWhere_Mod_DT_GreaterThan(value As DateTime)
		' The value is taken as an already-typed DateTime with no validation, as in
		' SetWhere_Creat_DT_GreaterThan.
		Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub
	''' <summary>
	''' Where句(IS NULL)をMod_DTに対して設定します.
	''' <example>Mod_DTが設定されていないという条件を生成します.
' ''' qh.SetWhere_Mod_DT_IsNull()</example>
	''' </summary>
	Public Sub SetWhere_Mod_DT_IsNull()
		' An IS NULL test on Mod_DT; String.Empty fills the value slot.
		Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Where句をMod_BYに対して設定します.
	''' <example>Mod_BYが"HOGE"に等しい条件を生成します.
' ''' qh.SetWhere_Mod_BY_Equals("HOGE")</example>
	''' </summary>
	''' <param name="value">文字列を指定してください.</param>
	''' <remarks>大文字小文字を区別します.</remarks>
	Public Sub SetWhere_Mod_BY_Equals(value As String)
		' The Mod_BY setters follow the same text-column pattern; blank input is ignored silently.
		If (value Is Nothing) Then Exit Sub
		If (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
		' A case-sensitive equality on Mod_BY.
		Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub
	''' <summary>
	''' Where句をMod_BY に対して設定します.
	''' <example>Mod_BY が"HOGE"を含む行を生成します.
' ''' qh.SetWhere_Mod_BY_Contains("HOGE")</example>
	''' </summary>
	''' <param name="value">文字列 </param>
	''' <remarks>大文字小文字を区別しない検索条件を作成します.</remarks>
	Public Sub SetWhere_Mod_BY_Contains(value As String)
		If (value Is Nothing) Then Exit Sub
		If (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
		' A case-insensitive contains on Mod_BY.
		Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub
	''' <summary>
	''' Where句をMod_BY に対して設定します.
	''' <example>Mod_BY が"HOGE"から始まる条件を生成します.
' ''' qh.SetWhere_Mod_BY_StartsWith("HOGE")</example>
	''' </summary>
	''' <param name="value">文字列 </param>
	''' <remarks>大文字小文字を区別しない検索条件を作成します.</remarks>
	Public Sub SetWhere_Mod_BY_StartsWith(value As String)
		If (value Is Nothing) Then Exit Sub
		If (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
		' A case-insensitive starts-with on Mod_BY.
		Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub
	''' <summary>
	''' Where句をMod_BY に対して設定します.
	''' <example>Mod_BY が"HOGE"で終わる条件を生成します.
' ''' qh.SetWhere_Mod_BY_EndsWith("HOGE")</example>
	''' </summary>
	''' <param name="value">Mod_BY</param>
	''' <remarks>大文字小文字を区別しない検索条件を作成します.</remarks>
	Public Sub SetWhere_Mod_BY_EndsWith(value As String)
		If (value Is Nothing) Then Exit Sub
		If (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
		' A case-insensitive ends-with on Mod_BY.
		Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub
	''' <summary>
	''' Where句をMod_BYに対して設定します.
	''' <example>Mod_BYが"HOGE"に等しい条件を生成します.
' ''' qh.SetWhere_Mod_BY_EqualsNoCase("HOGE")</example>
	''' </summary>
	''' <param name="value">文字列を指定してください.</param>
	''' <remarks>大文字小文字を区別しない検索条件を作成します.</remarks>
	Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
		If (value Is Nothing) Then Exit Sub
		If (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
		' Case-insensitive equality on Mod_BY, which differs from SetWhere_Mod_BY_Equals only by
		' the trailing True.
		Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub
	''' <summary>
	''' Where句をMod_BYに対して設定します.
	''' <example>Mod_BYが"HOGE"に等しい条件を生成します.
' ''' qh.SetWhere_Mod_BY("HOGE")</example>
	''' </summary>
	''' <param name="value">文字列を指定してください.</param>
	''' <param name="QueryOption">オペレータを指定してください.
	''' <para>"C":含む(大文字小文字を区別しない),"E":等しい(大文字小文字を区別),"ENC":等しい(大文字小文字を区別しない),
	''' "SW":から始まる(大文字小文字を区別しない),"EW":で終わる(大文字小文字を区別しない）</para>
	''' </param>
	Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
		' The dispatcher for Mod_BY; blank values leave before the option is read.
		If (value Is Nothing) Then Exit Sub
		If (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
		' Codes must match exactly; any other code adds nothing.
		If (QueryOption = "C") Then
			Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
			Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf (QueryOption = "SW") Then
			Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf (QueryOption = "EW") Then
			Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
			Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Where句(IS NULL)をMod_BYに対して設定します.
	''' <example>Mod_BYが設定されていないという条件を生成します.
' ''' qh.SetWhere_Mod_BY_IsNull()</example>
	''' </summary>
	Public Sub SetWhere_Mod_BY_IsNull()
		' An IS NULL test on Mod_BY, added on every call.
		Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Where句をActiv_YNに対して設定します.
	''' <example>Activ_YNが"HOGE"に等しい条件を生成します.
' ''' qh.SetWhere_Activ_YN_Equals("HOGE")</example>
	''' </summary>
	''' <param name="value">文字列を指定してください.</param>
	''' <remarks>大文字小文字を区別します.</remarks>
	Public Sub SetWhere_Activ_YN_Equals(value As String)
		' Activ_YN is handled as free text, with the same guards as every other string column. No
		' check restricts the value to particular letters.
		If (value Is Nothing) Then Exit Sub
		If (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
		' A case-sensitive equality, so "y" and "Y" are different values here.
		Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
	End Sub
	''' <summary>
	''' Where句をActiv_YN に対して設定します.
	''' <example>Activ_YN が"HOGE"を含む行を生成します.
' ''' qh.SetWhere_Activ_YN_Contains("HOGE")</example>
	''' </summary>
	''' <param name="value">文字列 </param>
	''' <remarks>大文字小文字を区別しない検索条件を作成します.</remarks>
	Public Sub SetWhere_Activ_YN_Contains(value As String)
		If (value Is Nothing) Then Exit Sub
		If (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
		' A case-insensitive contains on Activ_YN.
		Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
	End Sub
	''' <summary>
	''' Where句をActiv_YN に対して設定します.
	''' <example>Activ_YN が"HOGE"から始まる条件を生成します.
' ''' qh.SetWhere_Activ_YN_StartsWith("HOGE")</example>
	''' </summary>
	''' <param name="value">文字列 </param>
	''' <remarks>大文字小文字を区別しない検索条件を作成します.</remarks>
	Public Sub SetWhere_Activ_YN_StartsWith(value As String)
		If (value Is Nothing) Then Exit Sub
		If (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
		' A case-insensitive starts-with on Activ_YN.
		Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
	End Sub
	''' <summary>
	''' Where句をActiv_YN に対して設定します.
	''' <example>Activ_YN が"HOGE"で終わる条件を生成します.
' ''' qh.SetWhere_Activ_YN_EndsWith("HOGE")</example>
	''' </summary>
	''' <param name="value">Activ_YN</param>
	''' <remarks>大文字小文字を区別しない検索条件を作成します.</remarks>
	Public Sub SetWhere_Activ_YN_EndsWith(value As String)
		If (value Is Nothing) Then Exit Sub
		If (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
		' A case-insensitive ends-with on Activ_YN.
		Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
	End Sub
	''' <summary>
	''' Where句をActiv_YNに対して設定します.
	''' <example>Activ_YNが"HOGE"に等しい条件を生成します.
' ''' qh.SetWhere_Activ_YN_EqualsNoCase("HOGE")</example>
	''' </summary>
	''' <param name="value">文字列を指定してください.</param>
	''' <remarks>大文字小文字を区別しない検索条件を作成します.</remarks>
	Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
		If (value Is Nothing) Then Exit Sub
		If (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
		' Case-insensitive equality, so "y" and "Y" both match the same rows under this setter.
		Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
	End Sub
	''' <summary>
	''' Where句をActiv_YNに対して設定します.
	''' <example>Activ_YNが"HOGE"に等しい条件を生成します.
' ''' qh.SetWhere_Activ_YN("HOGE")</example>
	''' </summary>
	''' <param name="value">文字列を指定してください.</param>
	''' <param name="QueryOption">オペレータを指定してください.
	''' <para>"C":含む(大文字小文字を区別しない),"E":等しい(大文字小文字を区別),"ENC":等しい(大文字小文字を区別しない),
	''' "SW":から始まる(大文字小文字を区別しない),"EW":で終わる(大文字小文字を区別しない）</para>
	''' </param>
	Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
		' The dispatcher for Activ_YN, which has the same code table as the other text
		' dispatchers.
		If (value Is Nothing) Then Exit Sub
		If (String.IsNullOrEmpty(value.Trim)) Then Exit Sub
		If (QueryOption = "C") Then
			Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
			Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf (QueryOption = "SW") Then
			Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf (QueryOption = "EW") Then
			Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
			Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub
	''' <summary>
	''' Where句(IS NULL)をActiv_YNに対して設定します.
	''' <example>Activ_YNが設定されていないという条件を生成します.
' ''' qh.SetWhere_Activ_YN_IsNull()</example>
	''' </summary>
	Public Sub SetWhere_Activ_YN_IsNull()
		' An IS NULL test on Activ_YN, added without any input check.
		Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub
End Class
