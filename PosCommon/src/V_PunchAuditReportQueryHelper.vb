' Turns loosely typed caller input, mostly strings from search fields, into filter criteria on the
' query object inherited from BaseQueryHelper for the punch audit report. Each column gets its own
' family of SetWhere methods. Text columns get equals, flagged equals, contains, starts-with,
' ends-with, a QueryOption dispatcher, IN lists and null tests. Numeric columns get equals,
' greater-than, IN lists and null tests. Date columns get equals, ranges, day-truncated equals,
' greater-than, less-than and null tests. Most methods quietly add nothing when the input is null,
' blank or unparseable, so a caller can pass every search field unconditionally, while the
' null-test and DateTime comparison methods always add a criterion.
Imports GalriVik

''' <summary>
''' Holds no state of its own; every method works on the inherited query, either through
''' m_DataQuery.AddCriteria or by filling in the object returned from NewQueryCriteria, so criteria
''' pile up in the order the methods are called.
''' </summary>
Public Class V_PunchAuditReportQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Adds an equality filter on Punch_ID only for a non-blank numeric string that is not zero.
    ''' For example, "42" adds 42D, while "0", "0.0", "   " and "abc" add nothing, so zero can never
    ''' be searched through this method.
    ''' </summary>
    Public Sub SetWhere_Punch_ID_Equals(value As String)

        ' The AndAlso chain must stay in this order: the implicit numeric conversion behind value
        ' <> 0 would throw on text such as "abc", and IsNumeric runs first so that comparison is
        ' only reached for strings that convert.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then

            ' CDec converts the checked string so the criterion carries a Decimal rather than
            ' text, matching the "Decimal" label passed with it.
            Me.m_DataQuery.AddCriteria("Punch_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the equality method, this one does not exclude zero, so "0" adds a Punch_ID &gt; 0
    ''' criterion; blank or non-numeric strings still add nothing.
    ''' </summary>
    Public Sub SetWhere_Punch_ID_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then

            ' The string is passed as received, untrimmed and unconverted, under the "Decimal"
            ' label, so " 7" goes through with its space.
            Me.m_DataQuery.AddCriteria("Punch_ID", value, "Decimal", DataqueryOps.GreaterThan)

        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws on the Count access before anything is created, and an empty list adds
    ''' no criterion at all.
    ''' </summary>
    Public Sub SetWhere_Punch_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' The criterion is built by setting fields on the object that NewQueryCriteria
            ' returns, not through AddCriteria, and no DataType is assigned here, unlike the date
            ' criteria built the same way.
            Dim where = Me.DataQuery.NewQueryCriteria
            where.colname = "Punch_ID"
            where.op = DataqueryOps.InQuery
            where.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Takes no input, so it always adds a criterion; String.Empty only fills the value slot,
    ''' because a null test compares against no value.
    ''' </summary>
    Public Sub SetWhere_Punch_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Punch_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Same shape as IsNull with the opposite operator; calling both for one column adds two
    ''' criteria that no row can satisfy together.
    ''' </summary>
    Public Sub SetWhere_Punch_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Punch_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Trim is used only for the blank test: "  Y " adds its criterion with the spaces kept, while
    ''' a string made only of spaces adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' This is the AddCriteria overload without a type label, which sets the plain equality
            ' apart from the EqualsNoCase variant below.
            Me.m_DataQuery.AddCriteria("Activ_YN", value, DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase share one guard and differ only in the
    ''' operator; each passes the "String" label and the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' The value goes in raw; nothing here escapes characters in it.
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    ''' <summary>
    ''' Only the operator differs from the Contains method above.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' Same guard and arguments as the neighbouring text matchers, with EndsWith as the operator.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub
    ''' <summary>
    ''' Differs from plain Equals only by passing the "String" label and the trailing True argument,
    ''' using the same _Equals operator.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub
    ''' <summary>
    ''' Chooses the match kind from a short code: "C" for contains, "E" or empty for equals, "SW"
    ''' and "EW" for starts-with and ends-with, and "ENC" for the flagged equals. A blank value adds
    ''' nothing whatever the code is.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The codes are compared with = against exact literals, so any code not listed, such
            ' as "X", falls through every branch and adds nothing.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' A Nothing QueryOption also lands here, because VB's = treats Nothing as equal to
                ' String.Empty, so equals is the default when no option is chosen.
                Me.m_DataQuery.AddCriteria("Activ_YN", value, DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' The String.Empty test here is never reached, since the "E" branch above already
                ' catches the empty string; only "ENC" selects this branch.
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any non-empty list is assigned unchanged; its entries are neither trimmed nor checked for
    ''' blanks.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim where = Me.DataQuery.NewQueryCriteria
            where.colname = "Activ_YN"
            where.op = DataqueryOps.InQuery
            where.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds unconditionally, with the "String" label used by this column's other criteria.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Activ_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' IsDate runs before the conversion, so unparseable text adds nothing instead of throwing; no
    ''' TruncDate is set here, whereas DateTrunc sets it explicitly.
    ''' </summary>
    Public Sub SetWhere_Punch_DT_Equals(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then

            ' CType(value, Date) and IsDate parse the string the same way, so any value that
            ' passes the check converts.
            Me.m_DataQuery.AddCriteria("Punch_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Two-argument form; it forwards with TruncDateField = True, so callers that omit the flag get
    ''' the truncating behaviour.
    ''' </summary>
    Public Sub SetWhere_Punch_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Punch_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' A blank start adds nothing even when EndValue is a valid date, so an open-ended "up to"
    ''' range cannot be expressed here.
    ''' </summary>
    Public Sub SetWhere_Punch_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' Both ends parse, so a Between criterion is built; the ends are not ordered or
            ' swapped, so a start later than the end is passed as given.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim where = Me.m_DataQuery.NewQueryCriteria()
                where.colname = "Punch_DT"
                where.value = CDate(StartValue)
                where.Endvalue = CDate(EndValue)
                ' Only value, Endvalue, op and TruncDate are set in this branch; DataType is left
                ' unset, unlike the single-date branch below.
                where.op = DataqueryOps.Between
                where.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim where = Me.m_DataQuery.NewQueryCriteria()
                where.colname = "Punch_DT"
                where.value = CDate(StartValue)
                where.op = DataqueryOps._Equals
                where.TruncDate = TruncDateField
                ' This branch labels the criterion "DateTime" and carries the caller's
                ' TruncDateField, so passing False gives an untruncated equality.
                where.DataType = "DateTime"
            End If

        End If

    End Sub
    ''' <summary>
    ''' Matches the single-date branch of the range method, except that TruncDate is always True
    ''' whatever the caller wants.
    ''' </summary>
    Public Sub SetWhere_Punch_DT_DateTrunc(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim where = Me.m_DataQuery.NewQueryCriteria()
            where.colname = "Punch_DT"
            where.value = CDate(value)
            where.op = DataqueryOps._Equals
            where.TruncDate = True
            where.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Takes a DateTime, so no parsing or validation happens and a criterion is always added; an
    ''' unset DateTime (DateTime.MinValue) still filters.
    ''' </summary>
    Public Sub SetWhere_Punch_DT_GreaterThan(value As DateTime)

        Me.m_DataQuery.AddCriteria("Punch_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Mirror of GreaterThan; calling both on one column adds two separate criteria rather than one
    ''' Between.
    ''' </summary>
    Public Sub SetWhere_Punch_DT_LessThan(value As DateTime)

        Me.m_DataQuery.AddCriteria("Punch_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' The "DateTime" label matches the column's other criteria, although no value is compared.
    ''' </summary>
    Public Sub SetWhere_Punch_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Punch_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Punch_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Punch_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same rules as the Punch_ID equality: blank, non-numeric and zero strings are skipped, and
    ''' the AndAlso order keeps the zero comparison away from non-numeric text.
    ''' </summary>
    Public Sub SetWhere_userid_Equals(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then

            ' The stored value is the Decimal from CDec, not the caller's string.
            Me.m_DataQuery.AddCriteria("userid", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' No zero exclusion here; the raw, untrimmed string is passed under the "Decimal" label.
    ''' </summary>
    Public Sub SetWhere_userid_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then

            Me.m_DataQuery.AddCriteria("userid", value, "Decimal", DataqueryOps.GreaterThan)

        End If
    End Sub

    ''' <summary>
    ''' Throws on a Nothing list and does nothing for an empty one; no numeric check is made on the
    ''' entries.
    ''' </summary>
    Public Sub SetWhere_userid_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim where = Me.DataQuery.NewQueryCriteria
            where.colname = "userid"
            where.op = DataqueryOps.InQuery
            where.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds; the empty string only fills the value argument.
    ''' </summary>
    Public Sub SetWhere_userid_IsNull()
        Me.m_DataQuery.AddCriteria("userid", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_userid_IsNotNull()
        Me.m_DataQuery.AddCriteria("userid", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equality through the label-less AddCriteria overload; a string of only spaces is
    ''' skipped, while surrounding spaces on a real value are kept.
    ''' </summary>
    Public Sub SetWhere_UserNum_Equals(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("UserNum", value, DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Shares the guard and trailing True argument with the other UserNum pattern matchers.
    ''' </summary>
    Public Sub SetWhere_UserNum_Contains(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    ''' <summary>
    ''' Starts-with variant; only the operator differs from Contains.
    ''' </summary>
    Public Sub SetWhere_UserNum_StartsWith(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps.StartsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' Ends-with variant of the same guarded call.
    ''' </summary>
    Public Sub SetWhere_UserNum_EndsWith(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub
    ''' <summary>
    ''' Flagged equality: _Equals with the "String" label and the trailing True argument, unlike
    ''' SetWhere_UserNum_Equals.
    ''' </summary>
    Public Sub SetWhere_UserNum_EqualsNoCase(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub
    ''' <summary>
    ''' Same dispatch table as the other text columns; a blank value or an unknown code adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_UserNum(value As String, QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Empty or Nothing QueryOption selects this plain equality, because it is tested
                ' before the "ENC" branch.
                Me.m_DataQuery.AddCriteria("UserNum", value, DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only the literal "ENC" reaches this branch; its empty-string test duplicates one
                ' that already matched earlier.
                Me.m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Entries go into StaticInValues exactly as given, with no trimming.
    ''' </summary>
    Public Sub SetWhere_UserNum_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim where = Me.DataQuery.NewQueryCriteria
            where.colname = "UserNum"
            where.op = DataqueryOps.InQuery
            where.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional null test; nothing is validated because there is no input.
    ''' </summary>
    Public Sub SetWhere_UserNum_IsNull()
        Me.m_DataQuery.AddCriteria("UserNum", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_UserNum_IsNotNull()
        Me.m_DataQuery.AddCriteria("UserNum", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' A value that is blank after trimming is skipped, but the untrimmed value is what gets
    ''' compared.
    ''' </summary>
    Public Sub SetWhere_UserName_Equals(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("UserName", value, DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match on UserName; the value is not escaped or altered.
    ''' </summary>
    Public Sub SetWhere_UserName_Contains(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    ''' <summary>
    ''' Starts-with variant, same guard and arguments.
    ''' </summary>
    Public Sub SetWhere_UserName_StartsWith(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps.StartsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' Ends-with variant, same guard and arguments.
    ''' </summary>
    Public Sub SetWhere_UserName_EndsWith(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_UserName_Equals only in the label and the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_UserName_EqualsNoCase(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub
    ''' <summary>
    ''' Dispatches on QueryOption exactly as the other text columns do; codes are exact literals.
    ''' </summary>
    Public Sub SetWhere_UserName(value As String, QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Also taken for an empty or Nothing QueryOption, since VB's = treats Nothing as
                ' String.Empty.
                Me.m_DataQuery.AddCriteria("UserName", value, DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Reachable only with "ENC", because the empty case was already handled above.
                Me.m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_UserName_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim where = Me.DataQuery.NewQueryCriteria
            where.colname = "UserName"
            where.op = DataqueryOps.InQuery
            where.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds a criterion, with String.Empty as a placeholder value.
    ''' </summary>
    Public Sub SetWhere_UserName_IsNull()
        Me.m_DataQuery.AddCriteria("UserName", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_UserName_IsNotNull()
        Me.m_DataQuery.AddCriteria("UserName", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Guarded plain equality; whitespace-only input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_Equals(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Name", value, DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match; shares the guard with the other Name matchers.
    ''' </summary>
    Public Sub SetWhere_Name_Contains(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    ''' <summary>
    ''' Starts-with variant.
    ''' </summary>
    Public Sub SetWhere_Name_StartsWith(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps.StartsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' Ends-with variant.
    ''' </summary>
    Public Sub SetWhere_Name_EndsWith(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub
    ''' <summary>
    ''' Flagged equality with the "String" label and the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Name_EqualsNoCase(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub
    ''' <summary>
    ''' Same QueryOption codes as the other text columns; anything unrecognised adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Name(value As String, QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Default branch for an empty or Nothing QueryOption.
                Me.m_DataQuery.AddCriteria("Name", value, DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" gets here; its empty test is shadowed by the earlier branch.
                Me.m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The list is used as given; duplicate or blank entries are not removed.
    ''' </summary>
    Public Sub SetWhere_Name_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim where = Me.DataQuery.NewQueryCriteria
            where.colname = "Name"
            where.op = DataqueryOps.InQuery
            where.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional; the "String" label matches Name's other criteria.
    ''' </summary>
    Public Sub SetWhere_Name_IsNull()
        Me.m_DataQuery.AddCriteria("Name", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Name_IsNotNull()
        Me.m_DataQuery.AddCriteria("Name", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equality on Ref_Punch_CD, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Ref_Punch_CD_Equals(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Ref_Punch_CD", value, DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Ref_Punch_CD_Contains(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    ''' <summary>
    ''' Starts-with variant of the same call.
    ''' </summary>
    Public Sub SetWhere_Ref_Punch_CD_StartsWith(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", DataqueryOps.StartsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' Ends-with variant of the same call.
    ''' </summary>
    Public Sub SetWhere_Ref_Punch_CD_EndsWith(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub
    ''' <summary>
    ''' Flagged equality, distinct from the plain equality above only in the label and True
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_Ref_Punch_CD_EqualsNoCase(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub
    ''' <summary>
    ''' Code-driven dispatcher; for example, ("AB", "SW") adds a starts-with criterion and ("AB",
    ''' "sw") adds nothing, because the literals must match exactly.
    ''' </summary>
    Public Sub SetWhere_Ref_Punch_CD(value As String, QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' An empty or Nothing QueryOption falls into this plain equality.
                Me.m_DataQuery.AddCriteria("Ref_Punch_CD", value, DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only the exact "ENC" code reaches this branch.
                Me.m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Throws for a Nothing list; adds nothing for an empty one.
    ''' </summary>
    Public Sub SetWhere_Ref_Punch_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim where = Me.DataQuery.NewQueryCriteria
            where.colname = "Ref_Punch_CD"
            where.op = DataqueryOps.InQuery
            where.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds.
    ''' </summary>
    Public Sub SetWhere_Ref_Punch_CD_IsNull()
        Me.m_DataQuery.AddCriteria("Ref_Punch_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Punch_CD_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ref_Punch_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equality on Ref_Punch_Type_CD, with the usual blank-input guard.
    ''' </summary>
    Public Sub SetWhere_Ref_Punch_Type_CD_Equals(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match; only the operator differs from the following two methods.
    ''' </summary>
    Public Sub SetWhere_Ref_Punch_Type_CD_Contains(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    ''' <summary>
    ''' Starts-with variant.
    ''' </summary>
    Public Sub SetWhere_Ref_Punch_Type_CD_StartsWith(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps.StartsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' Ends-with variant.
    ''' </summary>
    Public Sub SetWhere_Ref_Punch_Type_CD_EndsWith(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub
    ''' <summary>
    ''' Flagged equality with the "String" label and the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Ref_Punch_Type_CD_EqualsNoCase(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub
    ''' <summary>
    ''' Same dispatch rules as every other text column in this class.
    ''' </summary>
    Public Sub SetWhere_Ref_Punch_Type_CD(value As String, QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Default branch for an empty or Nothing option.
                Me.m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" selects this branch.
                Me.m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A non-empty list becomes an IN criterion; a Nothing list throws at Count.
    ''' </summary>
    Public Sub SetWhere_Ref_Punch_Type_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim where = Me.DataQuery.NewQueryCriteria
            where.colname = "Ref_Punch_Type_CD"
            where.op = DataqueryOps.InQuery
            where.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional null test.
    ''' </summary>
    Public Sub SetWhere_Ref_Punch_Type_CD_IsNull()
        Me.m_DataQuery.AddCriteria("Ref_Punch_Type_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Punch_Type_CD_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ref_Punch_Type_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Guarded plain equality on Ref_Punch_Type_Name_TX; the untrimmed value is compared.
    ''' </summary>
    Public Sub SetWhere_Ref_Punch_Type_Name_TX_Equals(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Ref_Punch_Type_Name_TX", value, DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Ref_Punch_Type_Name_TX_Contains(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Ref_Punch_Type_Name_TX", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    ''' <summary>
    ''' Starts-with variant.
    ''' </summary>
    Public Sub SetWhere_Ref_Punch_Type_Name_TX_StartsWith(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Ref_Punch_Type_Name_TX", value, "String", DataqueryOps.StartsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' Ends-with variant.
    ''' </summary>
    Public Sub SetWhere_Ref_Punch_Type_Name_TX_EndsWith(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Ref_Punch_Type_Name_TX", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub
    ''' <summary>
    ''' Flagged equality, kept separate from the label-less equality above.
    ''' </summary>
    Public Sub SetWhere_Ref_Punch_Type_Name_TX_EqualsNoCase(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Ref_Punch_Type_Name_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub
    ''' <summary>
    ''' Maps "C", "E"/empty, "SW", "EW" and "ENC" to operators; any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Punch_Type_Name_TX(value As String, QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Ref_Punch_Type_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Reached for an empty or Nothing option as well as "E".
                Me.m_DataQuery.AddCriteria("Ref_Punch_Type_Name_TX", value, DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Ref_Punch_Type_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Ref_Punch_Type_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches here.
                Me.m_DataQuery.AddCriteria("Ref_Punch_Type_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Entries are used unchecked, with no DataType set on the criterion.
    ''' </summary>
    Public Sub SetWhere_Ref_Punch_Type_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim where = Me.DataQuery.NewQueryCriteria
            where.colname = "Ref_Punch_Type_Name_TX"
            where.op = DataqueryOps.InQuery
            where.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds.
    ''' </summary>
    Public Sub SetWhere_Ref_Punch_Type_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Ref_Punch_Type_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Punch_Type_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ref_Punch_Type_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Parses with IsDate before converting, so bad text is skipped instead of throwing; no
    ''' truncation flag is passed.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then

            Me.m_DataQuery.AddCriteria("Mod_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Defaults TruncDateField to True for Mod_DT ranges.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Needs a non-blank start; an end given alone is ignored.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' Both strings parse, so Between is used with no ordering check on the two dates.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim where = Me.m_DataQuery.NewQueryCriteria()
                where.colname = "Mod_DT"
                where.value = CDate(StartValue)
                where.Endvalue = CDate(EndValue)
                ' No DataType is set in this branch, unlike the single-date branch.
                where.op = DataqueryOps.Between
                where.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim where = Me.m_DataQuery.NewQueryCriteria()
                where.colname = "Mod_DT"
                where.value = CDate(StartValue)
                where.op = DataqueryOps._Equals
                where.TruncDate = TruncDateField
                ' The caller's TruncDateField is carried over, so False gives an untruncated
                ' equality.
                where.DataType = "DateTime"
            End If

        End If

    End Sub
    ''' <summary>
    ''' Single-date equality with TruncDate forced to True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim where = Me.m_DataQuery.NewQueryCriteria()
            where.colname = "Mod_DT"
            where.value = CDate(value)
            where.op = DataqueryOps._Equals
            where.TruncDate = True
            where.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' No validation of the DateTime; a default value still adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(value As DateTime)

        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Separate criterion from GreaterThan; the two are not merged into a range.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(value As DateTime)

        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Unconditional null test labelled "DateTime".
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Guarded, parsed equality on Mod_Client_DT, with no truncation flag passed.
    ''' </summary>
    Public Sub SetWhere_Mod_Client_DT_Equals(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then

            Me.m_DataQuery.AddCriteria("Mod_Client_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Forwards with truncation on by default.
    ''' </summary>
    Public Sub SetWhere_Mod_Client_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Mod_Client_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' A blank or Nothing start stops everything, whatever EndValue holds.
    ''' </summary>
    Public Sub SetWhere_Mod_Client_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' Between branch; the bounds are taken as given and never swapped.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim where = Me.m_DataQuery.NewQueryCriteria()
                where.colname = "Mod_Client_DT"
                where.value = CDate(StartValue)
                where.Endvalue = CDate(EndValue)
                where.op = DataqueryOps.Between
                where.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim where = Me.m_DataQuery.NewQueryCriteria()
                where.colname = "Mod_Client_DT"
                where.value = CDate(StartValue)
                where.op = DataqueryOps._Equals
                where.TruncDate = TruncDateField
                ' DataType is assigned only in this branch of the method.
                where.DataType = "DateTime"
            End If

        End If

    End Sub
    ''' <summary>
    ''' Same as the range fallback but always truncating.
    ''' </summary>
    Public Sub SetWhere_Mod_Client_DT_DateTrunc(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim where = Me.m_DataQuery.NewQueryCriteria()
            where.colname = "Mod_Client_DT"
            where.value = CDate(value)
            where.op = DataqueryOps._Equals
            where.TruncDate = True
            where.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Takes a DateTime directly, so nothing is parsed and a criterion is always added.
    ''' </summary>
    Public Sub SetWhere_Mod_Client_DT_GreaterThan(value As DateTime)

        Me.m_DataQuery.AddCriteria("Mod_Client_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Always adds, even for DateTime.MinValue.
    ''' </summary>
    Public Sub SetWhere_Mod_Client_DT_LessThan(value As DateTime)

        Me.m_DataQuery.AddCriteria("Mod_Client_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Unconditional null test.
    ''' </summary>
    Public Sub SetWhere_Mod_Client_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_Client_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_Client_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_Client_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' IsDate guards the CType conversion, so unparseable input adds nothing rather than throwing.
    ''' </summary>
    Public Sub SetWhere_Mod_UTC_DT_Equals(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then

            Me.m_DataQuery.AddCriteria("Mod_UTC_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Two-argument range overload, truncating by default.
    ''' </summary>
    Public Sub SetWhere_Mod_UTC_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Mod_UTC_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Only a non-blank start can produce a criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_UTC_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' Both ends valid leads to Between with TruncDate taken from the caller.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim where = Me.m_DataQuery.NewQueryCriteria()
                where.colname = "Mod_UTC_DT"
                where.value = CDate(StartValue)
                where.Endvalue = CDate(EndValue)
                where.op = DataqueryOps.Between
                where.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim where = Me.m_DataQuery.NewQueryCriteria()
                where.colname = "Mod_UTC_DT"
                where.value = CDate(StartValue)
                where.op = DataqueryOps._Equals
                where.TruncDate = TruncDateField
                ' "DateTime" is set here but not in the Between branch above.
                where.DataType = "DateTime"
            End If

        End If

    End Sub
    ''' <summary>
    ''' Forces TruncDate True on a single-date equality.
    ''' </summary>
    Public Sub SetWhere_Mod_UTC_DT_DateTrunc(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim where = Me.m_DataQuery.NewQueryCriteria()
            where.colname = "Mod_UTC_DT"
            where.value = CDate(value)
            where.op = DataqueryOps._Equals
            where.TruncDate = True
            where.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' No parsing; the DateTime is passed straight through.
    ''' </summary>
    Public Sub SetWhere_Mod_UTC_DT_GreaterThan(value As DateTime)

        Me.m_DataQuery.AddCriteria("Mod_UTC_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Always adds a less-than criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_UTC_DT_LessThan(value As DateTime)

        Me.m_DataQuery.AddCriteria("Mod_UTC_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Null test with a placeholder empty value.
    ''' </summary>
    Public Sub SetWhere_Mod_UTC_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_UTC_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_UTC_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_UTC_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equality on Mod_BY_User, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_User_Equals(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Mod_BY_User", value, DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_User_Contains(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Mod_BY_User", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    ''' <summary>
    ''' Starts-with variant.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_User_StartsWith(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Mod_BY_User", value, "String", DataqueryOps.StartsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' Ends-with variant.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_User_EndsWith(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Mod_BY_User", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub
    ''' <summary>
    ''' Flagged equality via the "String" label and the True argument.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_User_EqualsNoCase(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Mod_BY_User", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub
    ''' <summary>
    ''' Same code table as the other text dispatchers; an unknown code or blank value adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_User(value As String, QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Mod_BY_User", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Also the branch for an empty or Nothing option.
                Me.m_DataQuery.AddCriteria("Mod_BY_User", value, DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Mod_BY_User", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Mod_BY_User", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only the literal "ENC" lands here.
                Me.m_DataQuery.AddCriteria("Mod_BY_User", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws; an empty one is ignored.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_User_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim where = Me.DataQuery.NewQueryCriteria
            where.colname = "Mod_BY_User"
            where.op = DataqueryOps.InQuery
            where.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_User_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_BY_User", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_BY_User_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_BY_User", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equality on Mod_BY; whitespace-only input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Mod_BY", value, DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match; the guard is shared with the following matchers.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    ''' <summary>
    ''' Starts-with variant.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' Ends-with variant.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub
    ''' <summary>
    ''' Flagged equality, differing from SetWhere_Mod_BY_Equals only in its arguments.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub
    ''' <summary>
    ''' Dispatches on exact, case-sensitive literal codes; for example, ("x", "C") adds a contains
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' An empty or Nothing option defaults to this plain equality.
                Me.m_DataQuery.AddCriteria("Mod_BY", value, DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only the exact "ENC" code reaches this branch.
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Values are passed unchanged into StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim where = Me.DataQuery.NewQueryCriteria
            where.colname = "Mod_BY"
            where.op = DataqueryOps.InQuery
            where.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional null test.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Guarded plain equality on Client_TX.
    ''' </summary>
    Public Sub SetWhere_Client_TX_Equals(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Client_TX", value, DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Client_TX_Contains(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Client_TX", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    ''' <summary>
    ''' Starts-with variant.
    ''' </summary>
    Public Sub SetWhere_Client_TX_StartsWith(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Client_TX", value, "String", DataqueryOps.StartsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' Ends-with variant.
    ''' </summary>
    Public Sub SetWhere_Client_TX_EndsWith(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Client_TX", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub
    ''' <summary>
    ''' Flagged equality with the "String" label.
    ''' </summary>
    Public Sub SetWhere_Client_TX_EqualsNoCase(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Client_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub
    ''' <summary>
    ''' Same dispatch rules as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Client_TX(value As String, QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Client_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Default branch for an empty or Nothing option.
                Me.m_DataQuery.AddCriteria("Client_TX", value, DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Client_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Client_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" selects this branch.
                Me.m_DataQuery.AddCriteria("Client_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Throws on a Nothing list; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Client_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim where = Me.DataQuery.NewQueryCriteria
            where.colname = "Client_TX"
            where.op = DataqueryOps.InQuery
            where.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds.
    ''' </summary>
    Public Sub SetWhere_Client_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Client_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Client_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Client_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Guarded plain equality on Client_Address_TX; the untrimmed value is compared.
    ''' </summary>
    Public Sub SetWhere_Client_Address_TX_Equals(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Client_Address_TX", value, DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match; the value is passed without escaping.
    ''' </summary>
    Public Sub SetWhere_Client_Address_TX_Contains(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Client_Address_TX", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    ''' <summary>
    ''' Starts-with variant.
    ''' </summary>
    Public Sub SetWhere_Client_Address_TX_StartsWith(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Client_Address_TX", value, "String", DataqueryOps.StartsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' Ends-with variant.
    ''' </summary>
    Public Sub SetWhere_Client_Address_TX_EndsWith(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Client_Address_TX", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub
    ''' <summary>
    ''' Flagged equality, separate from the label-less equality.
    ''' </summary>
    Public Sub SetWhere_Client_Address_TX_EqualsNoCase(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Client_Address_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub
    ''' <summary>
    ''' Code-driven dispatcher; codes other than the five listed add nothing.
    ''' </summary>
    Public Sub SetWhere_Client_Address_TX(value As String, QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Client_Address_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Also the branch taken when QueryOption is empty or Nothing.
                Me.m_DataQuery.AddCriteria("Client_Address_TX", value, DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Client_Address_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Client_Address_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only reached with "ENC".
                Me.m_DataQuery.AddCriteria("Client_Address_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Entries are not validated or trimmed.
    ''' </summary>
    Public Sub SetWhere_Client_Address_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim where = Me.DataQuery.NewQueryCriteria
            where.colname = "Client_Address_TX"
            where.op = DataqueryOps.InQuery
            where.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional null test.
    ''' </summary>
    Public Sub SetWhere_Client_Address_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Client_Address_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Client_Address_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Client_Address_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equality that skips blank, non-numeric and zero input; "15" adds 15D.
    ''' </summary>
    Public Sub SetWhere_Change_From_ID_Equals(value As String)

        ' IsNumeric must come before value <> 0, because that comparison converts the string
        ' implicitly and would throw on text.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then

            Me.m_DataQuery.AddCriteria("Change_From_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than accepts zero and passes the raw string under the "Decimal" label.
    ''' </summary>
    Public Sub SetWhere_Change_From_ID_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then

            Me.m_DataQuery.AddCriteria("Change_From_ID", value, "Decimal", DataqueryOps.GreaterThan)

        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws; entries are not checked for being numeric.
    ''' </summary>
    Public Sub SetWhere_Change_From_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim where = Me.DataQuery.NewQueryCriteria
            where.colname = "Change_From_ID"
            where.op = DataqueryOps.InQuery
            where.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds, labelled "Decimal".
    ''' </summary>
    Public Sub SetWhere_Change_From_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Change_From_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Change_From_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Change_From_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Parsed equality on Old_Punch_DT that is skipped for unparseable text and passes no
    ''' truncation flag.
    ''' </summary>
    Public Sub SetWhere_Old_Punch_DT_Equals(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then

            Me.m_DataQuery.AddCriteria("Old_Punch_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Defaults truncation to True.
    ''' </summary>
    Public Sub SetWhere_Old_Punch_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Old_Punch_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' A blank start means no criterion, even when the end is a valid date.
    ''' </summary>
    Public Sub SetWhere_Old_Punch_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' Between branch, with no check that the start precedes the end.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim where = Me.m_DataQuery.NewQueryCriteria()
                where.colname = "Old_Punch_DT"
                where.value = CDate(StartValue)
                where.Endvalue = CDate(EndValue)
                where.op = DataqueryOps.Between
                where.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim where = Me.m_DataQuery.NewQueryCriteria()
                where.colname = "Old_Punch_DT"
                where.value = CDate(StartValue)
                where.op = DataqueryOps._Equals
                where.TruncDate = TruncDateField
                ' DataType is set only on this single-date path.
                where.DataType = "DateTime"
            End If

        End If

    End Sub
    ''' <summary>
    ''' Single-date equality that always truncates.
    ''' </summary>
    Public Sub SetWhere_Old_Punch_DT_DateTrunc(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim where = Me.m_DataQuery.NewQueryCriteria()
            where.colname = "Old_Punch_DT"
            where.value = CDate(value)
            where.op = DataqueryOps._Equals
            where.TruncDate = True
            where.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' No validation of the DateTime; a criterion is always added.
    ''' </summary>
    Public Sub SetWhere_Old_Punch_DT_GreaterThan(value As DateTime)

        Me.m_DataQuery.AddCriteria("Old_Punch_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' A separate criterion from GreaterThan, never merged into a range.
    ''' </summary>
    Public Sub SetWhere_Old_Punch_DT_LessThan(value As DateTime)

        Me.m_DataQuery.AddCriteria("Old_Punch_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Unconditional null test.
    ''' </summary>
    Public Sub SetWhere_Old_Punch_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Old_Punch_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Old_Punch_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Old_Punch_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Guarded plain equality on Old_Ref_Punch_CD.
    ''' </summary>
    Public Sub SetWhere_Old_Ref_Punch_CD_Equals(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Old_Ref_Punch_CD", value, DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Old_Ref_Punch_CD_Contains(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Old_Ref_Punch_CD", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    ''' <summary>
    ''' Starts-with variant.
    ''' </summary>
    Public Sub SetWhere_Old_Ref_Punch_CD_StartsWith(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Old_Ref_Punch_CD", value, "String", DataqueryOps.StartsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' Ends-with variant.
    ''' </summary>
    Public Sub SetWhere_Old_Ref_Punch_CD_EndsWith(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Old_Ref_Punch_CD", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub
    ''' <summary>
    ''' Flagged equality with the "String" label.
    ''' </summary>
    Public Sub SetWhere_Old_Ref_Punch_CD_EqualsNoCase(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Old_Ref_Punch_CD", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub
    ''' <summary>
    ''' Same five-code dispatch as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Old_Ref_Punch_CD(value As String, QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Old_Ref_Punch_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' An empty or Nothing option lands here.
                Me.m_DataQuery.AddCriteria("Old_Ref_Punch_CD", value, DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Old_Ref_Punch_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Old_Ref_Punch_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only the exact "ENC" code lands here.
                Me.m_DataQuery.AddCriteria("Old_Ref_Punch_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Throws for a Nothing list; ignores an empty one.
    ''' </summary>
    Public Sub SetWhere_Old_Ref_Punch_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim where = Me.DataQuery.NewQueryCriteria
            where.colname = "Old_Ref_Punch_CD"
            where.op = DataqueryOps.InQuery
            where.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds.
    ''' </summary>
    Public Sub SetWhere_Old_Ref_Punch_CD_IsNull()
        Me.m_DataQuery.AddCriteria("Old_Ref_Punch_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Old_Ref_Punch_CD_IsNotNull()
        Me.m_DataQuery.AddCriteria("Old_Ref_Punch_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Guarded plain equality on Old_Ref_Punch_Type_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Old_Ref_Punch_Type_Name_TX_Equals(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Old_Ref_Punch_Type_Name_TX", value, DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match; the value is passed as given.
    ''' </summary>
    Public Sub SetWhere_Old_Ref_Punch_Type_Name_TX_Contains(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Old_Ref_Punch_Type_Name_TX", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    ''' <summary>
    ''' Starts-with variant.
    ''' </summary>
    Public Sub SetWhere_Old_Ref_Punch_Type_Name_TX_StartsWith(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Old_Ref_Punch_Type_Name_TX", value, "String", DataqueryOps.StartsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' Ends-with variant.
    ''' </summary>
    Public Sub SetWhere_Old_Ref_Punch_Type_Name_TX_EndsWith(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Old_Ref_Punch_Type_Name_TX", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub
    ''' <summary>
    ''' Flagged equality, differing from the plain one only in its arguments.
    ''' </summary>
    Public Sub SetWhere_Old_Ref_Punch_Type_Name_TX_EqualsNoCase(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Old_Ref_Punch_Type_Name_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub
    ''' <summary>
    ''' Dispatcher; lowercase or unknown codes fall through and add nothing.
    ''' </summary>
    Public Sub SetWhere_Old_Ref_Punch_Type_Name_TX(value As String, QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Old_Ref_Punch_Type_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Default for an empty or Nothing option.
                Me.m_DataQuery.AddCriteria("Old_Ref_Punch_Type_Name_TX", value, DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Old_Ref_Punch_Type_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Old_Ref_Punch_Type_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Reached only by "ENC".
                Me.m_DataQuery.AddCriteria("Old_Ref_Punch_Type_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The list is assigned unchanged.
    ''' </summary>
    Public Sub SetWhere_Old_Ref_Punch_Type_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim where = Me.DataQuery.NewQueryCriteria
            where.colname = "Old_Ref_Punch_Type_Name_TX"
            where.op = DataqueryOps.InQuery
            where.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional null test.
    ''' </summary>
    Public Sub SetWhere_Old_Ref_Punch_Type_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Old_Ref_Punch_Type_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Old_Ref_Punch_Type_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Old_Ref_Punch_Type_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Guarded plain equality on Old_Ref_Punch_Type_CD.
    ''' </summary>
    Public Sub SetWhere_Old_Ref_Punch_Type_CD_Equals(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Old_Ref_Punch_Type_CD", value, DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Old_Ref_Punch_Type_CD_Contains(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Old_Ref_Punch_Type_CD", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    ''' <summary>
    ''' Starts-with variant.
    ''' </summary>
    Public Sub SetWhere_Old_Ref_Punch_Type_CD_StartsWith(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Old_Ref_Punch_Type_CD", value, "String", DataqueryOps.StartsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' Ends-with variant.
    ''' </summary>
    Public Sub SetWhere_Old_Ref_Punch_Type_CD_EndsWith(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Old_Ref_Punch_Type_CD", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub
    ''' <summary>
    ''' Flagged equality with the "String" label.
    ''' </summary>
    Public Sub SetWhere_Old_Ref_Punch_Type_CD_EqualsNoCase(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            Me.m_DataQuery.AddCriteria("Old_Ref_Punch_Type_CD", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub
    ''' <summary>
    ''' Same dispatch table as every other text column here.
    ''' </summary>
    Public Sub SetWhere_Old_Ref_Punch_Type_CD(value As String, QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Old_Ref_Punch_Type_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' An empty or Nothing option picks this branch.
                Me.m_DataQuery.AddCriteria("Old_Ref_Punch_Type_CD", value, DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Old_Ref_Punch_Type_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Old_Ref_Punch_Type_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this branch.
                Me.m_DataQuery.AddCriteria("Old_Ref_Punch_Type_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws at Count; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Old_Ref_Punch_Type_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim where = Me.DataQuery.NewQueryCriteria
            where.colname = "Old_Ref_Punch_Type_CD"
            where.op = DataqueryOps.InQuery
            where.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds.
    ''' </summary>
    Public Sub SetWhere_Old_Ref_Punch_Type_CD_IsNull()
        Me.m_DataQuery.AddCriteria("Old_Ref_Punch_Type_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Old_Ref_Punch_Type_CD_IsNotNull()
        Me.m_DataQuery.AddCriteria("Old_Ref_Punch_Type_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equality on Hour_Diff, so a difference of exactly zero cannot be filtered here; "0"
    ''' and "0.00" are both skipped, while "-1.5" adds -1.5D.
    ''' </summary>
    Public Sub SetWhere_Hour_Diff_Equals(value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then

            Me.m_DataQuery.AddCriteria("Hour_Diff", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than keeps zero and negatives: "0" adds Hour_Diff &gt; 0, and the raw string is
    ''' passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Hour_Diff_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then

            Me.m_DataQuery.AddCriteria("Hour_Diff", value, "Decimal", DataqueryOps.GreaterThan)

        End If
    End Sub

    ''' <summary>
    ''' Entries go in as strings with no numeric check, and a Nothing list throws.
    ''' </summary>
    Public Sub SetWhere_Hour_Diff_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim where = Me.DataQuery.NewQueryCriteria
            where.colname = "Hour_Diff"
            where.op = DataqueryOps.InQuery
            where.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional null test, labelled "Decimal" like the column's other criteria.
    ''' </summary>
    Public Sub SetWhere_Hour_Diff_IsNull()
        Me.m_DataQuery.AddCriteria("Hour_Diff", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Opposite of IsNull; calling both on one column adds two contradictory criteria.
    ''' </summary>
    Public Sub SetWhere_Hour_Diff_IsNotNull()
        Me.m_DataQuery.AddCriteria("Hour_Diff", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


End Class
