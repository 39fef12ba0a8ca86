' GalriVik.BaseQueryHelper
Public Class V_PunchDatesQueryHelper

    Inherits GalriVik.BaseQueryHelper
#Region " Public-Filter Methods "

    ' number Column - Punch_ID
    Public Sub SetWhere_Punch_ID_Equals(ByVal value As String)
        ' A null, empty or whitespace-only value adds no criterion, so callers can pass an
        ' untouched form field and get no filter. Trim is used only for this test.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Zero counts as "no filter". For example, "0" or "0.00" gives CDbl 0 and nothing is
            ' added, while "42" passes and CDec turns it into the Decimal 42, sent with the type
            ' name "Decimal". Non-numeric text such as "abc" fails IsNumeric before any
            ' conversion, so it cannot throw here.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Punch_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals method, there is no zero check, so "0" adds a "greater than 0" criterion.
    ''' The value is passed on as the string the caller gave, not converted, together with the type
    ''' name "Decimal".
    ''' </summary>
    Public Sub SetWhere_Punch_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Punch_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' There is no input and no guard, so every call adds an Isnull criterion for Punch_ID,
    ''' whatever other criteria already exist.
    ''' </summary>
    Public Sub SetWhere_Punch_ID_IsNull()

        m_DataQuery.AddCriteria("Punch_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.Isnull)

    End Sub
    ' datetime Column - Punch_DT
    Public Sub SetWhere_Punch_DT_Equals(ByVal value As String)
        ' The same null, empty and whitespace guard as the numeric filters. Text that IsDate
        ' rejects, such as "soon", is then dropped without error.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                ' CDate parses with the current culture, so the same text can give a different
                ' Date on machines with different regional settings. The Date value, not the text,
                ' is what reaches AddCriteria.
                m_DataQuery.AddCriteria("Punch_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The two-argument overload forwards to the three-argument one with TruncDateField set to
    ''' True, so callers who omit the flag always get the truncating form.
    ''' </summary>
    Public Sub SetWhere_Punch_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Punch_DT_Range(StartValue, EndValue, True)
    End Sub
    Public Sub SetWhere_Punch_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue is checked for null or blank. A blank start adds nothing even when
        ' EndValue is a valid date, so an open-ended "up to" range cannot be built through this
        ' method.
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' IsDate returns False for a null or unparsable EndValue. That sends the call to the
            ' single-date branch below instead of failing.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' The criterion comes from m_DataQuery.NewQueryCriteria and is filled in field by
                ' field. No AddCriteria call is made on this path, so anything else about the
                ' criterion is left to what NewQueryCriteria returns.
                Dim thisQryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                thisQryCriteria.colname = "Punch_DT"
                thisQryCriteria.value = CDate(StartValue)
                thisQryCriteria.Endvalue = CDate(EndValue)
                ' Between uses value as the lower bound and Endvalue as the upper bound, exactly
                ' as given. Nothing here swaps them when the start is later than the end.
                thisQryCriteria.op = GalriVik.DataqueryOps.Between
                thisQryCriteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim thisQryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                thisQryCriteria.colname = "Punch_DT"
                thisQryCriteria.value = CDate(StartValue)
                thisQryCriteria.op = GalriVik.DataqueryOps._Equals
                thisQryCriteria.TruncDate = TruncDateField
                ' DataType is set explicitly to "DateTime" on this path because the criterion is
                ' filled field by field instead of through AddCriteria.
                thisQryCriteria.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' This behaves the same as the start-only branch of the range method, except that TruncDate is
    ''' forced to True whatever the caller wants. It suits matching a whole calendar day rather than
    ''' an exact moment.
    ''' </summary>
    Public Sub SetWhere_Punch_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                Dim thisQryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria

                thisQryCriteria.colname = "Punch_DT"
                thisQryCriteria.value = CDate(value)
                thisQryCriteria.op = GalriVik.DataqueryOps._Equals
                thisQryCriteria.TruncDate = True
                thisQryCriteria.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' The parameter is already a Date, so there is no parsing and no guard: every call adds a
    ''' criterion, including one built from an uninitialised Date variable.
    ''' </summary>
    Public Sub SetWhere_Punch_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Punch_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' This mirrors GreaterThan. Calling both builds a two-sided window from two separate criteria
    ''' rather than a single Between criterion.
    ''' </summary>
    Public Sub SetWhere_Punch_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Punch_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Punch_DT_IsNull()

        ' Like the other IsNull filters, this adds its criterion unconditionally. String.Empty is
        ' passed in the value position.
        m_DataQuery.AddCriteria("Punch_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.Isnull)

    End Sub
    ' string Column - Ref_Punch_CD
    Public Sub SetWhere_Ref_Punch_CD_Equals(ByVal value As String)
        ' Only the emptiness test trims. The value itself goes through untrimmed, so " ab " is
        ' compared with its spaces.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Ref_Punch_CD_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Contains, StartsWith, EndsWith and EqualsNoCase all pass an extra True to
            ' AddCriteria, which the plain Equals filter does not.
            m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Punch_CD_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Punch_CD_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Punch_CD_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' This is identical to SetWhere_Ref_Punch_CD_Equals except for the trailing True
            ' argument. That argument alone separates the two kinds of equality.
            m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' This dispatches one value to one of the string operators by a short code. A code that
    ''' matches no branch, such as "X", adds nothing and raises no error.
    ''' </summary>
    Public Sub SetWhere_Ref_Punch_CD(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then       ' 'C' contains will use the wildcard character '*' or '?' to determine type of where clause
                m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then      ' 'E' means equals with no wildcard passed
                m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then   ' 'SW' starts with no wildcard passed
                m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then   ' 'EW' ends with no wildcard passed
                m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   ' 'ENC equals no case
                m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Ref_Punch_CD_IsNull()

        ' This adds the Isnull test for Ref_Punch_CD with no guard.
        m_DataQuery.AddCriteria("Ref_Punch_CD", String.Empty, "String", GalriVik.DataqueryOps.Isnull)

    End Sub
    ' number Column - UserID
    Public Sub SetWhere_UserID_Equals(ByVal value As String)
        ' The same guard as for Punch_ID. A negative value such as "-5" is kept, because only an
        ' exact zero is filtered out.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Because of the zero rule, a row with UserID 0 cannot be selected through this
            ' method. "0", "-0" and "0.0" all convert to 0 and add nothing.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("UserID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Any numeric text passes, including negatives. For example, "-1" adds "UserID greater than
    ''' -1", and the string is forwarded as received.
    ''' </summary>
    Public Sub SetWhere_UserID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("UserID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    Public Sub SetWhere_UserID_IsNull()

        ' This adds the Isnull test for UserID on every call.
        m_DataQuery.AddCriteria("UserID", String.Empty, "Decimal", GalriVik.DataqueryOps.Isnull)

    End Sub
    ' string Column - Creat_BY
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        ' The string filters for Creat_BY follow the same pattern: a blank or null value is
        ' skipped, and anything else is forwarded untrimmed.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The value goes to AddCriteria unchanged. Any wildcard handling for Contains happens
            ' inside the query class, not here.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' For example, ("Ad", "SW") adds a StartsWith criterion, ("Ad", "E") adds a plain equality and
    ''' ("Ad", "sw") matches none of the branches, so nothing is added.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then       ' 'C' contains will use the wildcard character '*' or '?' to determine type of where clause
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then      ' 'E' means equals with no wildcard passed
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then   ' 'SW' starts with no wildcard passed
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then   ' 'EW' ends with no wildcard passed
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   ' 'ENC equals no case
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Every call adds an Isnull criterion for Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()

        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.Isnull)

    End Sub
    ' datetime Column - Creat_DT
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' This equality path goes through AddCriteria and sets no TruncDate, unlike the DateTrunc
        ' method for the same column.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' TruncDateField defaults to True here, as it does for every date column.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' Both bounds must parse for a Between criterion. With a parsable start and a null
            ' end, the branch below produces an equality test instead.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim thisQryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                thisQryCriteria.colname = "Creat_DT"
                thisQryCriteria.value = CDate(StartValue)
                thisQryCriteria.Endvalue = CDate(EndValue)
                thisQryCriteria.op = GalriVik.DataqueryOps.Between
                thisQryCriteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim thisQryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                thisQryCriteria.colname = "Creat_DT"
                thisQryCriteria.value = CDate(StartValue)
                thisQryCriteria.op = GalriVik.DataqueryOps._Equals
                thisQryCriteria.TruncDate = TruncDateField
                thisQryCriteria.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Whatever time of day the input carries, TruncDate is set to True on this criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                Dim thisQryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria

                thisQryCriteria.colname = "Creat_DT"
                thisQryCriteria.value = CDate(value)
                thisQryCriteria.op = GalriVik.DataqueryOps._Equals
                thisQryCriteria.TruncDate = True
                thisQryCriteria.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' This adds an unconditional "after" bound on Creat_DT from an already-typed Date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' This adds an unconditional "before" bound on Creat_DT. Use it together with GreaterThan for
    ''' a strict window.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNull()

        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.Isnull)

    End Sub
    ' string Column - Mod_BY
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        ' The Mod_BY string filters share the guard: whitespace-only input such as "   " adds
        ' nothing.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' This dispatches Mod_BY on the option code. Only the exact codes "C", "E", "SW", "EW" and
    ''' "ENC", or an empty or null code, produce a criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then       ' 'C' contains will use the wildcard character '*' or '?' to determine type of where clause
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then      ' 'E' means equals with no wildcard passed
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then   ' 'SW' starts with no wildcard passed
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then   ' 'EW' ends with no wildcard passed
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   ' 'ENC equals no case
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_IsNull()

        ' This adds an Isnull criterion for Mod_BY with no input check.
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.Isnull)

    End Sub
    ' datetime Column - Mod_DT
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        ' If IsDate rejects the text, the filter is silently dropped rather than raising an error
        ' to the caller.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' The Mod_DT range builds its criterion the same way as the other date ranges: Between when
    ''' both strings parse, equality on the start when only the start parses.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim thisQryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                thisQryCriteria.colname = "Mod_DT"
                thisQryCriteria.value = CDate(StartValue)
                thisQryCriteria.Endvalue = CDate(EndValue)
                thisQryCriteria.op = GalriVik.DataqueryOps.Between
                thisQryCriteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim thisQryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                thisQryCriteria.colname = "Mod_DT"
                thisQryCriteria.value = CDate(StartValue)
                thisQryCriteria.op = GalriVik.DataqueryOps._Equals
                thisQryCriteria.TruncDate = TruncDateField
                thisQryCriteria.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' This is a whole-day match on Mod_DT: the same as the start-only range, with TruncDate fixed
    ''' at True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                Dim thisQryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria

                thisQryCriteria.colname = "Mod_DT"
                thisQryCriteria.value = CDate(value)
                thisQryCriteria.op = GalriVik.DataqueryOps._Equals
                thisQryCriteria.TruncDate = True
                thisQryCriteria.DataType = "DateTime"
            End If
        End If
    End Sub
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNull()

        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.Isnull)

    End Sub
    ' datetime Column - Mod_Client_DT
    Public Sub SetWhere_Mod_Client_DT_Equals(ByVal value As String)
        ' The Mod_Client_DT filters mirror the other date columns. This one checks the value only,
        ' not its kind or time zone, before CDate converts it.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Mod_Client_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    Public Sub SetWhere_Mod_Client_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_Client_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' This overload lets the caller turn off truncation. For example, passing False keeps the time
    ''' parts of both bounds as parsed, while the two-argument form passes True.
    ''' </summary>
    Public Sub SetWhere_Mod_Client_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim thisQryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                thisQryCriteria.colname = "Mod_Client_DT"
                thisQryCriteria.value = CDate(StartValue)
                thisQryCriteria.Endvalue = CDate(EndValue)
                thisQryCriteria.op = GalriVik.DataqueryOps.Between
                thisQryCriteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim thisQryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                thisQryCriteria.colname = "Mod_Client_DT"
                thisQryCriteria.value = CDate(StartValue)
                thisQryCriteria.op = GalriVik.DataqueryOps._Equals
                thisQryCriteria.TruncDate = TruncDateField
                thisQryCriteria.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' TruncDate is forced to True for Mod_Client_DT here, independent of any flag.
    ''' </summary>
    Public Sub SetWhere_Mod_Client_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                Dim thisQryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria

                thisQryCriteria.colname = "Mod_Client_DT"
                thisQryCriteria.value = CDate(value)
                thisQryCriteria.op = GalriVik.DataqueryOps._Equals
                thisQryCriteria.TruncDate = True
                thisQryCriteria.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' There is no parsing and no guard, so each call adds one "greater than" criterion on
    ''' Mod_Client_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_Client_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_Client_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Mod_Client_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_Client_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Mod_Client_DT_IsNull()

        m_DataQuery.AddCriteria("Mod_Client_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.Isnull)

    End Sub
    ' datetime Column - Mod_UTC_DT
    Public Sub SetWhere_Mod_UTC_DT_Equals(ByVal value As String)
        ' The value is parsed by CDate exactly as written, with no conversion between local time
        ' and UTC. Whatever offset the text implies is left to CDate.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Mod_UTC_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    Public Sub SetWhere_Mod_UTC_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_UTC_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' This is the range builder for Mod_UTC_DT. A blank StartValue ends it at once, whatever
    ''' EndValue holds.
    ''' </summary>
    Public Sub SetWhere_Mod_UTC_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim thisQryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                thisQryCriteria.colname = "Mod_UTC_DT"
                thisQryCriteria.value = CDate(StartValue)
                thisQryCriteria.Endvalue = CDate(EndValue)
                thisQryCriteria.op = GalriVik.DataqueryOps.Between
                thisQryCriteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim thisQryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                thisQryCriteria.colname = "Mod_UTC_DT"
                thisQryCriteria.value = CDate(StartValue)
                thisQryCriteria.op = GalriVik.DataqueryOps._Equals
                thisQryCriteria.TruncDate = TruncDateField
                thisQryCriteria.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' This is the whole-day equality on Mod_UTC_DT, with TruncDate always True.
    ''' </summary>
    Public Sub SetWhere_Mod_UTC_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                Dim thisQryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria

                thisQryCriteria.colname = "Mod_UTC_DT"
                thisQryCriteria.value = CDate(value)
                thisQryCriteria.op = GalriVik.DataqueryOps._Equals
                thisQryCriteria.TruncDate = True
                thisQryCriteria.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' This takes a typed Date and adds the criterion unconditionally. Any time-zone handling of
    ''' the Date is the caller's responsibility.
    ''' </summary>
    Public Sub SetWhere_Mod_UTC_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_UTC_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Mod_UTC_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_UTC_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Mod_UTC_DT_IsNull()

        m_DataQuery.AddCriteria("Mod_UTC_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.Isnull)

    End Sub
    ' string Column - Name_TX
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        ' The Name_TX filters forward the caller's text unchanged. The trim is used only to decide
        ' whether to add a criterion.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The Name_TX dispatcher uses the same option codes as the other string columns. A null value
    ''' exits before QueryOption is examined.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then       ' 'C' contains will use the wildcard character '*' or '?' to determine type of where clause
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then      ' 'E' means equals with no wildcard passed
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then   ' 'SW' starts with no wildcard passed
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then   ' 'EW' ends with no wildcard passed
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   ' 'ENC equals no case
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Every call adds an Isnull criterion on Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()

        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.Isnull)

    End Sub
    ' string Column - Activ_YN
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        ' Activ_YN is handled as free text. Nothing here limits the value to particular letters,
        ' so any non-blank string is accepted.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' For example, with value "Y" and option "ENC", an equality criterion with the trailing True
    ''' is added, while option "E" gives the same test without that flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then       ' 'C' contains will use the wildcard character '*' or '?' to determine type of where clause
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then      ' 'E' means equals with no wildcard passed
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then   ' 'SW' starts with no wildcard passed
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then   ' 'EW' ends with no wildcard passed
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   ' 'ENC equals no case
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_IsNull()

        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.Isnull)

    End Sub
    ' string Column - Client_TX
    Public Sub SetWhere_Client_TX_Equals(ByVal value As String)
        ' The Client_TX filters follow the same guard-then-forward pattern as every string column
        ' in this class.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Client_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Client_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Client_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Client_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Client_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Client_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Client_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Client_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Client_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' An unrecognised option for Client_TX adds nothing, which leaves the query unfiltered on this
    ''' column rather than failing.
    ''' </summary>
    Public Sub SetWhere_Client_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then       ' 'C' contains will use the wildcard character '*' or '?' to determine type of where clause
                m_DataQuery.AddCriteria("Client_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then      ' 'E' means equals with no wildcard passed
                m_DataQuery.AddCriteria("Client_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then   ' 'SW' starts with no wildcard passed
                m_DataQuery.AddCriteria("Client_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then   ' 'EW' ends with no wildcard passed
                m_DataQuery.AddCriteria("Client_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   ' 'ENC equals no case
                m_DataQuery.AddCriteria("Client_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Client_TX_IsNull()

        m_DataQuery.AddCriteria("Client_TX", String.Empty, "String", GalriVik.DataqueryOps.Isnull)

    End Sub
    ' string Column - Client_Address_TX
    Public Sub SetWhere_Client_Address_TX_Equals(ByVal value As String)
        ' The Client_Address_TX value is passed untrimmed, so leading or trailing spaces take part
        ' in the comparison.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Client_Address_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Client_Address_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Client_Address_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Client_Address_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Client_Address_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Client_Address_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Client_Address_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Client_Address_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Client_Address_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' This dispatcher for Client_Address_TX uses the same branch order as the others, so an empty
    ''' option resolves to plain equality.
    ''' </summary>
    Public Sub SetWhere_Client_Address_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then       ' 'C' contains will use the wildcard character '*' or '?' to determine type of where clause
                m_DataQuery.AddCriteria("Client_Address_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then      ' 'E' means equals with no wildcard passed
                m_DataQuery.AddCriteria("Client_Address_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then   ' 'SW' starts with no wildcard passed
                m_DataQuery.AddCriteria("Client_Address_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then   ' 'EW' ends with no wildcard passed
                m_DataQuery.AddCriteria("Client_Address_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   ' 'ENC equals no case
                m_DataQuery.AddCriteria("Client_Address_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Client_Address_TX_IsNull()

        m_DataQuery.AddCriteria("Client_Address_TX", String.Empty, "String", GalriVik.DataqueryOps.Isnull)

    End Sub
    ' number Column - time_period_id
    Public Sub SetWhere_time_period_id_Equals(ByVal value As String)
        ' As with the other numeric columns, time_period_id 0 is treated as "no filter". Any other
        ' numeric text is converted by CDec before being added.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("time_period_id", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The string is forwarded as given, for example "3" rather than the Decimal 3, alongside the
    ''' type name "Decimal".
    ''' </summary>
    Public Sub SetWhere_time_period_id_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("time_period_id", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    Public Sub SetWhere_time_period_id_IsNull()

        ' This adds an Isnull test on time_period_id with no guard.
        m_DataQuery.AddCriteria("time_period_id", String.Empty, "Decimal", GalriVik.DataqueryOps.Isnull)

    End Sub
    ' datetime Column - Time_Period_End_DT
    Public Sub SetWhere_Time_Period_End_DT_Equals(ByVal value As String)
        ' This is an exact equality on Time_Period_End_DT through AddCriteria. For whole-day
        ' matching, the DateTrunc method sets TruncDate instead.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Time_Period_End_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    Public Sub SetWhere_Time_Period_End_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Time_Period_End_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Both bounds apply to the same column, Time_Period_End_DT. A window on the period start has
    ''' to be built with the Time_Period_Start_DT methods.
    ''' </summary>
    Public Sub SetWhere_Time_Period_End_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim thisQryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                thisQryCriteria.colname = "Time_Period_End_DT"
                thisQryCriteria.value = CDate(StartValue)
                thisQryCriteria.Endvalue = CDate(EndValue)
                thisQryCriteria.op = GalriVik.DataqueryOps.Between
                thisQryCriteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim thisQryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                thisQryCriteria.colname = "Time_Period_End_DT"
                thisQryCriteria.value = CDate(StartValue)
                thisQryCriteria.op = GalriVik.DataqueryOps._Equals
                thisQryCriteria.TruncDate = TruncDateField
                thisQryCriteria.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' This forces TruncDate to True for Time_Period_End_DT.
    ''' </summary>
    Public Sub SetWhere_Time_Period_End_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                Dim thisQryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria

                thisQryCriteria.colname = "Time_Period_End_DT"
                thisQryCriteria.value = CDate(value)
                thisQryCriteria.op = GalriVik.DataqueryOps._Equals
                thisQryCriteria.TruncDate = True
                thisQryCriteria.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' This is an unconditional typed-Date lower bound on Time_Period_End_DT.
    ''' </summary>
    Public Sub SetWhere_Time_Period_End_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Time_Period_End_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Time_Period_End_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Time_Period_End_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Time_Period_End_DT_IsNull()

        m_DataQuery.AddCriteria("Time_Period_End_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.Isnull)

    End Sub
    ' datetime Column - Time_Period_Start_DT
    Public Sub SetWhere_Time_Period_Start_DT_Equals(ByVal value As String)
        ' Unparsable text is ignored for Time_Period_Start_DT exactly as it is for the other date
        ' columns.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Time_Period_Start_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    Public Sub SetWhere_Time_Period_Start_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Time_Period_Start_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' With TruncDateField False, Between compares the full parsed start and end values. With True,
    ''' the truncation flag travels on the criterion for the query class to apply.
    ''' </summary>
    Public Sub SetWhere_Time_Period_Start_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim thisQryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                thisQryCriteria.colname = "Time_Period_Start_DT"
                thisQryCriteria.value = CDate(StartValue)
                thisQryCriteria.Endvalue = CDate(EndValue)
                thisQryCriteria.op = GalriVik.DataqueryOps.Between
                thisQryCriteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim thisQryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                thisQryCriteria.colname = "Time_Period_Start_DT"
                thisQryCriteria.value = CDate(StartValue)
                thisQryCriteria.op = GalriVik.DataqueryOps._Equals
                thisQryCriteria.TruncDate = TruncDateField
                thisQryCriteria.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' This is the whole-day equality on Time_Period_Start_DT, with TruncDate fixed at True.
    ''' </summary>
    Public Sub SetWhere_Time_Period_Start_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                Dim thisQryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria

                thisQryCriteria.colname = "Time_Period_Start_DT"
                thisQryCriteria.value = CDate(value)
                thisQryCriteria.op = GalriVik.DataqueryOps._Equals
                thisQryCriteria.TruncDate = True
                thisQryCriteria.DataType = "DateTime"
            End If
        End If
    End Sub
    Public Sub SetWhere_Time_Period_Start_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Time_Period_Start_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' This is an unconditional typed-Date upper bound on Time_Period_Start_DT.
    ''' </summary>
    Public Sub SetWhere_Time_Period_Start_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Time_Period_Start_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Time_Period_Start_DT_IsNull()

        m_DataQuery.AddCriteria("Time_Period_Start_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.Isnull)

    End Sub
    ' string Column - Approved_YN
    Public Sub SetWhere_Approved_YN_Equals(ByVal value As String)
        ' Approved_YN is treated as an ordinary string column: any non-blank text is accepted and
        ' forwarded.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Approved_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Approved_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Approved_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Approved_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Approved_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Approved_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Approved_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Approved_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Approved_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The Approved_YN dispatcher follows the same code table. Codes are compared as given and
    ''' never trimmed, so " E" with a leading space matches no branch.
    ''' </summary>
    Public Sub SetWhere_Approved_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then       ' 'C' contains will use the wildcard character '*' or '?' to determine type of where clause
                m_DataQuery.AddCriteria("Approved_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then      ' 'E' means equals with no wildcard passed
                m_DataQuery.AddCriteria("Approved_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then   ' 'SW' starts with no wildcard passed
                m_DataQuery.AddCriteria("Approved_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then   ' 'EW' ends with no wildcard passed
                m_DataQuery.AddCriteria("Approved_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   ' 'ENC equals no case
                m_DataQuery.AddCriteria("Approved_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Approved_YN_IsNull()

        m_DataQuery.AddCriteria("Approved_YN", String.Empty, "String", GalriVik.DataqueryOps.Isnull)

    End Sub
    ' number Column - Punch_Day
    Public Sub SetWhere_Punch_Day_Equals(ByVal value As String)
        ' The zero rule means Punch_Day 0 cannot be selected here. Values like "15" become the
        ' Decimal 15.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Punch_Day", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' There is no lower limit check, so "0" adds "Punch_Day greater than 0".
    ''' </summary>
    Public Sub SetWhere_Punch_Day_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Punch_Day", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    Public Sub SetWhere_Punch_Day_IsNull()

        m_DataQuery.AddCriteria("Punch_Day", String.Empty, "Decimal", GalriVik.DataqueryOps.Isnull)

    End Sub
    ' number Column - Punch_Week
    Public Sub SetWhere_Punch_Week_Equals(ByVal value As String)
        ' For Punch_Week the zero rule applies as for Punch_Day: only numeric text with a non-zero
        ' value adds a criterion.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Punch_Week", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    Public Sub SetWhere_Punch_Week_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Punch_Week", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    Public Sub SetWhere_Punch_Week_IsNull()

        m_DataQuery.AddCriteria("Punch_Week", String.Empty, "Decimal", GalriVik.DataqueryOps.Isnull)

    End Sub
    ' number Column - Punch_Year
    Public Sub SetWhere_Punch_Year_Equals(ByVal value As String)
        ' A non-zero numeric year such as "2" is accepted. IsNumeric and the zero test are the
        ' only checks, with no range limit.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Punch_Year", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    Public Sub SetWhere_Punch_Year_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Punch_Year", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Every call adds an Isnull criterion on Punch_Year.
    ''' </summary>
    Public Sub SetWhere_Punch_Year_IsNull()

        m_DataQuery.AddCriteria("Punch_Year", String.Empty, "Decimal", GalriVik.DataqueryOps.Isnull)

    End Sub
    ' number Column - Punch_Day_of_Week
    Public Sub SetWhere_Punch_Day_of_Week_Equals(ByVal value As String)
        ' An equality on Punch_Day_of_Week 0 is never added, because CDbl of "0" is 0 and the
        ' guard rejects it before CDec runs.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Punch_Day_of_Week", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Any numeric text is forwarded as a string greater-than bound on Punch_Day_of_Week, including
    ''' values outside any day-numbering range.
    ''' </summary>
    Public Sub SetWhere_Punch_Day_of_Week_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Punch_Day_of_Week", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    Public Sub SetWhere_Punch_Day_of_Week_IsNull()

        m_DataQuery.AddCriteria("Punch_Day_of_Week", String.Empty, "Decimal", GalriVik.DataqueryOps.Isnull)

    End Sub
    ' string Column - Punch_Text_Day_Of_Week
    Public Sub SetWhere_Punch_Text_Day_Of_Week_Equals(ByVal value As String)
        ' Punch_Text_Day_Of_Week equality compares the text as given, with no case flag. Use
        ' EqualsNoCase to send the trailing True.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Punch_Text_Day_Of_Week", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Punch_Text_Day_Of_Week_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Punch_Text_Day_Of_Week", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Punch_Text_Day_Of_Week_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Punch_Text_Day_Of_Week", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Punch_Text_Day_Of_Week_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Punch_Text_Day_Of_Week", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Punch_Text_Day_Of_Week_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Punch_Text_Day_Of_Week", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' This is the last dispatcher and behaves the same as the others. Its codes must match
    ''' exactly, and a null value adds nothing before any code is checked.
    ''' </summary>
    Public Sub SetWhere_Punch_Text_Day_Of_Week(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then       ' 'C' contains will use the wildcard character '*' or '?' to determine type of where clause
                m_DataQuery.AddCriteria("Punch_Text_Day_Of_Week", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then      ' 'E' means equals with no wildcard passed
                m_DataQuery.AddCriteria("Punch_Text_Day_Of_Week", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then   ' 'SW' starts with no wildcard passed
                m_DataQuery.AddCriteria("Punch_Text_Day_Of_Week", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then   ' 'EW' ends with no wildcard passed
                m_DataQuery.AddCriteria("Punch_Text_Day_Of_Week", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   ' 'ENC equals no case
                m_DataQuery.AddCriteria("Punch_Text_Day_Of_Week", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Punch_Text_Day_Of_Week_IsNull()

        ' This adds an Isnull criterion on Punch_Text_Day_Of_Week with no guard, like every IsNull
        ' method in this class.
        m_DataQuery.AddCriteria("Punch_Text_Day_Of_Week", String.Empty, "String", GalriVik.DataqueryOps.Isnull)

    End Sub

#End Region

End Class  '  End Class V_PunchDatesQueryHelper
