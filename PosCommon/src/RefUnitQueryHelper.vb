''' <summary>
''' Builds filter criteria for a query over unit reference rows by adding one condition per call to
''' the inherited m_DataQuery object. Each column has its own family of SetWhere methods: text
''' columns get exact, contains, starts-with, ends-with and no-case forms, plus a dispatcher that
''' picks one from a short option code. Date columns get exact, range, truncated-date and
''' greater-than forms, and every column has an IsNull form. Most setters quietly skip null, empty
''' or whitespace-only input, and numeric or date input that does not parse, so a caller can pass
''' raw form fields straight through. Nothing here clears or runs the query; it only adds
''' conditions.
''' </summary>
Public Class RefUnitQueryHelper
    Inherits GalriVik.BaseQueryHelper

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Adds an exact-match condition on Unit_ID only when the text is a non-zero number. For
    ''' example, "12" passes every check and is added as the Decimal 12, while "0", "abc" or "   "
    ''' add nothing.
    ''' </summary>
    Public Sub SetWhere_Unit_ID_Equals(ByVal value As String)
        ' The checks are ordered so that each one is safe to evaluate: the null test guards Trim,
        ' and IsNumeric guards CDbl, because CDbl would throw on non-numeric text. A zero value is
        ' treated the same as no value.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Unit_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the equality form, this form accepts zero and passes the original string rather than
    ''' a converted Decimal. For example, "0" adds the condition Unit_ID greater than "0".
    ''' </summary>
    Public Sub SetWhere_Unit_ID_GreaterThan(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Unit_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Takes no input, so the null-test condition is always added.
    ''' </summary>
    Public Sub SetWhere_Unit_ID_IsNull()
        m_DataQuery.AddCriteria("Unit_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Whitespace-only text is rejected, but the untrimmed value is passed on. For example, " kg "
    ''' is matched with its spaces included.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The Contains, StartsWith, EndsWith and EqualsNoCase forms all pass a trailing True to
    ''' AddCriteria. The plain Equals form leaves it out.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_Contains(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Unit_Name_TX_StartsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Unit_Name_TX_EndsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' This form differs from SetWhere_Unit_Name_TX_Equals only by the trailing True argument,
    ''' which is what separates the two equality variants.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Chooses the match style from an option code: "C" for contains, "E" or an empty string for
    ''' exact, "SW" for starts-with, "EW" for ends-with, and "ENC" for no-case equality. Any other
    ''' code, including Nothing, adds no condition.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' The branches are tested in order, so the first one that matches decides the
            ' operator.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test unconditionally, with no value needed.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a condition only when IsDate accepts the text, and then passes it as a DateTime.
    ''' Because TruncDate is not set here, any time part in the input is part of the comparison.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value)) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Defaults TruncDateField to True, so the two-argument call compares dates only, not time of
    ''' day.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Builds a Between condition when both ends parse as dates. If only the start parses, it falls
    ''' back to an exact match on the start date. A missing or unparseable start adds nothing, even
    ''' if the end is valid.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If (Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim())) Then
            ' For example, "2/1" and "2/28" give a Between condition. The start "2/1" with an
            ' empty or bad end gives an exact match on the first date. IsDate returns False for
            ' Nothing, so a null end is safe here.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Instead of calling AddCriteria, this fills the fields of the criteria object
                ' returned by NewQueryCriteria. That lets it set Endvalue and TruncDate, which the
                ' AddCriteria calls in this class never pass.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = GalriVik.DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            Else
                ' This fallback is also reached when the start is not a date, so the second IsDate
                ' check is what stops an invalid start from being added.
                If IsDate(StartValue) Then
                    With m_DataQuery.NewQueryCriteria
                        .colname = "Creat_DT"
                        .value = CDate(StartValue)
                        .op = GalriVik.DataqueryOps._Equals
                        .TruncDate = TruncDateField
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same as the exact date match, but it always sets TruncDate to True and cannot be turned off.
    ''' For example, "3/5 14:30" matches the whole day 3/5, assuming TruncDate drops the time part.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value)) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' The value is already a Date, so there is no parsing or empty check. Every call adds the
    ''' condition, including one with the default Date value.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Adds the null test on Creat_DT unconditionally.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' The Creat_BY setters follow the same pattern as the Unit_Name_TX ones: they skip
    ''' whitespace-only input, pass the untrimmed value, and add the trailing True on every form
    ''' except plain Equals.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The dispatcher uses the same option codes as SetWhere_Unit_Name_TX. An empty code gives a
    ''' plain exact match, and an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test on Creat_BY unconditionally.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' The Mod_DT setters follow the Creat_DT ones step for step, differing only in the column
    ''' name. A change to one family usually needs the same change in the other.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value)) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Defaults to a date-only comparison, just like the Creat_DT range overload.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Adds Between when both ends parse as dates, an exact start-date match when only the start
    ''' parses, and nothing when the start is missing or invalid.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If (Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim())) Then
            ' The end value is never trimmed or null-tested; it is only tested with IsDate here.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = GalriVik.DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            Else
                ' This guard keeps an unparseable start from reaching CDate, which would throw.
                If IsDate(StartValue) Then
                    With m_DataQuery.NewQueryCriteria
                        .colname = "Mod_DT"
                        .value = CDate(StartValue)
                        .op = GalriVik.DataqueryOps._Equals
                        .TruncDate = TruncDateField
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Always compares on the truncated date. Use the Range overload with False if the time of day
    ''' must count.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value)) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' The parameter is a typed Date, so every call adds the condition with no validation.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' The Mod_BY text setters mirror the Creat_BY ones, differing only in the column name.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The first matching code wins, so an empty option is handled by the "E" branch as a
    ''' case-sensitive plain equality.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test on Mod_BY unconditionally.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Activ_YN is handled as free text, so values are not limited to particular letters here. Any
    ''' non-blank value is passed through as given.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The same option-code dispatch as the other text columns. For example, ("Y", "SW") adds a
    ''' starts-with condition, and ("Y", "X") adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test on Activ_YN unconditionally.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' This code-text column uses the same set of text setters as the other string columns, with
    ''' identical guards and operator choices.
    ''' </summary>
    Public Sub SetWhere_Invatron_Code_TX_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Invatron_Code_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Invatron_Code_TX_Contains(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Invatron_Code_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Invatron_Code_TX_StartsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Invatron_Code_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Invatron_Code_TX_EndsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Invatron_Code_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Invatron_Code_TX_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Invatron_Code_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Codes are compared case-sensitively by the VB "=" operator, so "c" or "sw" match no branch
    ''' and add nothing.
    ''' </summary>
    Public Sub SetWhere_Invatron_Code_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Invatron_Code_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Invatron_Code_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Invatron_Code_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Invatron_Code_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Invatron_Code_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test unconditionally.
    ''' </summary>
    Public Sub SetWhere_Invatron_Code_TX_IsNull()
        m_DataQuery.AddCriteria("Invatron_Code_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' The EDI_Code_TX setters repeat the same text pattern for this column.
    ''' </summary>
    Public Sub SetWhere_EDI_Code_TX_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("EDI_Code_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_EDI_Code_TX_Contains(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("EDI_Code_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_EDI_Code_TX_StartsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("EDI_Code_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_EDI_Code_TX_EndsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("EDI_Code_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_EDI_Code_TX_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("EDI_Code_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The dispatch is the same as for the other text columns: "C", "E" or empty, "SW", "EW" and
    ''' "ENC". Any other code adds no condition.
    ''' </summary>
    Public Sub SetWhere_EDI_Code_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("EDI_Code_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("EDI_Code_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("EDI_Code_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("EDI_Code_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("EDI_Code_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test on EDI_Code_TX unconditionally.
    ''' </summary>
    Public Sub SetWhere_EDI_Code_TX_IsNull()
        m_DataQuery.AddCriteria("EDI_Code_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

End Class
