' Builds filter conditions for ticket-type rows by appending criteria to the query object held by
' BaseQueryHelper, and sets the default sort to Ticket_Name_TX. Each column gets the same family
' of methods: equality and text-match filters, a dispatcher that picks one of them from an option
' code, an IN-list filter and null or not-null tests, plus parsed-date filters for the two date
' columns. Every call appends one criterion (two for the grouped Hidden_YN filter), so a caller
' sets up the whole filter by calling several methods on one instance before the base class runs
' the query. String-valued methods quietly add nothing for Nothing or whitespace-only input, so
' callers can pass raw form fields without checking them first.
Imports GalriVik

Public Class RefTicketTypeQueryHelper
    Inherits BaseQueryHelper
    ''' <summary>
    ''' Adds two criteria on Hidden_YN that are bracketed as one group: the column is null or equals
    ''' N. Rows whose hidden flag was never set are kept together with rows explicitly marked N.
    ''' </summary>
    Public Sub SetWhere_Hidden_YN_IsNull_Or_N()
        ' The first criterion opens the parenthesis and carries the _Or condition. It must be
        ' created before the closing one below, because NewQueryCriteria appends to the query in
        ' call order.
        With MyBase.DataQuery.NewQueryCriteria
            .colname = "Hidden_YN"
            .op = DataqueryOps.IsNull
            .DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
            .StartParen = True
        End With
        ' The second criterion closes the parenthesis, so criteria added before or after this
        ' method stay outside the grouped OR.
        With MyBase.DataQuery.NewQueryCriteria
            .colname = "Hidden_YN"
            .value = "N"
            .op = DataqueryOps._Equals
            .EndParen = True
        End With
    End Sub

    ''' <summary>
    ''' The base constructor must run first, so that the base query exists before any SetWhere
    ''' method appends to it.
    ''' </summary>
    Sub New()
        MyBase.New()
        ' Results are sorted by ticket name unless a caller changes OrderBy afterwards.
        OrderBy = "Ticket_Name_TX"
    End Sub
    ''' <summary>
    ''' Exact match on Ticket_CD through AddCriteria without the fifth argument, unlike the
    ''' Contains, StartsWith, EndsWith and EqualsNoCase variants, which pass True.
    ''' </summary>
    Sub SetWhere_Ticket_CD_Equals(ByVal value As String)
        ' Whitespace-only input is treated like Nothing and adds no criterion. The test uses a
        ' trimmed copy, but the original string is passed on, so " A1 " is matched with its
        ' spaces.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Ticket_CD", value, "String", DataqueryOps._Equals)
    End Sub
    Sub SetWhere_Ticket_CD_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Same column and guard as the Equals method. Only the operator changes, and the trailing
        ' True flag is passed.
        MyBase.m_DataQuery.AddCriteria("Ticket_CD", value, "String", DataqueryOps.Contains, True)
    End Sub
    Sub SetWhere_Ticket_CD_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Ticket_CD", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Sub SetWhere_Ticket_CD_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Ticket_CD", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Sub SetWhere_Ticket_CD_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Uses the same _Equals operator as SetWhere_Ticket_CD_Equals; the only difference is the
        ' extra True argument.
        MyBase.m_DataQuery.AddCriteria("Ticket_CD", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Dispatches on a short option code: C contains, E or empty equals, SW starts-with, EW
    ''' ends-with, ENC the equals call with the True flag. Any other code, including lowercase ones
    ''' such as "c", adds no criterion at all.
    ''' </summary>
    Sub SetWhere_Ticket_CD(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' The comparison is exact and case-sensitive, so only the upper-case codes match.
        If QueryOption = "C" Then 'means Contains
            MyBase.m_DataQuery.AddCriteria("Ticket_CD", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' equals
            MyBase.m_DataQuery.AddCriteria("Ticket_CD", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then ' startswith
            MyBase.m_DataQuery.AddCriteria("Ticket_CD", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then ' endswith
            MyBase.m_DataQuery.AddCriteria("Ticket_CD", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'means equals no case sens
            MyBase.m_DataQuery.AddCriteria("Ticket_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Builds an InQuery criterion from a fixed list of codes, so rows match when Ticket_CD is any
    ''' of them.
    ''' </summary>
    Sub SetWhere_Ticket_CD_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing, because Count is read without a check. An empty list adds
        ' nothing, so it never filters every row out.
        If values.Count <= 0 Then Exit Sub
        With MyBase.DataQuery.NewQueryCriteria
            .colname = "Ticket_CD"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub

    ''' <summary>
    ''' For null tests the value argument is only a placeholder. String.Empty is passed, and the
    ''' operator alone decides the condition.
    ''' </summary>
    Sub SetWhere_Ticket_CD_IsNull()
        MyBase.m_DataQuery.AddCriteria("Ticket_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Sub SetWhere_Ticket_CD_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("Ticket_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The Ticket_Name_TX methods follow the same pattern as the Ticket_CD ones: whitespace guard,
    ''' then one AddCriteria call whose operator and True flag vary by method.
    ''' </summary>
    Sub SetWhere_Ticket_Name_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Ticket_Name_TX", value, "String", DataqueryOps._Equals)
    End Sub
    Sub SetWhere_Ticket_Name_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Ticket_Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Sub SetWhere_Ticket_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Ticket_Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Sub SetWhere_Ticket_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Ticket_Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Sub SetWhere_Ticket_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Ticket_Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Same option-code dispatch as SetWhere_Ticket_CD: E, empty or Nothing gives plain equals,
    ''' C/SW/EW/ENC pass the True flag, and unknown codes add nothing.
    ''' </summary>
    Sub SetWhere_Ticket_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then 'means Contains
            MyBase.m_DataQuery.AddCriteria("Ticket_Name_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' equals
            MyBase.m_DataQuery.AddCriteria("Ticket_Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then ' startswith
            MyBase.m_DataQuery.AddCriteria("Ticket_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then ' endswith
            MyBase.m_DataQuery.AddCriteria("Ticket_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'means equals no case sens
            MyBase.m_DataQuery.AddCriteria("Ticket_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Ticket_Name_TX. The list is attached as StaticInValues and, as with the other IN
    ''' filters, an empty list is ignored while a Nothing list is not checked.
    ''' </summary>
    Sub SetWhere_Ticket_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub
        With MyBase.DataQuery.NewQueryCriteria
            .colname = "Ticket_Name_TX"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub

    ''' <summary>
    ''' Null test on the name column. The empty string is a placeholder and the operator decides the
    ''' condition.
    ''' </summary>
    Sub SetWhere_Ticket_Name_TX_IsNull()
        MyBase.m_DataQuery.AddCriteria("Ticket_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Sub SetWhere_Ticket_Name_TX_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("Ticket_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The Ticket_TX filters repeat the Ticket_CD pattern on this column: blank input is skipped,
    ''' and the untrimmed value is passed to AddCriteria.
    ''' </summary>
    Sub SetWhere_Ticket_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Ticket_TX", value, "String", DataqueryOps._Equals)
    End Sub
    Sub SetWhere_Ticket_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Ticket_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Sub SetWhere_Ticket_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Ticket_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Sub SetWhere_Ticket_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Ticket_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Sub SetWhere_Ticket_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Ticket_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Option-code dispatch for Ticket_TX. For example, ("abc", "SW") adds a StartsWith criterion
    ''' with the True flag, and ("abc", "X") adds nothing.
    ''' </summary>
    Sub SetWhere_Ticket_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then 'means Contains
            MyBase.m_DataQuery.AddCriteria("Ticket_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' equals
            MyBase.m_DataQuery.AddCriteria("Ticket_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then ' startswith
            MyBase.m_DataQuery.AddCriteria("Ticket_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then ' endswith
            MyBase.m_DataQuery.AddCriteria("Ticket_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'means equals no case sens
            MyBase.m_DataQuery.AddCriteria("Ticket_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds an IN filter for Ticket_TX. Count is read without a Nothing check, and an empty list
    ''' adds no criterion.
    ''' </summary>
    Sub SetWhere_Ticket_TX_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub
        With MyBase.DataQuery.NewQueryCriteria
            .colname = "Ticket_TX"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub

    Sub SetWhere_Ticket_TX_IsNull()
        MyBase.m_DataQuery.AddCriteria("Ticket_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Sub SetWhere_Ticket_TX_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("Ticket_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The date arrives as text. A value that IsDate rejects is skipped silently rather than
    ''' raising an error, so a typo in a date field simply drops the filter.
    ''' </summary>
    Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsDate(value) = False Then Exit Sub
        ' CDate parses with the current culture, so the same text can give different dates on
        ' machines with different regional settings. The criterion is typed DateTime with no
        ' TruncDate set, unlike SetWhere_Creat_DT_DateTrunc.
        MyBase.m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' The two-argument overload always asks for date truncation by passing True.
    ''' </summary>
    Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Gives a Between criterion when both ends parse, falls back to an equals criterion on the
    ''' start date when only the start parses, and adds nothing otherwise.
    ''' </summary>
    Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue is guarded here. EndValue may be Nothing or empty, and IsDate then
        ' returns False, which sends control to the single-date branch.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub
        ' Both values must parse for a range. The order of StartValue and EndValue is not checked,
        ' so they are passed to Between exactly as given.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            With MyBase.m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataqueryOps.Between
                .TruncDate = TruncDateField
            End With
            ' This early exit is needed, or the start date would also add a second equals
            ' criterion below and the query would carry both conditions.
            Exit Sub
        End If
        ' This fallback is reached when the end text is missing or does not parse: a valid start
        ' with an empty end becomes an equals filter on that single date. If neither value parses,
        ' no criterion is added.
        If IsDate(StartValue) Then
            With MyBase.m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(StartValue)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Matches one day on Creat_DT. TruncDate is forced True, and DataType is set explicitly
    ''' because NewQueryCriteria is filled field by field instead of through AddCriteria.
    ''' </summary>
    Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsDate(value) = False Then Exit Sub

        With MyBase.m_DataQuery.NewQueryCriteria
            .colname = "Creat_DT"
            .value = CDate(value)
            .op = DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With
    End Sub
    ''' <summary>
    ''' Takes a Date rather than text, so no parsing or blank check is done. The comparison is
    ''' strict, which leaves out the boundary value itself.
    ''' </summary>
    Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        MyBase.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Strict less-than on Creat_DT with the given Date. No TruncDate is set, so the time of day in
    ''' value takes part in the comparison.
    ''' </summary>
    Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        MyBase.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Null test on a DateTime column. The value argument is an unused placeholder, so String.Empty
    ''' is passed even though the type is DateTime.
    ''' </summary>
    Sub SetWhere_Creat_DT_IsNull()
        MyBase.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Sub SetWhere_Creat_DT_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The Creat_BY filters use the same guard and operators as the other text columns.
    ''' </summary>
    Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
    End Sub
    Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
    End Sub
    Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Option-code dispatch for Creat_BY. It follows the same rules as the other columns: the E
    ''' branch takes empty or Nothing codes, and unknown codes are ignored.
    ''' </summary>
    Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then 'means Contains
            MyBase.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' equals
            MyBase.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then ' startswith
            MyBase.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then ' endswith
            MyBase.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'means equals no case sens
            MyBase.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Creat_BY built through NewQueryCriteria with StaticInValues instead of
    ''' AddCriteria. It is skipped when the list is empty.
    ''' </summary>
    Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub
        With MyBase.DataQuery.NewQueryCriteria
            .colname = "Creat_BY"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub

    Sub SetWhere_Creat_BY_IsNull()
        MyBase.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Sub SetWhere_Creat_BY_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Equality on Mod_DT after IsDate validation. Unparseable text is skipped, and CDate uses the
    ''' current culture.
    ''' </summary>
    Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsDate(value) = False Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Defaults TruncDateField to True, as the Creat_DT overload does.
    ''' </summary>
    Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same flow as the Creat_DT range: Between when both ends parse, a single-date equals when
    ''' only the start parses, nothing when the start is blank or invalid.
    ''' </summary>
    Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub
        ' If only the end parses, for example a blank-looking but non-empty start such as "x" with
        ' a valid end, nothing is added, because the fallback below also needs a valid start.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            With MyBase.m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataqueryOps.Between
                .TruncDate = TruncDateField
            End With
            ' Stops here so that the range is not followed by an extra equals criterion on the
            ' start date.
            Exit Sub
        End If
        ' TruncDate comes from the caller in this fallback, so with False the equals test compares
        ' the full date and time.
        If IsDate(StartValue) Then
            With MyBase.m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CDate(StartValue)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Matches one day on Mod_DT with TruncDate forced True, whatever time of day the parsed value
    ''' carries.
    ''' </summary>
    Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsDate(value) = False Then Exit Sub

        With MyBase.m_DataQuery.NewQueryCriteria
            .colname = "Mod_DT"
            .value = CDate(value)
            .op = DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With
    End Sub
    ''' <summary>
    ''' Strict greater-than on Mod_DT with an already-typed Date. No truncation is applied.
    ''' </summary>
    Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        MyBase.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        MyBase.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Null test on Mod_DT. String.Empty is only a placeholder value.
    ''' </summary>
    Sub SetWhere_Mod_DT_IsNull()
        MyBase.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Sub SetWhere_Mod_DT_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The Mod_BY filters repeat the text-column pattern. Only the plain Equals method omits the
    ''' True flag.
    ''' </summary>
    Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
    End Sub
    Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
    End Sub
    Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Option-code dispatch for Mod_BY. An unknown code, or a blank value with any code, leaves the
    ''' query unchanged.
    ''' </summary>
    Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then 'means Contains
            MyBase.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' equals
            MyBase.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then ' startswith
            MyBase.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then ' endswith
            MyBase.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'means equals no case sens
            MyBase.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Mod_BY. The list reference is assigned directly to StaticInValues after an
    ''' empty check.
    ''' </summary>
    Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub
        With MyBase.DataQuery.NewQueryCriteria
            .colname = "Mod_BY"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub

    Sub SetWhere_Mod_BY_IsNull()
        MyBase.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Sub SetWhere_Mod_BY_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The Activ_YN filters use the same text operators as the other columns. Nothing here limits
    ''' the value to particular letters, so any non-blank string is passed through.
    ''' </summary>
    Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
    End Sub
    Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Option-code dispatch for Activ_YN. For example, ("Y", "") takes the E branch and adds a
    ''' plain equals criterion.
    ''' </summary>
    Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then 'means Contains
            MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' equals
            MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then ' startswith
            MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then ' endswith
            MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'means equals no case sens
            MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Activ_YN. It is skipped when the list has no items.
    ''' </summary>
    Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub
        With MyBase.DataQuery.NewQueryCriteria
            .colname = "Activ_YN"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub

    Sub SetWhere_Activ_YN_IsNull()
        MyBase.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Sub SetWhere_Activ_YN_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The notes_tx filters keep the lower-case column name as written, and it is passed to the
    ''' query unchanged.
    ''' </summary>
    Sub SetWhere_notes_tx_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("notes_tx", value, "String", DataqueryOps._Equals)
    End Sub
    Sub SetWhere_notes_tx_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("notes_tx", value, "String", DataqueryOps.Contains, True)
    End Sub
    Sub SetWhere_notes_tx_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("notes_tx", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Sub SetWhere_notes_tx_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("notes_tx", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Sub SetWhere_notes_tx_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("notes_tx", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Option-code dispatch for notes_tx. It has the same branches, and the same silent no-op for
    ''' unknown codes, as every other column.
    ''' </summary>
    Sub SetWhere_notes_tx(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then 'means Contains
            MyBase.m_DataQuery.AddCriteria("notes_tx", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' equals
            MyBase.m_DataQuery.AddCriteria("notes_tx", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then ' startswith
            MyBase.m_DataQuery.AddCriteria("notes_tx", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then ' endswith
            MyBase.m_DataQuery.AddCriteria("notes_tx", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'means equals no case sens
            MyBase.m_DataQuery.AddCriteria("notes_tx", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on notes_tx, attached through StaticInValues. An empty list is ignored.
    ''' </summary>
    Sub SetWhere_notes_tx_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub
        With MyBase.DataQuery.NewQueryCriteria
            .colname = "notes_tx"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub

    Sub SetWhere_notes_tx_IsNull()
        MyBase.m_DataQuery.AddCriteria("notes_tx", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Sub SetWhere_notes_tx_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("notes_tx", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Single-criterion filters on Hidden_YN. Unlike SetWhere_Hidden_YN_IsNull_Or_N, these add one
    ''' criterion and no parentheses.
    ''' </summary>
    Sub SetWhere_Hidden_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Hidden_YN", value, "String", DataqueryOps._Equals)
    End Sub
    Sub SetWhere_Hidden_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Hidden_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Sub SetWhere_Hidden_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Hidden_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Sub SetWhere_Hidden_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Hidden_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Sub SetWhere_Hidden_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Hidden_YN", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Option-code dispatch for Hidden_YN. It adds at most one criterion, chosen by the first
    ''' matching branch.
    ''' </summary>
    Sub SetWhere_Hidden_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then 'means Contains
            MyBase.m_DataQuery.AddCriteria("Hidden_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' equals
            MyBase.m_DataQuery.AddCriteria("Hidden_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then ' startswith
            MyBase.m_DataQuery.AddCriteria("Hidden_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then ' endswith
            MyBase.m_DataQuery.AddCriteria("Hidden_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'means equals no case sens
            MyBase.m_DataQuery.AddCriteria("Hidden_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Hidden_YN. It is skipped for an empty list.
    ''' </summary>
    Sub SetWhere_Hidden_YN_IN_List(ByVal values As List(Of String))
        If values.Count <= 0 Then Exit Sub
        With MyBase.DataQuery.NewQueryCriteria
            .colname = "Hidden_YN"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub

    ''' <summary>
    ''' Null test on Hidden_YN alone. To keep null-or-N rows together, use
    ''' SetWhere_Hidden_YN_IsNull_Or_N instead.
    ''' </summary>
    Sub SetWhere_Hidden_YN_IsNull()
        MyBase.m_DataQuery.AddCriteria("Hidden_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Sub SetWhere_Hidden_YN_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("Hidden_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

End Class
