''' <summary>
''' Turns loose filter input, mostly strings typed into search fields, into criteria on the
''' inherited query object, one column per method. Every SetWhere_ method that takes input screens
''' it first. Missing, blank or unparseable input adds nothing, so a caller can pass every field of
''' a form and only the filled ones narrow the result. Numeric columns pass IsNumeric and date
''' columns pass IsDate before conversion. Text columns accept any non-blank string. No method
''' reads, replaces or clears what another method set, so the calls can be made in any order and
''' combined freely.
''' </summary>
Public Class RegBalNonCardPymtQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' Sorting by Name_TX is the default here, so a query built through this helper is ordered by
    ''' name unless a caller assigns OrderBy again afterwards.
    ''' </summary>
    Public Sub New() 'this is where any default order by and joins should be declared
        Me.OrderBy = "Name_TX"
    End Sub
    ''' <summary>
    ''' Adds an equality test on the payment ID only when the string is present, non-blank, numeric
    ''' and not zero. Otherwise the call is a silent no-op.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Pymt_ID_Equals(ByVal value As String)
        ' The Nothing test must come first. AndAlso short-circuits, so value.Trim is never called
        ' on Nothing. A whitespace-only string such as "   " trims to empty and stops here.
        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) AndAlso
                 IsNumeric(value) Then
            ' Zero in any spelling counts as "no filter": "0", "0.00" and "-0" all give CDbl of 0
            ' and add nothing. As a result, an ID of zero can never be matched through this
            ' method.
            If CDbl(value) <> 0 Then
                ' The string is converted to Decimal before it is handed over. For example, "42"
                ' becomes the Decimal 42 and is stored with the "Decimal" type label.
                m_DataQuery.AddCriteria("Reg_Bal_Pymt_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals form, this method has no zero check, so "0" adds a "greater than 0" test.
    ''' The raw string, not a converted number, is passed along with the "Decimal" label, and any
    ''' conversion is left to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Pymt_ID_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) AndAlso
                 IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Bal_Pymt_ID", value, "Decimal", GalriVik.DataqueryOps.GREATERTHAN)
        End If
    End Sub
    ''' <summary>
    ''' An empty list adds nothing. Count is read without a Nothing check, so the caller must pass a
    ''' list object. The entries are handed over as strings with no numeric check here.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Pymt_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria()
                .colname = "Reg_Bal_Pymt_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Takes no input and adds a criterion on every call. String.Empty only fills the value slot,
    ''' since a null test compares against no value.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Pymt_ID_IsNull()

        m_DataQuery.AddCriteria("Reg_Bal_Pymt_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Reg_Bal_Pymt_ID_IsNotNull()

        m_DataQuery.AddCriteria("Reg_Bal_Pymt_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Follows the same rules as the payment ID equality filter: non-blank, numeric and non-zero,
    ''' or nothing is added. For example, "7" filters on 7, while "" or "x7" adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) AndAlso
                 IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Reg_Bal_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' "-3" passes IsNumeric and yields a "greater than -3" test, which can widen rather than
    ''' narrow a result that other criteria have already limited.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_ID_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) AndAlso
                 IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Bal_ID", value, "Decimal", GalriVik.DataqueryOps.GREATERTHAN)
        End If
    End Sub
    Public Sub SetWhere_Reg_Bal_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria()
                .colname = "Reg_Bal_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_Reg_Bal_ID_IsNull()

        m_DataQuery.AddCriteria("Reg_Bal_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Reg_Bal_ID_IsNotNull()

        m_DataQuery.AddCriteria("Reg_Bal_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Text columns get no format check, only the non-blank test. The original, untrimmed string is
    ''' passed on, so " AB " is compared with its spaces intact.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The trailing True flag is passed for every partial match (contains, starts with, ends with)
    ''' and for EqualsNoCase, but never for the plain Equals form.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Sale_Pay_CD_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Sale_Pay_CD_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' This uses the same _Equals operator as SetWhere_Ref_Sale_Pay_CD_Equals. The trailing True
    ''' flag is the only difference between the two calls.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Chooses the match style from a short code: "C" for contains, "E" for equals, "SW" for starts
    ''' with, "EW" for ends with, "ENC" for equals with the True flag. Codes are compared
    ''' case-sensitively, so "c" or any unknown code adds nothing even when value is filled.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD(ByVal value As String, QueryOption As String)
        If Not value Is Nothing AndAlso
        Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = Nothing Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = Nothing Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filters on membership in a fixed set of codes. For example, a list of three codes gives one
    ''' IN test over those three, and an empty list leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria()
                .colname = "Ref_Sale_Pay_CD"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_Ref_Sale_Pay_CD_IsNull()

        m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Ref_Sale_Pay_CD_IsNotNull()

        m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Behaves like the other text equality filters: any non-blank string, passed untrimmed, with
    ''' no flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Card_Co_CD_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Ref_Card_Co_CD_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Card_Co_CD_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Card_Co_CD_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Card_Co_CD_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same option codes and the same order of tests as the Ref_Sale_Pay_CD dispatcher. An
    ''' option of "SW" with value "VI" adds a starts-with test on "VI", and an unrecognised option
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Card_Co_CD(ByVal value As String, QueryOption As String)
        If Not value Is Nothing AndAlso
        Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = Nothing Then
                m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = Nothing Then
                m_DataQuery.AddCriteria("Ref_Card_Co_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The list must not be Nothing because Count is read directly. An empty list is treated as "no
    ''' filter" rather than as "match nothing".
    ''' </summary>
    Public Sub SetWhere_Ref_Card_Co_CD_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria()
                .colname = "Ref_Card_Co_CD"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_Ref_Card_Co_CD_IsNull()

        m_DataQuery.AddCriteria("Ref_Card_Co_CD", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Ref_Card_Co_CD_IsNotNull()

        m_DataQuery.AddCriteria("Ref_Card_Co_CD", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' An amount of zero cannot be filtered through this method, because "0" or "0.00" is skipped
    ''' by the CDbl test. A value such as "12.50" becomes the Decimal 12.50.
    ''' </summary>
    Public Sub SetWhere_Pos_Amnt_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) AndAlso
                 IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Pos_Amnt_NR", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' There is no zero rule here, so "0" yields "amount greater than 0", which this class's Equals
    ''' filter cannot express. Values with a sign, such as "-5", are accepted as they stand.
    ''' </summary>
    Public Sub SetWhere_Pos_Amnt_NR_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) AndAlso
                 IsNumeric(value) Then
            m_DataQuery.AddCriteria("Pos_Amnt_NR", value, "Decimal", GalriVik.DataqueryOps.GREATERTHAN)
        End If
    End Sub
    Public Sub SetWhere_Pos_Amnt_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria()
                .colname = "Pos_Amnt_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_Pos_Amnt_NR_IsNull()

        m_DataQuery.AddCriteria("Pos_Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Pos_Amnt_NR_IsNotNull()

        m_DataQuery.AddCriteria("Pos_Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Same screening as the other numeric equality filters. IsNumeric accepts inputs such as " 15
    ''' " with surrounding spaces, and CType then yields 15.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Amnt_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) AndAlso
                 IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Reg_Bal_Amnt_NR", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The string is passed unconverted with the "Decimal" label. Only the IsNumeric check stands
    ''' between the caller's text and the query.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Amnt_NR_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) AndAlso
                 IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Bal_Amnt_NR", value, "Decimal", GalriVik.DataqueryOps.GREATERTHAN)
        End If
    End Sub
    Public Sub SetWhere_Reg_Bal_Amnt_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria()
                .colname = "Reg_Bal_Amnt_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_Reg_Bal_Amnt_NR_IsNull()

        m_DataQuery.AddCriteria("Reg_Bal_Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Reg_Bal_Amnt_NR_IsNotNull()

        m_DataQuery.AddCriteria("Reg_Bal_Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Matches the creating user's text exactly as given, with no flag. Leading and trailing spaces
    ''' are kept.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same dispatch as the other text columns. For example, value "adm" with option "C" gives a
    ''' contains test with the True flag, while option "E" gives an exact match without it.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, QueryOption As String)
        If Not value Is Nothing AndAlso
        Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = Nothing Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = Nothing Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria()
                .colname = "Creat_BY"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds a test for rows whose creator column holds no value. It needs no input, so it is always
    ''' applied when called.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()

        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Creat_BY_IsNotNull()

        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Compares the full timestamp with no truncation, so a date-only string matches only rows
    ''' stored at midnight of that day. CDate parses according to the current culture, so the same
    ''' text can mean a different day on another machine.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) AndAlso
                 IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The two-argument form always asks for date truncation by passing True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' StartValue decides whether anything happens. A blank or Nothing start adds no criterion even
    ''' if EndValue is a valid date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, EndValue As String, TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso
           Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Only when both strings parse does this build a BETWEEN test. IsDate returns False
            ' for Nothing, so a missing EndValue falls through to the single-date branch below.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = GalriVik.DataqueryOps.BETWEEN
                    .TruncDate = TruncDateField
                End With

            ElseIf IsDate(StartValue) Then
                ' With a valid start but an empty or unparseable end, the range collapses to
                ' equality on the start date. With truncation on, this means "created that day".
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gives the same result as calling SetWhere_Creat_DT_Range with a valid start, an unparseable
    ''' end and truncation on: one equality test on the date with TruncDate forced to True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) AndAlso
                 IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Creat_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' A DateTime cannot be Nothing, so this adds a criterion on every call. Passing Nothing from
    ''' VB yields DateTime.MinValue, which produces "after the minimum date".
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GREATERTHAN)
    End Sub

    ''' <summary>
    ''' No screening is applied, and the bound goes through as given, including any time-of-day
    ''' part.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LESSTHAN)
    End Sub
    ''' <summary>
    ''' Adds a test for rows with no creation date. String.Empty fills the unused value slot under
    ''' the "DateTime" label.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()

        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()

        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Exact match on the modifying user's text, passed untrimmed and without the trailing flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Follows the same option codes as the other dispatchers. An option of Nothing or "" behaves
    ''' like "E", and "ENC" adds the True flag to the equality test.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, QueryOption As String)
        If Not value Is Nothing AndAlso
        Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = Nothing Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = Nothing Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Each entry is passed as a string. A Nothing list is not tolerated, because Count is read
    ''' before anything else.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria()
                .colname = "Mod_BY"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_IsNull()

        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Mod_BY_IsNotNull()

        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Like the creation date equality filter, this compares full timestamps with no truncation,
    ''' after a culture-dependent CDate parse.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) AndAlso
                 IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Defaults to truncated comparison by passing True to the three-argument overload.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Requires a non-blank start. Both ends valid gives BETWEEN. A valid start alone gives
    ''' equality on that date. An unparseable start adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, EndValue As String, TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso
           Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = GalriVik.DataqueryOps.BETWEEN
                    .TruncDate = TruncDateField
                End With

            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Always truncates. A timestamp string parsed here is compared as its day under the TruncDate
    ''' setting rather than as an exact instant.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) AndAlso
                 IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Mod_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Every call adds a criterion, since a DateTime value is always present. The caller is
    ''' responsible for choosing a meaningful bound.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GREATERTHAN)
    End Sub

    ''' <summary>
    ''' As with the greater-than form, the DateTime passes straight through with no range or
    ''' validity check.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LESSTHAN)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNull()

        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNotNull()

        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' A settle ID of "0" adds nothing, while "105" becomes the Decimal 105 and an equality test.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Batch_Settle_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) AndAlso
                 IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Reg_Bal_Batch_Settle_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' "0" is accepted here and gives "greater than 0", which selects every row with a positive
    ''' settle ID.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Batch_Settle_ID_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) AndAlso
                 IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Bal_Batch_Settle_ID", value, "Decimal", GalriVik.DataqueryOps.GREATERTHAN)
        End If
    End Sub
    ''' <summary>
    ''' Builds one IN test from the string list. An empty list leaves the query untouched, and a
    ''' Nothing list fails at Count.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Batch_Settle_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria()
                .colname = "Reg_Bal_Batch_Settle_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_Reg_Bal_Batch_Settle_ID_IsNull()

        m_DataQuery.AddCriteria("Reg_Bal_Batch_Settle_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Reg_Bal_Batch_Settle_ID_IsNotNull()

        m_DataQuery.AddCriteria("Reg_Bal_Batch_Settle_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Same numeric screening and zero rule as the other ID equality filters. Blank, non-numeric or
    ''' zero input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Batch_Deposit_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) AndAlso
                 IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Reg_Bal_Batch_Deposit_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The raw numeric string goes through with the "Decimal" label. Zero and negative values are
    ''' not filtered out.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Batch_Deposit_ID_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) AndAlso
                 IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Bal_Batch_Deposit_ID", value, "Decimal", GalriVik.DataqueryOps.GREATERTHAN)
        End If
    End Sub
    ''' <summary>
    ''' Membership test on deposit IDs. The entries are not checked as numbers here.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Batch_Deposit_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria()
                .colname = "Reg_Bal_Batch_Deposit_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_Reg_Bal_Batch_Deposit_ID_IsNull()

        m_DataQuery.AddCriteria("Reg_Bal_Batch_Deposit_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Reg_Bal_Batch_Deposit_ID_IsNotNull()

        m_DataQuery.AddCriteria("Reg_Bal_Batch_Deposit_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Exact match on the name text with no flag. This is the same column used for the default sort
    ''' set in the constructor.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso
                 Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on the same codes as the other text columns. For example, "SW" with value "Jo"
    ''' gives a starts-with test carrying the True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, QueryOption As String)
        If Not value Is Nothing AndAlso
        Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = Nothing Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = Nothing Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' One IN test over the supplied names. An empty list means no filter rather than no rows.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria()
                .colname = "Name_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds a test for rows without a name, which is also the sort column, and needs no input.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()

        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Keeps only rows that have a name. String.Empty only fills the unused value slot.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNotNull()

        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
End Class
