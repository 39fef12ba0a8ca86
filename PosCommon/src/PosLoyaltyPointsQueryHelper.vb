' Builds search criteria for loyalty points records. Each public method takes caller input, checks
' it, and turns it into one criterion on a single fixed column of the m_DataQuery object inherited
' from BaseQueryHelper. It does this either through m_DataQuery.AddCriteria or by filling the
' object returned by m_DataQuery.NewQueryCriteria. Blank, null or unparseable input makes a call a
' silent no-op rather than an error. Numeric columns are tagged "Decimal", date columns "DateTime"
' and text columns "String", and the same method shapes repeat column by column. The methods share
' no state beyond m_DataQuery, and none of them runs or resets the query.
Imports GalriVik

''' <summary>
''' m_DataQuery, DataqueryOps, AddCriteria and NewQueryCriteria are not declared in this class. They
''' come from BaseQueryHelper or the imported namespace, so that code decides how several criteria
''' on the same column combine and what each operator and flag does.
''' </summary>
Public Class PosLoyaltyPointsQueryHelper
    Inherits BaseQueryHelper

#Region "points_id criteria"
    ''' <summary>
    ''' Numeric equality on points_id. Null, whitespace-only and non-numeric text are ignored, and
    ''' the Trim only feeds the blank test. For example, "42" passes IsNumeric, CDbl gives 42, and
    ''' the criterion carries 42D. "abc" fails IsNumeric, so nothing is added.
    ''' </summary>
    Public Sub SetWhere_points_id_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' The zero test runs on a Double before the Decimal conversion, so "0", "0.00" and
            ' "-0" all leave the query unchanged. A numeric string outside Decimal's range, such
            ' as "1E30", passes IsNumeric and this test, but CDec then throws OverflowException.
            If CDbl(value) <> 0 Then
                ' CDec converts the original string, not the Double, so the criterion holds a
                ' typed Decimal with no binary rounding from the zero check.
                m_DataQuery.AddCriteria("points_id", CDec(value), "Decimal", DataqueryOps._Equals)
            Else
                'skip zero values on numeric search
                'if zero is needed, use custom search method
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals method, there is no zero skip here, so "0" does add a points_id
    ''' greater-than criterion. The string itself, untrimmed, is handed over instead of a CDec
    ''' result, which leaves any conversion to m_DataQuery.
    ''' </summary>
    Public Sub SetWhere_points_id_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("points_id", value, "Decimal", DataqueryOps.GreaterTHan)
        End If
    End Sub
    ''' <summary>
    ''' There is no input to validate, so every call adds a criterion. String.Empty fills the value
    ''' argument because the IsNull operator has nothing to compare against.
    ''' </summary>
    Public Sub SetWhere_points_id_IsNull()
        m_DataQuery.AddCriteria("points_id", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "cust_id criteria"
    ''' <summary>
    ''' Same checks as points_id equality. Negative numbers are not filtered: "-5" passes IsNumeric,
    ''' CDbl gives -5, which is nonzero, and the criterion carries -5D.
    ''' </summary>
    Public Sub SetWhere_cust_id_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("cust_id", CDec(value), "Decimal", DataqueryOps._Equals)
            Else
                'skip zero values on numeric search
                'if zero is needed, use custom search method
            End If
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on cust_id passes the raw string, so "2.5" reaches AddCriteria as the text
    ''' "2.5" tagged "Decimal".
    ''' </summary>
    Public Sub SetWhere_cust_id_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("cust_id", value, "Decimal", DataqueryOps.GreaterTHan)
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on cust_id on every call, whatever else has been set.
    ''' </summary>
    Public Sub SetWhere_cust_id_IsNull()
        m_DataQuery.AddCriteria("cust_id", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "pos_sale_nr criteria"
    ''' <summary>
    ''' Trailing decimals survive the conversion. "100.0" gives CDbl 100, which is nonzero, then
    ''' CDec gives 100.0D for pos_sale_nr.
    ''' </summary>
    Public Sub SetWhere_pos_sale_nr_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("pos_sale_nr", CDec(value), "Decimal", DataqueryOps._Equals)
            Else
                'skip zero values on numeric search
                'if zero is needed, use custom search method
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only null, blank and non-numeric input are rejected; zero and negatives are passed through
    ''' as text.
    ''' </summary>
    Public Sub SetWhere_pos_sale_nr_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("pos_sale_nr", value, "Decimal", DataqueryOps.GreaterTHan)
        End If
    End Sub
    Public Sub SetWhere_pos_sale_nr_IsNull()
        m_DataQuery.AddCriteria("pos_sale_nr", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "points_earned_nr criteria"
    ''' <summary>
    ''' Because zero is dropped, an Equals call with "0" adds nothing, and the search is not
    ''' narrowed on points_earned_nr at all rather than restricted to zero.
    ''' </summary>
    Public Sub SetWhere_points_earned_nr_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("points_earned_nr", CDec(value), "Decimal", DataqueryOps._Equals)
            Else
                'skip zero values on numeric search
                'if zero is needed, use custom search method
            End If
        End If
    End Sub
    ''' <summary>
    ''' A greater-than bound on points_earned_nr, given as text; "0" here is accepted.
    ''' </summary>
    Public Sub SetWhere_points_earned_nr_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("points_earned_nr", value, "Decimal", DataqueryOps.GreaterTHan)
        End If
    End Sub
    Public Sub SetWhere_points_earned_nr_IsNull()
        m_DataQuery.AddCriteria("points_earned_nr", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "creat_dt criteria"

    ''' <summary>
    ''' Date equality. IsDate guards CDate so an unparseable string is skipped instead of throwing.
    ''' AddCriteria receives no truncation flag here; SetWhere_creat_dt_DateTrunc is the variant
    ''' that sets TruncDate.
    ''' </summary>
    Public Sub SetWhere_creat_dt_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("creat_dt", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The two-argument overload forwards with TruncDateField True, so callers who omit the flag
    ''' always ask for truncation.
    ''' </summary>
    Public Sub SetWhere_creat_dt_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_creat_dt_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' There are three outcomes. Both values are dates: a Between criterion. Only the start is a
    ''' date: equality on the start. Otherwise nothing. A blank or null start skips everything even
    ''' when EndValue is a valid date. EndValue gets no blank test of its own, because
    ''' IsDate(Nothing) is False and routes to the single-date branch. No check that the start is
    ''' not after the end.
    ''' </summary>
    Public Sub SetWhere_creat_dt_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then

                ' NewQueryCriteria is used instead of AddCriteria so that Endvalue and TruncDate
                ' can be set, which AddCriteria's arguments here do not cover. This branch does
                ' not assign DataType, unlike the equality branch below.
                With m_DataQuery.NewQueryCriteria
                    .colname = "creat_dt"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With

            ElseIf IsDate(StartValue) Then
                'search for specific start value
                With m_DataQuery.NewQueryCriteria
                    ' Reached when StartValue parses but EndValue is null, blank or unparseable,
                    ' e.g. an end of "n/a". The range then collapses to equality on the start,
                    ' still honouring TruncDateField.
                    .colname = "creat_dt"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    ' DataType is assigned explicitly on this path.
                    .DataType = "DateTime"
                End With

            Else
                'error in start value, skip search altogether
            End If
        End If
    End Sub

    ''' <summary>
    ''' Produces the same criterion as SetWhere_creat_dt_Range(value, Nothing): IsDate(Nothing) is
    ''' False, so that call takes the single-date branch with the default TruncDate True and
    ''' DataType "DateTime".
    ''' </summary>
    Public Sub SetWhere_creat_dt_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "creat_dt"
                    .value = CDate(value)
                    .op = DataqueryOps._Equals
                    .TruncDate = True
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' The parameter is a Date, not a String, so there is no parse or blank check. A Date cannot be
    ''' null, and an unset Date arrives as Date.MinValue and is still added. No TruncDate is set.
    ''' </summary>
    Public Sub SetWhere_creat_dt_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("creat_dt", value, "DateTime", DataqueryOps.GreaterTHan)
    End Sub

    ''' <summary>
    ''' Unconditional null test on creat_dt.
    ''' </summary>
    Public Sub SetWhere_creat_dt_IsNull()
        m_DataQuery.AddCriteria("creat_dt", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "creat_by criteria"

    ''' <summary>
    ''' Exact text match with no trailing flag. The blank test trims, but the untrimmed value is
    ''' sent, so " A1 " is searched with its spaces.
    ''' </summary>
    Public Sub SetWhere_creat_by_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the fifth AddCriteria
    ''' argument; plain Equals is the only text variant that omits it.
    ''' </summary>
    Public Sub SetWhere_creat_by_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_creat_by_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_creat_by_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same _Equals operator as SetWhere_creat_by_Equals. Only the trailing True differs,
    ''' which the code's own comment on the "ENC" option describes as not case sensitive.
    ''' </summary>
    Public Sub SetWhere_creat_by_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Single entry point choosing the operator from a code: "C", "E", "SW", "EW" or "ENC". A blank
    ''' value adds nothing whatever the option. An unrecognised option such as "X" falls to Case
    ''' Else and also adds nothing.
    ''' </summary>
    Public Sub SetWhere_creat_by(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' Select Case runs only the first Case that matches. An empty QueryOption therefore
            ' gets the "E" call without the True flag. Under VB string comparison Nothing equals
            ' "", so a null QueryOption lands there too.
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps.Contains, True)
                Case "E", String.Empty  'E-exact match, blank - default to this option
                    m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty  'ENC-exact match, Not case sensitive
                    m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps._Equals, True)

                Case Else
                    'invalid query option, do nothing
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test on creat_by.
    ''' </summary>
    Public Sub SetWhere_creat_by_IsNull()
        m_DataQuery.AddCriteria("creat_by", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "mod_dt criteria"

    ''' <summary>
    ''' IsDate and CDate both follow the current culture's date format, so the same string can be
    ''' accepted on one machine and rejected, or read as a different date, on another.
    ''' </summary>
    Public Sub SetWhere_mod_dt_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("mod_dt", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Defaults TruncDateField to True, as the creat_dt overload does.
    ''' </summary>
    Public Sub SetWhere_mod_dt_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_mod_dt_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Works like the creat_dt range. A blank StartValue with a valid EndValue adds nothing,
    ''' because the end is never used on its own.
    ''' </summary>
    Public Sub SetWhere_mod_dt_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then

                ' Between criterion. Endvalue is only ever set on this path.
                With m_DataQuery.NewQueryCriteria
                    .colname = "mod_dt"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With

            ElseIf IsDate(StartValue) Then
                'search for specific start value
                With m_DataQuery.NewQueryCriteria
                    ' Single-date fallback when EndValue does not parse.
                    .colname = "mod_dt"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With

            Else
                'error in start value, skip search altogether
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality on mod_dt with TruncDate forced True, regardless of any flag.
    ''' </summary>
    Public Sub SetWhere_mod_dt_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "mod_dt"
                    .value = CDate(value)
                    .op = DataqueryOps._Equals
                    .TruncDate = True
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date directly, with no validation, and adds a strict greater-than bound without
    ''' truncation.
    ''' </summary>
    Public Sub SetWhere_mod_dt_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("mod_dt", value, "DateTime", DataqueryOps.GreaterTHan)
    End Sub

    Public Sub SetWhere_mod_dt_IsNull()
        m_DataQuery.AddCriteria("mod_dt", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "mod_by criteria"

    ''' <summary>
    ''' Exact, flagless match on mod_by. The value is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_mod_by_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains variant; passes True like the other partial-match methods.
    ''' </summary>
    Public Sub SetWhere_mod_by_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_mod_by_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_mod_by_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EqualsNoCase differs from SetWhere_mod_by_Equals only by the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_mod_by_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Same dispatch as SetWhere_creat_by. For example, ("A", "SW") adds a StartsWith criterion
    ''' with True, and ("A", "") adds a flagless _Equals.
    ''' </summary>
    Public Sub SetWhere_mod_by(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps.Contains, True)
                Case "E", String.Empty  'E-exact match, blank - default to this option
                    m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty  'ENC-exact match, Not case sensitive
                    m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps._Equals, True)

                Case Else
                    'invalid query option, do nothing
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test on mod_by.
    ''' </summary>
    Public Sub SetWhere_mod_by_IsNull()
        m_DataQuery.AddCriteria("mod_by", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "activ_yn criteria"

    ''' <summary>
    ''' Any non-blank string is accepted; the value is not limited to particular letters or lengths
    ''' before reaching AddCriteria.
    ''' </summary>
    Public Sub SetWhere_activ_yn_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_activ_yn_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_activ_yn_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_activ_yn_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_activ_yn_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Dispatch over the activ_yn variants. Option codes must match the Case strings exactly as
    ''' written, or nothing is added.
    ''' </summary>
    Public Sub SetWhere_activ_yn(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps.Contains, True)
                Case "E", String.Empty  'E-exact match, blank - default to this option
                    m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty  'ENC-exact match, Not case sensitive
                    m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps._Equals, True)

                Case Else
                    'invalid query option, do nothing
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Null test on activ_yn, added on every call.
    ''' </summary>
    Public Sub SetWhere_activ_yn_IsNull()
        m_DataQuery.AddCriteria("activ_yn", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "sale_amnt_nr criteria"
    ''' <summary>
    ''' For example, "19.99": CDbl gives 19.99, which is nonzero, and CDec on the string gives
    ''' exactly 19.99D. The Double is used only for the zero test.
    ''' </summary>
    Public Sub SetWhere_sale_amnt_nr_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("sale_amnt_nr", CDec(value), "Decimal", DataqueryOps._Equals)
            Else
                'skip zero values on numeric search
                'if zero is needed, use custom search method
            End If
        End If
    End Sub
    ''' <summary>
    ''' "-1" is accepted and sent as the text "-1". Unlike the Equals method, there is no zero skip
    ''' here.
    ''' </summary>
    Public Sub SetWhere_sale_amnt_nr_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("sale_amnt_nr", value, "Decimal", DataqueryOps.GreaterTHan)
        End If
    End Sub
    ''' <summary>
    ''' Null test on sale_amnt_nr, added on every call.
    ''' </summary>
    Public Sub SetWhere_sale_amnt_nr_IsNull()
        m_DataQuery.AddCriteria("sale_amnt_nr", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "expiration_dt criteria"

    ''' <summary>
    ''' Date equality with no truncation flag on expiration_dt. Unparseable text is skipped.
    ''' </summary>
    Public Sub SetWhere_expiration_dt_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("expiration_dt", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Two-argument form; truncation defaults to True.
    ''' </summary>
    Public Sub SetWhere_expiration_dt_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_expiration_dt_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Passing TruncDateField False sets TruncDate False on whichever criterion is built, Between
    ''' or single-date.
    ''' </summary>
    Public Sub SetWhere_expiration_dt_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then

                ' Between on expiration_dt from two parseable strings; the order of start and end
                ' is not checked.
                With m_DataQuery.NewQueryCriteria
                    .colname = "expiration_dt"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With

            ElseIf IsDate(StartValue) Then
                'search for specific start value
                With m_DataQuery.NewQueryCriteria
                    ' Single-date fallback on expiration_dt when EndValue does not parse.
                    .colname = "expiration_dt"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With

            Else
                'error in start value, skip search altogether
            End If
        End If
    End Sub

    ''' <summary>
    ''' Truncated equality on expiration_dt; TruncDate is always True here.
    ''' </summary>
    Public Sub SetWhere_expiration_dt_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "expiration_dt"
                    .value = CDate(value)
                    .op = DataqueryOps._Equals
                    .TruncDate = True
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Strict greater-than on expiration_dt from a Date, with no checks.
    ''' </summary>
    Public Sub SetWhere_expiration_dt_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("expiration_dt", value, "DateTime", DataqueryOps.GreaterTHan)
    End Sub

    ''' <summary>
    ''' Null test on expiration_dt, added on every call.
    ''' </summary>
    Public Sub SetWhere_expiration_dt_IsNull()
        m_DataQuery.AddCriteria("expiration_dt", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "sale_dt criteria"

    ''' <summary>
    ''' Date equality on sale_dt, guarded by IsDate so CDate cannot throw on bad text.
    ''' </summary>
    Public Sub SetWhere_sale_dt_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("sale_dt", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Defaults to truncation, like the other date range overloads.
    ''' </summary>
    Public Sub SetWhere_sale_dt_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_sale_dt_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same three-way logic as the other range methods, applied to sale_dt.
    ''' </summary>
    Public Sub SetWhere_sale_dt_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then

                ' Between on sale_dt, with Endvalue set and DataType left unassigned.
                With m_DataQuery.NewQueryCriteria
                    .colname = "sale_dt"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With

            ElseIf IsDate(StartValue) Then
                'search for specific start value
                With m_DataQuery.NewQueryCriteria
                    ' Single-date fallback on sale_dt.
                    .colname = "sale_dt"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With

            Else
                'error in start value, skip search altogether
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equivalent to SetWhere_sale_dt_Range(value, Nothing).
    ''' </summary>
    Public Sub SetWhere_sale_dt_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "sale_dt"
                    .value = CDate(value)
                    .op = DataqueryOps._Equals
                    .TruncDate = True
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on sale_dt with no truncation.
    ''' </summary>
    Public Sub SetWhere_sale_dt_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("sale_dt", value, "DateTime", DataqueryOps.GreaterTHan)
    End Sub

    ''' <summary>
    ''' Null test on sale_dt, added on every call.
    ''' </summary>
    Public Sub SetWhere_sale_dt_IsNull()
        m_DataQuery.AddCriteria("sale_dt", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "reward_id criteria"
    ''' <summary>
    ''' Numeric equality on reward_id with zero skipped. "0.0" leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_reward_id_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("reward_id", CDec(value), "Decimal", DataqueryOps._Equals)
            Else
                'skip zero values on numeric search
                'if zero is needed, use custom search method
            End If
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on reward_id; the value is passed as the caller's string.
    ''' </summary>
    Public Sub SetWhere_reward_id_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("reward_id", value, "Decimal", DataqueryOps.GreaterTHan)
        End If
    End Sub
    ''' <summary>
    ''' Null test on reward_id, added on every call.
    ''' </summary>
    Public Sub SetWhere_reward_id_IsNull()
        m_DataQuery.AddCriteria("reward_id", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "bonus_cd criteria"

    ''' <summary>
    ''' Flagless exact match on bonus_cd. Whitespace around the value is kept.
    ''' </summary>
    Public Sub SetWhere_bonus_cd_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("bonus_cd", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on bonus_cd with the True flag.
    ''' </summary>
    Public Sub SetWhere_bonus_cd_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("bonus_cd", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_bonus_cd_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("bonus_cd", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_bonus_cd_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("bonus_cd", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same operator as the Equals method, plus True.
    ''' </summary>
    Public Sub SetWhere_bonus_cd_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("bonus_cd", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Dispatch for bonus_cd. A blank value returns before the option is even examined.
    ''' </summary>
    Public Sub SetWhere_bonus_cd(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("bonus_cd", value, "String", DataqueryOps.Contains, True)
                Case "E", String.Empty  'E-exact match, blank - default to this option
                    m_DataQuery.AddCriteria("bonus_cd", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("bonus_cd", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("bonus_cd", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty  'ENC-exact match, Not case sensitive
                    m_DataQuery.AddCriteria("bonus_cd", value, "String", DataqueryOps._Equals, True)

                Case Else
                    'invalid query option, do nothing
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Null test on bonus_cd, added on every call.
    ''' </summary>
    Public Sub SetWhere_bonus_cd_IsNull()
        m_DataQuery.AddCriteria("bonus_cd", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "reg_nr criteria"
    ''' <summary>
    ''' Numeric equality on reg_nr. Null, blank, non-numeric and zero input are all ignored.
    ''' </summary>
    Public Sub SetWhere_reg_nr_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("reg_nr", CDec(value), "Decimal", DataqueryOps._Equals)
            Else
                'skip zero values on numeric search
                'if zero is needed, use custom search method
            End If
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on reg_nr, passing the string unchanged.
    ''' </summary>
    Public Sub SetWhere_reg_nr_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("reg_nr", value, "Decimal", DataqueryOps.GreaterTHan)
        End If
    End Sub
    ''' <summary>
    ''' Null test on reg_nr, added on every call.
    ''' </summary>
    Public Sub SetWhere_reg_nr_IsNull()
        m_DataQuery.AddCriteria("reg_nr", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "post_void_yn criteria"

    ''' <summary>
    ''' Any non-blank text is matched exactly, with no restriction on its content.
    ''' </summary>
    Public Sub SetWhere_post_void_yn_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("post_void_yn", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_post_void_yn_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("post_void_yn", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_post_void_yn_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("post_void_yn", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_post_void_yn_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("post_void_yn", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Only the True argument separates this from SetWhere_post_void_yn_Equals.
    ''' </summary>
    Public Sub SetWhere_post_void_yn_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("post_void_yn", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Dispatch for post_void_yn. Unknown options are ignored silently, so a typo in the code
    ''' produces an unfiltered column rather than an error.
    ''' </summary>
    Public Sub SetWhere_post_void_yn(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("post_void_yn", value, "String", DataqueryOps.Contains, True)
                Case "E", String.Empty  'E-exact match, blank - default to this option
                    m_DataQuery.AddCriteria("post_void_yn", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("post_void_yn", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("post_void_yn", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty  'ENC-exact match, Not case sensitive
                    m_DataQuery.AddCriteria("post_void_yn", value, "String", DataqueryOps._Equals, True)

                Case Else
                    'invalid query option, do nothing
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Null test on post_void_yn, added on every call.
    ''' </summary>
    Public Sub SetWhere_post_void_yn_IsNull()
        m_DataQuery.AddCriteria("post_void_yn", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "notes_tx criteria"

    ''' <summary>
    ''' Exact, flagless match on notes_tx; the whole text must match.
    ''' </summary>
    Public Sub SetWhere_notes_tx_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("notes_tx", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on notes_tx, the usual way to search free text, with the True flag.
    ''' </summary>
    Public Sub SetWhere_notes_tx_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("notes_tx", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_notes_tx_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("notes_tx", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_notes_tx_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("notes_tx", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_notes_tx_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("notes_tx", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Dispatch for notes_tx, mapping the same five codes to the same operators and flags as the
    ''' other text columns.
    ''' </summary>
    Public Sub SetWhere_notes_tx(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("notes_tx", value, "String", DataqueryOps.Contains, True)
                Case "E", String.Empty  'E-exact match, blank - default to this option
                    m_DataQuery.AddCriteria("notes_tx", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("notes_tx", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("notes_tx", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty  'ENC-exact match, Not case sensitive
                    m_DataQuery.AddCriteria("notes_tx", value, "String", DataqueryOps._Equals, True)

                Case Else
                    'invalid query option, do nothing
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Null test on notes_tx, added on every call.
    ''' </summary>
    Public Sub SetWhere_notes_tx_IsNull()
        m_DataQuery.AddCriteria("notes_tx", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "card_no_tx criteria"

    ''' <summary>
    ''' Exact match on card_no_tx. The value is kept as text, so it gets no numeric validation or
    ''' zero skip.
    ''' </summary>
    Public Sub SetWhere_card_no_tx_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("card_no_tx", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_card_no_tx_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("card_no_tx", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_card_no_tx_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("card_no_tx", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on card_no_tx with the True flag.
    ''' </summary>
    Public Sub SetWhere_card_no_tx_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("card_no_tx", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_card_no_tx_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("card_no_tx", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Dispatch for card_no_tx. For example, ("1234", "EW") adds an EndsWith criterion with True.
    ''' </summary>
    Public Sub SetWhere_card_no_tx(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("card_no_tx", value, "String", DataqueryOps.Contains, True)
                Case "E", String.Empty  'E-exact match, blank - default to this option
                    m_DataQuery.AddCriteria("card_no_tx", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("card_no_tx", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("card_no_tx", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty  'ENC-exact match, Not case sensitive
                    m_DataQuery.AddCriteria("card_no_tx", value, "String", DataqueryOps._Equals, True)

                Case Else
                    'invalid query option, do nothing
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Null test on card_no_tx, added on every call.
    ''' </summary>
    Public Sub SetWhere_card_no_tx_IsNull()
        m_DataQuery.AddCriteria("card_no_tx", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "balance_nr criteria"
    ''' <summary>
    ''' Because zero is dropped, an Equals call with "0" cannot select rows whose balance_nr is
    ''' zero. SetWhere_balance_nr_GreaterThan accepts "0" as a bound.
    ''' </summary>
    Public Sub SetWhere_balance_nr_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("balance_nr", CDec(value), "Decimal", DataqueryOps._Equals)
            Else
                'skip zero values on numeric search
                'if zero is needed, use custom search method
            End If
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on balance_nr, passing the caller's string.
    ''' </summary>
    Public Sub SetWhere_balance_nr_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("balance_nr", value, "Decimal", DataqueryOps.GreaterTHan)
        End If
    End Sub
    ''' <summary>
    ''' Null test on balance_nr, added on every call.
    ''' </summary>
    Public Sub SetWhere_balance_nr_IsNull()
        m_DataQuery.AddCriteria("balance_nr", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "points_earning_period_id criteria"
    ''' <summary>
    ''' Numeric equality on points_earning_period_id, with the same null, blank, non-numeric and
    ''' zero filtering and the same CDec overflow on out-of-range numbers.
    ''' </summary>
    Public Sub SetWhere_points_earning_period_id_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("points_earning_period_id", CDec(value), "Decimal", DataqueryOps._Equals)
            Else
                'skip zero values on numeric search
                'if zero is needed, use custom search method
            End If
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on points_earning_period_id; zero and negatives are passed through.
    ''' </summary>
    Public Sub SetWhere_points_earning_period_id_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("points_earning_period_id", value, "Decimal", DataqueryOps.GreaterTHan)
        End If
    End Sub
    ''' <summary>
    ''' Null test on points_earning_period_id, the last column this class covers.
    ''' </summary>
    Public Sub SetWhere_points_earning_period_id_IsNull()
        m_DataQuery.AddCriteria("points_earning_period_id", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region

End Class
