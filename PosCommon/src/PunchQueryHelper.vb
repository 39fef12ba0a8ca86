' Builds WHERE filters for punch records by adding criteria, one column at a time, to a query
' object held by BaseQueryHelper. Each public method checks a raw string, a DateTime or a list,
' converts the value where needed, and then does one of two things: it calls
' m_DataQuery.AddCriteria with a column name, value, type tag and operator, or it fills in a
' criterion object returned by NewQueryCriteria. Input that is Nothing, blank, non-numeric or not
' a date is dropped without an error, so callers can pass form fields straight through and unused
' filters add nothing. Criteria build up on the shared query in call order, and this class never
' removes or resets them. Only SetWhere_Approved_Is_N_Or_Pending_Deactivate groups terms with
' brackets and an OR.
Imports System.Collections.Generic
Imports GalriVik

''' <summary>
''' PunchQueryHelper keeps no state of its own; every method writes to the query it inherits from
''' BaseQueryHelper, through MyBase.DataQuery or m_DataQuery. The per-column methods follow one of
''' three shapes. Numeric IDs get Equals, GreaterThan, IN list and null tests. Dates get Equals,
''' Range, DateTrunc, GreaterThan, LessThan and null tests. Text gets Equals, Contains, StartsWith,
''' EndsWith, EqualsNoCase, a QueryOption dispatcher, IN list and null tests.
''' </summary>
Public Class PunchQueryHelper
    Inherits BaseQueryHelper


    ''' <summary> 
    ''' Adds where criteria of Approved_YN = 'N', Pending_Deactivate_YN = 'Y', Change_To_ID is null. 
    ''' </summary> 
    Public Sub SetWhere_Approved_Is_N_Or_Pending_Deactivate()

        'add brackets around 3 where criteria terms 
        Dim cr1 = MyBase.DataQuery.NewQueryCriteria()
        ' None of the three criterion objects is passed to AddCriteria; each is set up in place
        ' after NewQueryCriteria returns it. Their creation order therefore decides which terms
        ' get the opening bracket, the OR and the closing bracket, and reordering the three Dim
        ' lines would move those flags onto the wrong columns.
        With cr1
            .colname = "Approved_YN"
            ' Approved_YN is compared with the literal "N" as a string value, and no DataType is
            ' set on this criterion.
            .value = "N"
            .op = DataqueryOps._Equals
            .DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
            ' This opens the bracket that cr2 closes. Keeping the OR terms inside one group stops
            ' them from widening any AND criteria the caller has already added.
            .StartParen = True

        End With
        ' cr2 both closes the bracket and carries the AND that attaches cr3, so the Change_To_ID
        ' test sits outside the bracket and applies to every row that either flag test lets
        ' through.
        Dim cr2 = MyBase.DataQuery.NewQueryCriteria()
        With cr2
            .colname = "Pending_Deactivate_YN"
            .value = "Y"
            .op = DataqueryOps._Equals
            ' Each term's condition joins it to the next: (Approved_YN = 'N' or
            ' Pending_Deactivate_YN = 'Y') and Change_To_ID is null.
            .DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
            .EndParen = True
        End With
        ' cr3 gets no value, because a null test needs only the column and the operator, and no
        ' condition of its own. Worked case: Approved_YN 'Y', Pending_Deactivate_YN 'Y' and a null
        ' Change_To_ID match. Approved_YN 'N' with Change_To_ID 42 does not match, because the AND
        ' after the bracket still requires the null.
        Dim cr3 = MyBase.DataQuery.NewQueryCriteria()
        With cr3
            .colname = "Change_To_ID"
            .op = DataqueryOps.IsNull
        End With


    End Sub


#Region "Punch_ID"
    ''' <summary>
    ''' Adds where criteria of Punch_ID 
    ''' </summary>
    Public Sub SetWhere_Punch_ID_Equals(ByVal value As String)
        ' The checks run left to right under AndAlso, so Trim is reached only after Nothing is
        ' ruled out, and IsNumeric runs only on non-blank text. "   " trims to empty and "abc"
        ' fails IsNumeric; both return without adding a criterion or raising an error.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
            ' Zero means no filter here: "0", "0.00" and " 0 " all give CDbl 0 and add nothing, so
            ' this method cannot select Punch_ID 0. A value such as "12" goes on to CDec and is
            ' sent as 12D with the "Decimal" type tag.
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Punch_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike Equals, this has no zero check, so "0" adds a Punch_ID GreaterThan 0 criterion. The
    ''' value reaches AddCriteria as the original untrimmed string rather than a Decimal, and only
    ''' the "Decimal" tag describes its type; " 7 " passes IsNumeric and is sent as " 7 ".
    ''' </summary>
    Public Sub SetWhere_Punch_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Punch_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds no criterion, and the list must not be Nothing because Count is read
    ''' without a check. Entries are not passed through IsNumeric or Trim, so the strings the caller
    ''' supplies become the IN values exactly as they are.
    ''' </summary>
    Public Sub SetWhere_Punch_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim vCriteria = MyBase.DataQuery.NewQueryCriteria()
            vCriteria.colname = "Punch_ID"
            vCriteria.op = DataqueryOps.InQuery
            vCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input, so each call adds a criterion. String.Empty only fills the value argument;
    ''' the IsNull operator carries the test.
    ''' </summary>
    Public Sub SetWhere_Punch_ID_IsNull()
        m_DataQuery.AddCriteria("Punch_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Same shape as the IsNull method: no input, an unconditional AddCriteria call, and
    ''' String.Empty in the value slot with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Punch_ID_IsNotNull()
        m_DataQuery.AddCriteria("Punch_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Punch_DT"
    ''' <summary>
    ''' Adds where criteria of Punch_DT 
    ''' </summary>
    Public Sub SetWhere_Punch_DT_Equals(ByVal value As String)
        ' IsDate and CDate parse with the current culture's date settings, so the same text can
        ' resolve to a different day on a machine with other regional settings. No TruncDate is
        ' set on this path, which is what separates it from SetWhere_Punch_DT_DateTrunc.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Punch_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Punch_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument form fixes TruncDateField at True, so callers that leave the flag out
        ' always get the truncated variant.
        SetWhere_Punch_DT_Range(StartValue, EndValue, True)
    End Sub

    'Do we want to apply the truncate to a date range???
    Public Sub SetWhere_Punch_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' StartValue alone decides whether anything is added: Nothing or blank returns at once,
        ' even when EndValue holds a valid date. EndValue is optional and is never trimmed or
        ' null-checked before IsDate sees it.
        If StartValue IsNot Nothing AndAlso (Not String.IsNullOrEmpty(StartValue.Trim())) Then
            ' When both strings parse, one Between criterion is built with the start in value and
            ' the end in Endvalue. The two are not swapped, so an end earlier than the start is
            ' sent as given.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Punch_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                ' Reached when only the start parses. An EndValue that is Nothing, blank or not a
                ' date makes IsDate return False, and the method falls back to an equality test on
                ' the start date rather than an open-ended range. A start that fails IsDate skips
                ' both branches and adds nothing.
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Punch_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the same criterion as the single-date branch of SetWhere_Punch_DT_Range, but with
    ''' TruncDate always True. It goes through NewQueryCriteria, which lets it set TruncDate, a
    ''' field that no AddCriteria call in this file passes.
    ''' </summary>
    Public Sub SetWhere_Punch_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Punch_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Takes a DateTime, which cannot be Nothing, so there is no parsing or blank check and each
    ''' call adds a criterion. Pairing it with SetWhere_Punch_DT_LessThan gives a two-sided window
    ''' built from two separate terms instead of one Between.
    ''' </summary>
    Public Sub SetWhere_Punch_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Punch_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' The caller must convert text to a DateTime first. The string-taking Equals and Range methods
    ''' drop unparseable input without an error, whereas here the conversion, and any failure,
    ''' happens before the call.
    ''' </summary>
    Public Sub SetWhere_Punch_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Punch_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Punch_DT_IsNull()
        ' Uses the "DateTime" tag with an empty value; the operator alone decides the test.
        m_DataQuery.AddCriteria("Punch_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Punch_DT_IsNotNull()
        m_DataQuery.AddCriteria("Punch_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Ref_Punch_CD"

    Public Sub SetWhere_Ref_Punch_CD_Equals(ByVal value As String)
        ' The blank check runs on a trimmed copy, but the untrimmed value is what gets sent, so
        ' "AB " keeps its trailing space in the criterion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    'Contains
    Public Sub SetWhere_Ref_Punch_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the fifth argument;
            ' among this column's single-operator methods, only Equals leaves it off.
            m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    'StartsWith
    Public Sub SetWhere_Ref_Punch_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' A one-character value such as "A" is accepted; there is no minimum length beyond
            ' being non-blank after trimming.
            m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    'EndsWith
    Public Sub SetWhere_Ref_Punch_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Punch_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Produces the same AddCriteria call as the "ENC" branch of SetWhere_Ref_Punch_CD
            ' below, so either route gives an identical criterion.
            m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Punch_CD(ByVal value As String, ByVal QueryOption As String)
        ' Maps a short option code to one of the single-operator calls above: "C" Contains, "E" or
        ' empty Equals, "SW" StartsWith, "EW" EndsWith, "ENC" the flagged Equals. The value guard
        ' wraps the whole dispatch, so a blank value adds nothing whatever the option is, and a
        ' code matching no branch, such as "X", also adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then  'Contains
                m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then ' "Equals", defaut when action is not set 
                ' Reached for "E" and for String.Empty. Because VB's = operator treats Nothing as
                ' equal to an empty string, a QueryOption of Nothing also lands here and adds a
                ' plain Equals instead of being skipped.
                m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then  'StartsWith
                m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then  'EndsWith
                m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then  'Equals no case
                ' Adds the flagged Equals, the same criterion SetWhere_Ref_Punch_CD_EqualsNoCase
                ' builds.
                m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The codes go into StaticInValues without trimming, deduplication or blank checks. A list
    ''' with a single entry still builds an InQuery criterion rather than an equality test.
    ''' </summary>
    Public Sub SetWhere_Ref_Punch_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim vCriteria = MyBase.DataQuery.NewQueryCriteria()
            vCriteria.colname = "Ref_Punch_CD"
            vCriteria.op = DataqueryOps.InQuery
            vCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Ref_Punch_CD_IsNull()
        ' Each call adds a criterion, and nothing here prevents the same null test from being
        ' added twice if the method is called again.
        m_DataQuery.AddCriteria("Ref_Punch_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Punch_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Punch_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "UserID"
    ''' <summary>
    ''' Adds where criteria of UserID 
    ''' </summary>
    Public Sub SetWhere_UserID_Equals(ByVal value As String)
        ' Same three-step guard as the other numeric columns. IsNumeric accepts forms such as "-3"
        ' and "1E3", so both pass here; CDec below turns "1E3" into 1000D.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
            ' A zero-valued string adds nothing. "-3" is non-zero and is sent as -3D, so negative
            ' values still filter.
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("UserID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    Public Sub SetWhere_UserID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
            ' The string is sent unconverted: "1E3" reaches AddCriteria as "1E3" with the
            ' "Decimal" tag, whereas Equals would have sent 1000D.
            m_DataQuery.AddCriteria("UserID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_UserID_IN_List(ByVal values As List(Of String))
        ' Requires a non-Nothing list; an empty one adds nothing, and the entries are used without
        ' numeric validation.
        If values.Count > 0 Then
            Dim vCriteria = MyBase.DataQuery.NewQueryCriteria()
            vCriteria.colname = "UserID"
            vCriteria.op = DataqueryOps.InQuery
            vCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_UserID_IsNull()
        ' No input, so each call adds a UserID null criterion with the "Decimal" tag.
        m_DataQuery.AddCriteria("UserID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_UserID_IsNotNull()
        m_DataQuery.AddCriteria("UserID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Creat_BY"
    ''' <summary>
    ''' Adds where criteria of Creat_BY 
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        ' Passes no fifth argument, so it differs from SetWhere_Creat_BY_EqualsNoCase only by that
        ' missing True.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    'Contains
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The value is sent untrimmed: " ab" searched with Contains keeps its leading space.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    'StartsWith
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' StartsWith also carries the True flag; values that are blank after trimming are
            ' rejected by the guard above.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    'EndsWith
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Worked cases: ("ab", "SW") adds a flagged StartsWith on Creat_BY; ("ab", "") and ("ab",
    ''' Nothing) add a plain Equals; ("", "C") adds nothing, because the value guard runs before the
    ''' option is read.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then  'Contains
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then ' "Equals", defaut when action is not set 
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then  'StartsWith
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then  'EndsWith
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then  'Equals no case
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        ' An empty list adds no criterion; otherwise the caller's strings become the IN values on
        ' Creat_BY as they stand.
        If values.Count > 0 Then
            Dim vCriteria = MyBase.DataQuery.NewQueryCriteria()
            vCriteria.colname = "Creat_BY"
            vCriteria.op = DataqueryOps.InQuery
            vCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_IsNull()
        ' Uses the "String" tag; String.Empty only fills the value argument.
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Creat_DT"
    ''' <summary>
    ''' Adds where criteria of Creat_DT 
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' No truncation is requested here. A string with a time part keeps that time, and a
        ' date-only string parses to midnight, so matches depend on how the stored values carry
        ' time.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Delegates with True, so Creat_DT ranges are truncated unless the three-argument overload
        ' is called with False.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    'Do we want to apply the truncate to a date range???
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' As with the other ranges, a blank or Nothing start adds nothing even when the end is a
        ' valid date.
        If StartValue IsNot Nothing AndAlso (Not String.IsNullOrEmpty(StartValue.Trim())) Then
            ' Two valid strings give one Between criterion. TruncDateField is copied unchanged
            ' onto whichever criterion is built, in both branches.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                ' Falls back to equality on StartValue when EndValue is missing or does not parse;
                ' this branch also sets DataType to "DateTime" explicitly.
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        ' Blank, Nothing or unparseable text adds nothing; a valid date gives an equality
        ' criterion with TruncDate always True.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Creat_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        ' Each call adds a criterion; the DateTime arrives already typed, so nothing can be
        ' rejected here.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
        ' Combined with SetWhere_Creat_DT_GreaterThan, this gives a window whose bounds are two
        ' separate criteria.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Mod_BY"
    ''' <summary>
    ''' Adds where criteria of Mod_BY 
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        ' Only Nothing and whitespace-only values are skipped; any other text, including a single
        ' character, becomes an Equals criterion on Mod_BY.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    'Contains
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Carries the True flag, like the other partial-match methods for Mod_BY.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    'StartsWith
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The untrimmed value is used, so trailing spaces in the input become part of the
            ' prefix.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    'EndsWith
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EndsWith uses the same True flag and the same non-blank guard as the other Mod_BY
            ' text methods.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        ' The option strings are compared exactly as written, so a code must be one of "C", "E",
        ' "SW", "EW" or "ENC", or be empty or Nothing for Equals, to add a criterion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then  'Contains
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then ' "Equals", defaut when action is not set 
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then  'StartsWith
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then  'EndsWith
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then  'Equals no case
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a non-empty one hands the caller's list to StaticInValues on
        ' Mod_BY.
        If values.Count > 0 Then
            Dim vCriteria = MyBase.DataQuery.NewQueryCriteria()
            vCriteria.colname = "Mod_BY"
            vCriteria.op = DataqueryOps.InQuery
            vCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_IsNull()
        ' Adds a Mod_BY null test each time it is called.
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Mod_DT"
    ''' <summary>
    ''' Adds where criteria of Mod_DT 
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
            ' CDate runs only after IsDate succeeds, so parsing cannot fail here; text that IsDate
            ' rejects adds nothing.
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Supplies True for TruncDateField, matching the other two-argument Range overloads.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    'Do we want to apply the truncate to a date range???
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' StartValue is the gate for the whole method; EndValue is consulted only after the start
        ' has passed the non-blank check.
        If StartValue IsNot Nothing AndAlso (Not String.IsNullOrEmpty(StartValue.Trim())) Then
            ' Both dates valid: Between on Mod_DT, start in value and end in Endvalue, with no
            ' reordering of the two.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                ' Start valid but end missing or unparseable: an equality test on the start date,
                ' with the same truncation flag as the Between branch.
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        ' The single-date equality with truncation forced on; unlike SetWhere_Mod_DT_Equals, it
        ' sets TruncDate and goes through NewQueryCriteria.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Mod_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        ' No validation, because the parameter is already a DateTime; each call adds one
        ' criterion.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        ' The counterpart of GreaterThan; the caller converts text to DateTime before calling.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNull()
        ' No input, so the Mod_DT null test is added on every call.
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Mod_Client_DT"
    ''' <summary>
    ''' Adds where criteria of Mod_Client_DT 
    ''' </summary>
    Public Sub SetWhere_Mod_Client_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
            ' Same parse-then-compare path as the other date Equals methods; culture-dependent
            ' parsing applies to this column too.
            m_DataQuery.AddCriteria("Mod_Client_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_Client_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Delegates with truncation on, like every two-argument Range overload in this class.
        SetWhere_Mod_Client_DT_Range(StartValue, EndValue, True)
    End Sub

    'Do we want to apply the truncate to a date range???
    Public Sub SetWhere_Mod_Client_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Blank or Nothing StartValue adds nothing, regardless of EndValue.
        If StartValue IsNot Nothing AndAlso (Not String.IsNullOrEmpty(StartValue.Trim())) Then
            ' When both parse, one Between criterion covers the span; the start and end are sent
            ' in the order given.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Mod_Client_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                ' When only the start parses, the range narrows to an equality on that date rather
                ' than to an open-ended lower bound.
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Mod_Client_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    Public Sub SetWhere_Mod_Client_DT_DateTrunc(ByVal value As String)
        ' Truncated equality on Mod_Client_DT; input that IsDate rejects adds nothing.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Mod_Client_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    Public Sub SetWhere_Mod_Client_DT_GreaterThan(ByVal value As DateTime)
        ' The typed DateTime parameter means no guard is needed; each call adds a criterion.
        m_DataQuery.AddCriteria("Mod_Client_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Mod_Client_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_Client_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Mod_Client_DT_IsNull()
        ' Uses the "DateTime" tag with an empty value; the operator carries the test.
        m_DataQuery.AddCriteria("Mod_Client_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_Client_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_Client_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Mod_UTC_DT"

    Public Sub SetWhere_Mod_UTC_DT_Equals(ByVal value As String)
        ' CDate applies no time-zone conversion of its own to a plain date string, so the text is
        ' compared as parsed, subject to the current culture.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_UTC_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_UTC_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Truncation defaults to True here as well.
        SetWhere_Mod_UTC_DT_Range(StartValue, EndValue, True)
    End Sub

    Public Sub SetWhere_Mod_UTC_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' This overload follows the same rules as the other date ranges: the start is required and
        ' the end is optional.
        If StartValue IsNot Nothing AndAlso (Not String.IsNullOrEmpty(StartValue.Trim())) Then
            ' Both strings valid: a Between criterion on Mod_UTC_DT.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Mod_UTC_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                ' End missing or invalid: equality on the start date, with DataType set to
                ' "DateTime".
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Mod_UTC_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    Public Sub SetWhere_Mod_UTC_DT_DateTrunc(ByVal value As String)
        ' Forces TruncDate to True on an equality criterion, the same as the single-date branch of
        ' the range with truncation on.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Mod_UTC_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    Public Sub SetWhere_Mod_UTC_DT_GreaterThan(ByVal value As DateTime)
        ' Each call adds a criterion with no checks, because a DateTime parameter cannot be blank.
        m_DataQuery.AddCriteria("Mod_UTC_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Mod_UTC_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_UTC_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Mod_UTC_DT_IsNull()
        ' Adds a Mod_UTC_DT null test unconditionally.
        m_DataQuery.AddCriteria("Mod_UTC_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_UTC_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_UTC_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Name_TX"

    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        ' Only the trimmed copy is checked for blankness; the value is sent exactly as passed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    'Contains
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Carries the True flag; any non-blank fragment, however short, becomes a Contains
            ' criterion on Name_TX.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    'StartsWith
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    'EndsWith
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Same call as the "ENC" option of SetWhere_Name_TX.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' Worked case: ("Lee", "EW") adds a flagged EndsWith; ("Lee", "E") adds an Equals without
        ' the flag; ("  ", "E") adds nothing because the trimmed value is empty.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then  'Contains
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then ' "Equals", defaut when action is not set 
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then  'StartsWith
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then  'EndsWith
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then  'Equals no case
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        ' Entries are used as given; an empty list adds nothing and a Nothing list is not
        ' accepted.
        If values.Count > 0 Then
            Dim vCriteria = MyBase.DataQuery.NewQueryCriteria()
            vCriteria.colname = "Name_TX"
            vCriteria.op = DataqueryOps.InQuery
            vCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Name_TX_IsNull()
        ' The Name_TX null test is added on every call.
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Activ_YN"

    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        ' Any non-blank text is accepted, and nothing limits the value to one character or to a
        ' fixed set of letters.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    'Contains
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Partial matching on this column follows the same pattern as the longer text columns,
            ' with the True flag.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    'StartsWith
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    'EndsWith
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        ' Dispatch works as for the other text columns; with a QueryOption of Nothing, Activ_YN
        ' gets a plain Equals.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then  'Contains
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then ' "Equals", defaut when action is not set 
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then  'StartsWith
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then  'EndsWith
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then  'Equals no case
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, which differs from matching no values: the query stays
        ' unfiltered on Activ_YN.
        If values.Count > 0 Then
            Dim vCriteria = MyBase.DataQuery.NewQueryCriteria()
            vCriteria.colname = "Activ_YN"
            vCriteria.op = DataqueryOps.InQuery
            vCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_IsNull()
        ' No input, so each call adds the null test.
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Client_TX"

    Public Sub SetWhere_Client_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Equals without the fifth argument; EqualsNoCase is the flagged form of the same
            ' comparison.
            m_DataQuery.AddCriteria("Client_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    'Contains
    Public Sub SetWhere_Client_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Non-blank values only; the untrimmed text is what reaches AddCriteria.
            m_DataQuery.AddCriteria("Client_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    'StartsWith
    Public Sub SetWhere_Client_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Client_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    'EndsWith
    Public Sub SetWhere_Client_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Client_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Client_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Client_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    Public Sub SetWhere_Client_TX(ByVal value As String, ByVal QueryOption As String)
        ' The value guard comes before the option check, so an empty value with any option adds
        ' nothing to Client_TX.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then  'Contains
                m_DataQuery.AddCriteria("Client_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then ' "Equals", defaut when action is not set 
                m_DataQuery.AddCriteria("Client_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then  'StartsWith
                m_DataQuery.AddCriteria("Client_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then  'EndsWith
                m_DataQuery.AddCriteria("Client_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then  'Equals no case
                m_DataQuery.AddCriteria("Client_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Client_TX_IN_List(ByVal values As List(Of String))
        ' The caller's list is assigned to StaticInValues only when it has at least one entry.
        If values.Count > 0 Then
            Dim vCriteria = MyBase.DataQuery.NewQueryCriteria()
            vCriteria.colname = "Client_TX"
            vCriteria.op = DataqueryOps.InQuery
            vCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Client_TX_IsNull()
        m_DataQuery.AddCriteria("Client_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Client_TX_IsNotNull()
        m_DataQuery.AddCriteria("Client_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Client_Address_TX"

    Public Sub SetWhere_Client_Address_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Same guard and untrimmed-value behaviour as the other text Equals methods.
            m_DataQuery.AddCriteria("Client_Address_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    'Contains
    Public Sub SetWhere_Client_Address_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Flagged Contains on Client_Address_TX; a value such as "St" is accepted because only
            ' blankness is checked.
            m_DataQuery.AddCriteria("Client_Address_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    'StartsWith
    Public Sub SetWhere_Client_Address_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Client_Address_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    'EndsWith
    Public Sub SetWhere_Client_Address_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Client_Address_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Client_Address_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Client_Address_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    Public Sub SetWhere_Client_Address_TX(ByVal value As String, ByVal QueryOption As String)
        ' Option codes map as for the other text columns; an unrecognised code adds nothing to
        ' Client_Address_TX.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then  'Contains
                m_DataQuery.AddCriteria("Client_Address_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then ' "Equals", defaut when action is not set 
                m_DataQuery.AddCriteria("Client_Address_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then  'StartsWith
                m_DataQuery.AddCriteria("Client_Address_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then  'EndsWith
                m_DataQuery.AddCriteria("Client_Address_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then  'Equals no case
                m_DataQuery.AddCriteria("Client_Address_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Client_Address_TX_IN_List(ByVal values As List(Of String))
        ' Values are not checked or trimmed before becoming the IN list.
        If values.Count > 0 Then
            Dim vCriteria = MyBase.DataQuery.NewQueryCriteria()
            vCriteria.colname = "Client_Address_TX"
            vCriteria.op = DataqueryOps.InQuery
            vCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Client_Address_TX_IsNull()
        m_DataQuery.AddCriteria("Client_Address_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Client_Address_TX_IsNotNull()
        m_DataQuery.AddCriteria("Client_Address_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "time_period_id"
    ''' <summary>
    ''' Adds where criteria of time_period_id 
    ''' </summary>
    Public Sub SetWhere_time_period_id_Equals(ByVal value As String)
        ' The same numeric guard as the other ID columns: Nothing, blank and non-numeric strings
        ' are skipped.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
            ' "0" adds nothing; "5" is sent as 5D with the "Decimal" tag.
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("time_period_id", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    Public Sub SetWhere_time_period_id_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
            ' The raw string goes to AddCriteria, and there is no zero check, so "0" does produce
            ' a criterion here.
            m_DataQuery.AddCriteria("time_period_id", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_time_period_id_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; entries are not validated as numbers.
        If values.Count > 0 Then
            Dim vCriteria = MyBase.DataQuery.NewQueryCriteria()
            vCriteria.colname = "time_period_id"
            vCriteria.op = DataqueryOps.InQuery
            vCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_time_period_id_IsNull()
        ' Adds the time_period_id null test on every call.
        m_DataQuery.AddCriteria("time_period_id", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_time_period_id_IsNotNull()
        m_DataQuery.AddCriteria("time_period_id", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Time_Period_End_DT"
    ''' <summary>
    ''' Adds where criteria of Time_Period_End_DT 
    ''' </summary>
    Public Sub SetWhere_Time_Period_End_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
            ' Culture-dependent parsing applies; text that IsDate rejects adds nothing.
            m_DataQuery.AddCriteria("Time_Period_End_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Time_Period_End_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Supplies True for TruncDateField.
        SetWhere_Time_Period_End_DT_Range(StartValue, EndValue, True)
    End Sub

    'Do we want to apply the truncate to a date range???
    Public Sub SetWhere_Time_Period_End_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Start required: a blank or Nothing start returns without adding anything.
        If StartValue IsNot Nothing AndAlso (Not String.IsNullOrEmpty(StartValue.Trim())) Then
            ' Both valid: Between on Time_Period_End_DT, in the order given.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Time_Period_End_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                ' Only the start valid: equality on Time_Period_End_DT at the start date.
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Time_Period_End_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    Public Sub SetWhere_Time_Period_End_DT_DateTrunc(ByVal value As String)
        ' Truncated equality; the value must pass IsDate first.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Time_Period_End_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    Public Sub SetWhere_Time_Period_End_DT_GreaterThan(ByVal value As DateTime)
        ' Typed input, no guard, one criterion per call.
        m_DataQuery.AddCriteria("Time_Period_End_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Time_Period_End_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Time_Period_End_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Time_Period_End_DT_IsNull()
        m_DataQuery.AddCriteria("Time_Period_End_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Time_Period_End_DT_IsNotNull()
        m_DataQuery.AddCriteria("Time_Period_End_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Time_Period_Start_DT"
    ''' <summary>
    ''' Adds where criteria of Time_Period_Start_DT 
    ''' </summary>
    Public Sub SetWhere_Time_Period_Start_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
            ' Same string-to-date path as the other Equals methods, with no truncation flag.
            m_DataQuery.AddCriteria("Time_Period_Start_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Time_Period_Start_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Delegates with True.
        SetWhere_Time_Period_Start_DT_Range(StartValue, EndValue, True)
    End Sub

    'Do we want to apply the truncate to a date range???
    Public Sub SetWhere_Time_Period_Start_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' The start is required, and the end alone never produces a criterion.
        If StartValue IsNot Nothing AndAlso (Not String.IsNullOrEmpty(StartValue.Trim())) Then
            ' Both dates parse: a Between on Time_Period_Start_DT.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Time_Period_Start_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                ' Only the start parses: equality on that date with the caller's truncation flag.
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Time_Period_Start_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    Public Sub SetWhere_Time_Period_Start_DT_DateTrunc(ByVal value As String)
        ' Forces TruncDate True on an equality criterion for Time_Period_Start_DT.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Time_Period_Start_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    Public Sub SetWhere_Time_Period_Start_DT_GreaterThan(ByVal value As DateTime)
        ' Each call adds a criterion; there is nothing to reject, because the value is already a
        ' DateTime.
        m_DataQuery.AddCriteria("Time_Period_Start_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Time_Period_Start_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Time_Period_Start_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Time_Period_Start_DT_IsNull()
        m_DataQuery.AddCriteria("Time_Period_Start_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Time_Period_Start_DT_IsNotNull()
        m_DataQuery.AddCriteria("Time_Period_Start_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Approved_YN"

    Public Sub SetWhere_Approved_YN_Equals(ByVal value As String)
        ' Added as its own term, separate from the bracketed Approved_YN test that
        ' SetWhere_Approved_Is_N_Or_Pending_Deactivate builds. Calling both puts two Approved_YN
        ' criteria on the query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Approved_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    'Contains
    Public Sub SetWhere_Approved_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Flagged Contains; any non-blank value is accepted for this column too.
            m_DataQuery.AddCriteria("Approved_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    'StartsWith
    Public Sub SetWhere_Approved_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Approved_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    'EndsWith
    Public Sub SetWhere_Approved_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Approved_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Approved_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Approved_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    Public Sub SetWhere_Approved_YN(ByVal value As String, ByVal QueryOption As String)
        ' A QueryOption of Nothing or String.Empty gives a plain Equals on Approved_YN.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then  'Contains
                m_DataQuery.AddCriteria("Approved_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then ' "Equals", defaut when action is not set 
                m_DataQuery.AddCriteria("Approved_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then  'StartsWith
                m_DataQuery.AddCriteria("Approved_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then  'EndsWith
                m_DataQuery.AddCriteria("Approved_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then  'Equals no case
                m_DataQuery.AddCriteria("Approved_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Approved_YN_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; entries pass through unchanged.
        If values.Count > 0 Then
            Dim vCriteria = MyBase.DataQuery.NewQueryCriteria()
            vCriteria.colname = "Approved_YN"
            vCriteria.op = DataqueryOps.InQuery
            vCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Approved_YN_IsNull()
        m_DataQuery.AddCriteria("Approved_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Approved_YN_IsNotNull()
        m_DataQuery.AddCriteria("Approved_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Change_From_ID"
    ''' <summary>
    ''' Adds where criteria of Change_From_ID 
    ''' </summary>
    Public Sub SetWhere_Change_From_ID_Equals(ByVal value As String)
        ' Nothing, blank and non-numeric strings are skipped by the guard.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
            ' A zero value is treated as no filter; any other number is sent as a Decimal.
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Change_From_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    Public Sub SetWhere_Change_From_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
            ' Sent as the original string with the "Decimal" tag; "0" is not filtered out here.
            m_DataQuery.AddCriteria("Change_From_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Change_From_ID_IN_List(ByVal values As List(Of String))
        ' Requires a non-Nothing list; an empty one adds nothing.
        If values.Count > 0 Then
            Dim vCriteria = MyBase.DataQuery.NewQueryCriteria()
            vCriteria.colname = "Change_From_ID"
            vCriteria.op = DataqueryOps.InQuery
            vCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Change_From_ID_IsNull()
        m_DataQuery.AddCriteria("Change_From_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Change_From_ID_IsNotNull()
        m_DataQuery.AddCriteria("Change_From_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Pending_Deactivate_YN"

    Public Sub SetWhere_Pending_Deactivate_YN_Equals(ByVal value As String)
        ' Non-blank values only, sent untrimmed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Pending_Deactivate_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    'Contains
    Public Sub SetWhere_Pending_Deactivate_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Pending_Deactivate_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    'StartsWith
    Public Sub SetWhere_Pending_Deactivate_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Pending_Deactivate_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    'EndsWith
    Public Sub SetWhere_Pending_Deactivate_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Pending_Deactivate_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Pending_Deactivate_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Pending_Deactivate_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    Public Sub SetWhere_Pending_Deactivate_YN(ByVal value As String, ByVal QueryOption As String)
        ' Pending_Deactivate_YN is also one of the two bracketed terms in
        ' SetWhere_Approved_Is_N_Or_Pending_Deactivate; a criterion added here is a separate,
        ' unbracketed term.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then  'Contains
                m_DataQuery.AddCriteria("Pending_Deactivate_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then ' "Equals", defaut when action is not set 
                m_DataQuery.AddCriteria("Pending_Deactivate_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then  'StartsWith
                m_DataQuery.AddCriteria("Pending_Deactivate_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then  'EndsWith
                m_DataQuery.AddCriteria("Pending_Deactivate_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then  'Equals no case
                m_DataQuery.AddCriteria("Pending_Deactivate_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Pending_Deactivate_YN_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing to Pending_Deactivate_YN.
        If values.Count > 0 Then
            Dim vCriteria = MyBase.DataQuery.NewQueryCriteria()
            vCriteria.colname = "Pending_Deactivate_YN"
            vCriteria.op = DataqueryOps.InQuery
            vCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Pending_Deactivate_YN_IsNull()
        m_DataQuery.AddCriteria("Pending_Deactivate_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Pending_Deactivate_YN_IsNotNull()
        m_DataQuery.AddCriteria("Pending_Deactivate_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Change_To_ID"
    ''' <summary>
    ''' Adds where criteria of Change_To_ID 
    ''' </summary>
    Public Sub SetWhere_Change_To_ID_Equals(ByVal value As String)
        ' Guarded like the other ID columns, so Nothing, blank and non-numeric input is ignored.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
            ' "0" adds nothing, so this method cannot look for Change_To_ID 0; a non-zero value is
            ' sent through CDec.
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Change_To_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    Public Sub SetWhere_Change_To_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
            ' The unconverted string is sent, and a zero value is allowed.
            m_DataQuery.AddCriteria("Change_To_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Change_To_ID_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; entries are not checked as numbers.
        If values.Count > 0 Then
            Dim vCriteria = MyBase.DataQuery.NewQueryCriteria()
            vCriteria.colname = "Change_To_ID"
            vCriteria.op = DataqueryOps.InQuery
            vCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Change_To_ID_IsNull()
        ' The same null test that SetWhere_Approved_Is_N_Or_Pending_Deactivate builds as cr3, but
        ' added through AddCriteria with the "Decimal" tag and no bracket or condition settings.
        m_DataQuery.AddCriteria("Change_To_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Change_To_ID_IsNotNull()
        m_DataQuery.AddCriteria("Change_To_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Ref_Punch_Type_CD"

    Public Sub SetWhere_Ref_Punch_Type_CD_Equals(ByVal value As String)
        ' Only blankness is checked; the untrimmed code is what gets sent.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    'Contains
    Public Sub SetWhere_Ref_Punch_Type_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Flagged Contains; a one-letter fragment still becomes a criterion.
            m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    'StartsWith
    Public Sub SetWhere_Ref_Punch_Type_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    'EndsWith
    Public Sub SetWhere_Ref_Punch_Type_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Punch_Type_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Punch_Type_CD(ByVal value As String, ByVal QueryOption As String)
        ' Option codes map as for every text column here; anything outside them, apart from an
        ' empty or Nothing option, adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then  'Contains
                m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then ' "Equals", defaut when action is not set 
                m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then  'StartsWith
                m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then  'EndsWith
                m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then  'Equals no case
                m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Ref_Punch_Type_CD_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; entries become IN values unchanged.
        If values.Count > 0 Then
            Dim vCriteria = MyBase.DataQuery.NewQueryCriteria()
            vCriteria.colname = "Ref_Punch_Type_CD"
            vCriteria.op = DataqueryOps.InQuery
            vCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Ref_Punch_Type_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Punch_Type_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Punch_Type_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Punch_Type_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Ref_Punch_Type_Name_TX"

    Public Sub SetWhere_Ref_Punch_Type_Name_TX_Equals(ByVal value As String)
        ' The final text column follows the same rules: Nothing or whitespace is skipped and other
        ' text is sent as passed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Punch_Type_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    'Contains
    Public Sub SetWhere_Ref_Punch_Type_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Carries the True flag like the other partial-match methods.
            m_DataQuery.AddCriteria("Ref_Punch_Type_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    'StartsWith
    Public Sub SetWhere_Ref_Punch_Type_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Punch_Type_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    'EndsWith
    Public Sub SetWhere_Ref_Punch_Type_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Punch_Type_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Punch_Type_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Punch_Type_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Punch_Type_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' Worked case: ("Break", "C") adds a flagged Contains; ("Break", "Y") adds nothing,
        ' because "Y" matches no branch.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then  'Contains
                m_DataQuery.AddCriteria("Ref_Punch_Type_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then ' "Equals", defaut when action is not set 
                m_DataQuery.AddCriteria("Ref_Punch_Type_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then  'StartsWith
                m_DataQuery.AddCriteria("Ref_Punch_Type_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then  'EndsWith
                m_DataQuery.AddCriteria("Ref_Punch_Type_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then  'Equals no case
                m_DataQuery.AddCriteria("Ref_Punch_Type_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Ref_Punch_Type_Name_TX_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a non-empty one is handed to StaticInValues as given.
        If values.Count > 0 Then
            Dim vCriteria = MyBase.DataQuery.NewQueryCriteria()
            vCriteria.colname = "Ref_Punch_Type_Name_TX"
            vCriteria.op = DataqueryOps.InQuery
            vCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Ref_Punch_Type_Name_TX_IsNull()
        ' Adds the Ref_Punch_Type_Name_TX null test on every call.
        m_DataQuery.AddCriteria("Ref_Punch_Type_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Punch_Type_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Punch_Type_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region


End Class
