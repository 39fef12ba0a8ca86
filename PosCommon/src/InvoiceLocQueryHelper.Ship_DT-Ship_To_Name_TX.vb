' Builds the WHERE conditions for an invoice-location query, with one public method per column and
' comparison across the date, user, flag, name and address-ID columns. Each method adds at most
' one criterion to the inherited query object, either with a single AddCriteria call or by filling
' in a DataQueryCriteria returned by NewQueryCriteria. String inputs are checked first: Nothing,
' empty or whitespace-only values, and strings that IsDate or IsNumeric reject, make the method
' return without touching the query. This lets callers forward blank search fields directly. A
' caller combines conditions by calling several methods on the same helper.
Imports GalriVik
Partial Public Class InvoiceLocQueryHelper
    Inherits BaseQueryHelper
    ''' <summary>
    ''' Adds one Ship_DT criterion from two date strings. A blank or whitespace start adds nothing,
    ''' whatever the end holds. When both strings parse as dates the criterion is Between start and
    ''' end. When only the start parses, the end is dropped and an equality on the start date is
    ''' used instead. TruncDateField is copied to the criterion in both cases.
    ''' </summary>
    Public Sub SetWhere_Ship_DT_Range(ByVal StartValue As String, ByVal EndValue As String, TruncDateField As Boolean)

        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Example: a valid start with an empty or malformed end makes IsDate(EndValue) False,
            ' so control reaches the ElseIf and yields an exact match on the start date rather
            ' than an open-ended range. A malformed start fails both tests and adds nothing.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' All settings go onto the object NewQueryCriteria returned, and this method makes
                ' no further call with it.
                Dim C As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                C.colname = "Ship_DT"
                ' IsDate has already accepted both strings, so these CType conversions read them
                ' the same way and do not throw.
                C.value = CType(StartValue, Date)
                C.Endvalue = CType(EndValue, Date)
                C.op = DataqueryOps.Between
                C.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' Only the start date is used on this path; EndValue is ignored.
                Dim C As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                C.colname = "Ship_DT"
                C.value = CType(StartValue, Date)
                C.op = DataqueryOps._Equals
                C.TruncDate = TruncDateField
                C.DataType = "DateTime"
            End If
        End If

    End Sub
    ''' <summary>
    ''' Adds an equality test on Ship_DT with TruncDate forced to True, so unlike the Range method
    ''' no caller flag can turn it off. Blank or unparseable input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ship_DT_DateTrunc(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim C As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            C.colname = "Ship_DT"
            C.value = CType(value, Date)
            C.op = DataqueryOps._Equals
            C.TruncDate = True
            C.DataType = "DateTime"
        End If

    End Sub
    ''' <summary>
    ''' Takes a typed Date, so there is no parsing or blank check and a criterion is always added. A
    ''' caller passing Nothing gets Date's default value, not a skipped filter.
    ''' </summary>
    Public Sub SetWhere_Ship_DT_GreaterThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Ship_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' Same as the GreaterThan method with the LessThan operator. Calling both gives two separate
    ''' criteria rather than one Between.
    ''' </summary>
    Public Sub SetWhere_Ship_DT_LessThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Ship_DT", value, "DateTime", DataqueryOps.LessThan)

    End Sub

    ''' <summary>
    ''' Adds the criterion unconditionally; nothing here checks for an existing Ship_DT criterion,
    ''' so repeated calls add repeated criteria.
    ''' </summary>
    Public Sub SetWhere_Ship_DT_IsNull()

        m_DataQuery.AddCriteria("Ship_DT", String.Empty, "DateTime", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Ship_DT_IsNotNull()

        m_DataQuery.AddCriteria("Ship_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Passes the parsed date straight to AddCriteria with no truncation argument, unlike
    ''' SetWhere_Due_DT_DateTrunc, which sets TruncDate to True.
    ''' </summary>
    Public Sub SetWhere_Due_DT_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Due_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>
    ''' Two-argument overload: forwards with TruncDateField = True, so callers that omit the flag
    ''' get a truncated range.
    ''' </summary>
    Public Sub SetWhere_Due_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Due_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same branching as the Ship_DT range method, on Due_DT: Between when both strings are dates,
    ''' equality on the start when only the start is, nothing when the start is blank or
    ''' unparseable.
    ''' </summary>
    Public Sub SetWhere_Due_DT_Range(ByVal StartValue As String, ByVal EndValue As String, TruncDateField As Boolean)

        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim C As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                C.colname = "Due_DT"
                C.value = CType(StartValue, Date)
                C.Endvalue = CType(EndValue, Date)
                C.op = DataqueryOps.Between
                C.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim C As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                C.colname = "Due_DT"
                C.value = CType(StartValue, Date)
                C.op = DataqueryOps._Equals
                C.TruncDate = TruncDateField
                C.DataType = "DateTime"
            End If
        End If

    End Sub
    ''' <summary>
    ''' Equality on Due_DT with TruncDate always True; blank or non-date input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Due_DT_DateTrunc(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim C As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            C.colname = "Due_DT"
            C.value = CType(value, Date)
            C.op = DataqueryOps._Equals
            C.TruncDate = True
            C.DataType = "DateTime"
        End If

    End Sub
    ''' <summary>
    ''' Typed Date input, so a criterion is always added with no validation.
    ''' </summary>
    Public Sub SetWhere_Due_DT_GreaterThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Due_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub
    Public Sub SetWhere_Due_DT_LessThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Due_DT", value, "DateTime", DataqueryOps.LessThan)

    End Sub

    ''' <summary>
    ''' Unconditional; each call appends another null test on Due_DT.
    ''' </summary>
    Public Sub SetWhere_Due_DT_IsNull()

        m_DataQuery.AddCriteria("Due_DT", String.Empty, "DateTime", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Due_DT_IsNotNull()

        m_DataQuery.AddCriteria("Due_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Equality on Creat_DT from a date string, with no truncation argument; blank or non-date
    ''' strings are skipped.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>
    ''' Defaults TruncDateField to True, matching the other two-argument range overloads.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Creat_DT range: Between when both ends parse, equality on the start when only it parses,
    ''' otherwise nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, TruncDateField As Boolean)

        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim C As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                C.colname = "Creat_DT"
                C.value = CType(StartValue, Date)
                C.Endvalue = CType(EndValue, Date)
                C.op = DataqueryOps.Between
                C.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim C As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                C.colname = "Creat_DT"
                C.value = CType(StartValue, Date)
                C.op = DataqueryOps._Equals
                C.TruncDate = TruncDateField
                C.DataType = "DateTime"
            End If
        End If

    End Sub
    ''' <summary>
    ''' Forces TruncDate to True on a single Creat_DT equality; invalid input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim C As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            C.colname = "Creat_DT"
            C.value = CType(value, Date)
            C.op = DataqueryOps._Equals
            C.TruncDate = True
            C.DataType = "DateTime"
        End If

    End Sub
    ''' <summary>
    ''' A typed Date cannot be blank, so this always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)

    End Sub

    Public Sub SetWhere_Creat_DT_IsNull()

        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()

        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' String columns share one pattern. A value that is Nothing, empty or only spaces adds
    ''' nothing; otherwise the untrimmed value goes to AddCriteria. Trim is used only for the test,
    ''' so a value with leading spaces is sent with those spaces.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass a trailing True to AddCriteria.
    ''' Plain Equals omits it, and that argument is the only difference between Equals and
    ''' EqualsNoCase.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub
    ''' <summary>
    ''' Chooses the operator from a short option code: "C" for Contains, "E" or empty for Equals,
    ''' "SW" for StartsWith, "EW" for EndsWith, and "ENC" for Equals with the trailing True
    ''' argument. Any other code adds nothing, even when the value is filled in.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' An empty option lands here before the later ENC test is reached. Because VB's =
                ' compares Nothing as an empty string, a QueryOption of Nothing also gives a plain
                ' Equals.
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Reached only for the literal code "ENC", since empty was already taken by the
                ' Equals branch.
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Adds an InQuery criterion whose values are the given list, set through StaticInValues. The
    ''' values argument must not be Nothing, since Count is read first. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim DC As DataQueryCriteria = DataQuery.NewQueryCriteria()
            DC.colname = "Creat_BY"
            DC.op = DataqueryOps.InQuery
            DC.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional null test on Creat_BY; each call adds another criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()

        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()

        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Equality on Mod_DT from a date string, sent without a truncation argument; invalid or blank
    ''' input is skipped.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>
    ''' Forwards with TruncDateField = True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Mod_DT range, with the same three outcomes as the other range methods: Between, start-only
    ''' equality, or nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, TruncDateField As Boolean)

        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim C As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                C.colname = "Mod_DT"
                C.value = CType(StartValue, Date)
                C.Endvalue = CType(EndValue, Date)
                C.op = DataqueryOps.Between
                C.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim C As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                C.colname = "Mod_DT"
                C.value = CType(StartValue, Date)
                C.op = DataqueryOps._Equals
                C.TruncDate = TruncDateField
                C.DataType = "DateTime"
            End If
        End If

    End Sub
    ''' <summary>
    ''' Mod_DT equality with TruncDate fixed at True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim C As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            C.colname = "Mod_DT"
            C.value = CType(value, Date)
            C.op = DataqueryOps._Equals
            C.TruncDate = True
            C.DataType = "DateTime"
        End If

    End Sub
    ''' <summary>
    ''' Always adds a criterion, since the Date parameter needs no validation.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)

    End Sub

    Public Sub SetWhere_Mod_DT_IsNull()

        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()

        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Exact Mod_BY match with no trailing flag; blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If

    End Sub
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Same as SetWhere_Mod_BY_Equals except for the trailing True passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub
    ''' <summary>
    ''' Same option codes as SetWhere_Creat_BY: "C", "E"/empty, "SW", "EW", "ENC". Unknown codes add
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
    ''' Requires a non-Nothing list; an empty list adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim DC As DataQueryCriteria = DataQuery.NewQueryCriteria()
            DC.colname = "Mod_BY"
            DC.op = DataqueryOps.InQuery
            DC.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_IsNull()

        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()

        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Activ_YN is matched as a string like the other text columns, and nothing here limits which
    ''' values may be passed.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If

    End Sub
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Differs from the Equals method only by the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub
    ''' <summary>
    ''' Option-code dispatch for Activ_YN. For example, value "Y" with option "SW" adds a StartsWith
    ''' criterion, while option "X" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
    ''' Non-empty list required for a criterion; Nothing is not accepted, because Count is read
    ''' first.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim DC As DataQueryCriteria = DataQuery.NewQueryCriteria()
            DC.colname = "Activ_YN"
            DC.op = DataqueryOps.InQuery
            DC.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_IsNull()

        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()

        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Exact match on Bill_To_Name_TX; whitespace-only input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Name_TX_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>
    ''' Substring search on Bill_To_Name_TX, passing the trailing True like the other pattern
    ''' operators.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Name_TX_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub

    Public Sub SetWhere_Bill_To_Name_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub
    Public Sub SetWhere_Bill_To_Name_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Bill_To_Name_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub
    ''' <summary>
    ''' Option-code dispatch for Bill_To_Name_TX. For example, "C" with value "Smith" adds a
    ''' Contains criterion carrying the trailing True.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Name_TX(ByVal value As String, QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Names in the list are used as given; entries are not trimmed or checked for blanks.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim DC As DataQueryCriteria = DataQuery.NewQueryCriteria()
            DC.colname = "Bill_To_Name_TX"
            DC.op = DataqueryOps.InQuery
            DC.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Bill_To_Name_TX_IsNull()

        m_DataQuery.AddCriteria("Bill_To_Name_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Bill_To_Name_TX_IsNotNull()

        m_DataQuery.AddCriteria("Bill_To_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Adds an equality on the numeric Bill_To_Address_ID. The string must pass IsNumeric, and a
    ''' value that converts to zero is skipped, so "0" or "0.00" adds nothing, while "12" adds
    ''' Bill_To_Address_ID = 12 as a Decimal.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Address_ID_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The zero test converts with CDbl, while the value stored in the criterion is
            ' converted separately with CDec.
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Bill_To_Address_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Only IsNumeric screens the input here. The string itself, not a converted number, is passed
    ''' with the "Decimal" tag, and zero is not excluded as it is in the equality method.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Address_ID_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Bill_To_Address_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If

    End Sub

    ''' <summary>
    ''' The IDs stay strings in StaticInValues, and no IsNumeric check is applied to the entries. An
    ''' empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Address_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim DC As DataQueryCriteria = DataQuery.NewQueryCriteria()
            DC.colname = "Bill_To_Address_ID"
            DC.op = DataqueryOps.InQuery
            DC.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Bill_To_Address_ID, added on every call.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Address_ID_IsNull()

        m_DataQuery.AddCriteria("Bill_To_Address_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Bill_To_Address_ID_IsNotNull()

        m_DataQuery.AddCriteria("Bill_To_Address_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Exact match on Ship_To_Name_TX; blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Name_TX_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>
    ''' Substring match with the trailing True, following the Contains pattern used for the other
    ''' name columns.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Name_TX_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub

    Public Sub SetWhere_Ship_To_Name_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub
    Public Sub SetWhere_Ship_To_Name_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Ship_To_Name_TX equality that differs from the Equals method only by the trailing True
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Name_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

End Class
