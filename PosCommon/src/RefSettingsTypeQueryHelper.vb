Imports GalriVik

''' <summary>
''' Builds filter criteria on the inherited m_DataQuery for columns of the settings-type table. Text
''' and date setters ignore Nothing or whitespace-only input, so optional search fields can be
''' passed straight through without checks.
''' </summary>
Public Class RefSettingsTypeQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' The constructor only runs the base constructor, so m_DataQuery, which every setter below
    ''' writes to, comes from BaseQueryHelper and nothing here sets or replaces it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' The guard reads left to right with AndAlso, so value.Trim never runs on Nothing. Example: "
    ''' " trims to "" and adds nothing, while " A1 " passes and is sent as " A1 ".
    ''' </summary>
    Public Sub SetWhere_Ref_Settings_Type_CD_Equals(ByVal value As String)
        ' The trim is used only for the blank check. The value is passed on untrimmed, so leading
        ' and trailing spaces take part in the match.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Unlike the Contains, StartsWith, EndsWith and EqualsNoCase setters, this call passes
            ' only four arguments, so the trailing True flag is not supplied for plain Equals.
            m_DataQuery.AddCriteria("Ref_Settings_Type_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Same blank guard as Equals. The text is handed to AddCriteria as is, and the Contains
    ''' operator together with the trailing True decides how it is matched.
    ''' </summary>
    Public Sub SetWhere_Ref_Settings_Type_CD_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The trailing True is shared by Contains, StartsWith, EndsWith and EqualsNoCase, and
            ' it is what separates EqualsNoCase from Equals in AddCriteria.
            m_DataQuery.AddCriteria("Ref_Settings_Type_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Same guard and same trailing True as Contains. Only the operator passed to AddCriteria
    ''' changes.
    ''' </summary>
    Public Sub SetWhere_Ref_Settings_Type_CD_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Settings_Type_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same guard and flag as StartsWith, using the EndsWith operator.
    ''' </summary>
    Public Sub SetWhere_Ref_Settings_Type_CD_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Settings_Type_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from Equals only by the trailing True argument passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Ref_Settings_Type_CD_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Settings_Type_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Maps a short option code to a matcher: "C" contains, "E" equals, "SW" starts with, "EW" ends
    ''' with, "ENC" equals with the extra True flag. An empty or Nothing option counts as "E",
    ''' because VB string equality treats Nothing as String.Empty. Any other code adds no filter.
    ''' </summary>
    Public Sub SetWhere_Ref_Settings_Type_CD(ByVal value As String, ByVal QueryOption As String)
        ' The value is checked before QueryOption is read, so a blank value adds nothing whatever
        ' the option. Example: value "AB" with option "SW" passes the guard, skips "C" and "E",
        ' and reaches the StartsWith setter.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Each branch calls one single-operator setter and then exits, so a call adds at most
            ' one criterion. The setter repeats the blank check, which passes because the value
            ' was just checked.
            If QueryOption = "C" Then SetWhere_Ref_Settings_Type_CD_Contains(value) : Exit Sub
            ' This test must stay above the "ENC" test so that an empty option resolves to plain
            ' Equals.
            If QueryOption = "E" Or QueryOption = String.Empty Then SetWhere_Ref_Settings_Type_CD_Equals(value) : Exit Sub
            ' Starts-with branch, reached only when QueryOption is exactly "SW".
            If QueryOption = "SW" Then SetWhere_Ref_Settings_Type_CD_StartsWith(value) : Exit Sub
            ' Ends-with branch. If the option matches none of these tests, the Sub falls through
            ' to End If without adding a criterion.
            If QueryOption = "EW" Then SetWhere_Ref_Settings_Type_CD_EndsWith(value) : Exit Sub
            ' Only the literal "ENC" can reach this call, because an empty or Nothing option has
            ' already exited through the Equals branch above.
            If QueryOption = "ENC" Or QueryOption = String.Empty Then SetWhere_Ref_Settings_Type_CD_EqualsNoCase(value) : Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' values must not be Nothing, because values.Count would throw. An empty list adds no
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Ref_Settings_Type_CD_IN_List(ByVal values As List(Of String))
        ' Count is read before anything else, so a Nothing list throws here rather than adding a
        ' partial criterion.
        If values.Count > 0 Then
            ' This criterion is filled in field by field: column, InQuery operator and
            ' StaticInValues. No single value and no DataType are set.
            Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria()
            c.colname = "Ref_Settings_Type_CD"
            c.op = DataqueryOps.InQuery
            ' The caller's list object is assigned to the criterion as it is. The values are not
            ' trimmed or checked for blanks, unlike the single-value setters.
            c.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input, so it always adds a criterion. String.Empty only fills the value argument.
    ''' </summary>
    Public Sub SetWhere_Ref_Settings_Type_CD_IsNull()
        ' Each call passes on another criterion. Nothing in this class looks for an earlier IsNull
        ' or IsNotNull on the same column first.
        m_DataQuery.AddCriteria("Ref_Settings_Type_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Settings_Type_CD_IsNotNull()
        ' Same shape as IsNull. Only the operator differs, and the String.Empty value again only
        ' fills the argument.
        m_DataQuery.AddCriteria("Ref_Settings_Type_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The Name_TX setters repeat the Ref_Settings_Type_CD pattern with a different column name.
    ''' Equals omits the trailing True, and the other matchers pass it.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains on Name_TX. The value is not trimmed before it is sent, so " ab" keeps its
            ' leading space in the match text.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Equals-no-case on Name_TX. Same call as SetWhere_Name_TX_Equals apart from the
            ' trailing True.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option codes and fallbacks as SetWhere_Ref_Settings_Type_CD.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' The dispatcher's guard runs first, so a blank value returns before any option test.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then SetWhere_Name_TX_Contains(value) : Exit Sub
            If QueryOption = "E" Or QueryOption = String.Empty Then SetWhere_Name_TX_Equals(value) : Exit Sub
            If QueryOption = "SW" Then SetWhere_Name_TX_StartsWith(value) : Exit Sub
            If QueryOption = "EW" Then SetWhere_Name_TX_EndsWith(value) : Exit Sub
            ' Reached only by "ENC", because the empty option already exited through the Equals
            ' test above.
            If QueryOption = "ENC" Or QueryOption = String.Empty Then SetWhere_Name_TX_EqualsNoCase(value) : Exit Sub
        End If
    End Sub

    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        ' Like the other IN_List setters, a Nothing list throws at Count and an empty list adds
        ' nothing.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria()
            c.colname = "Name_TX"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Name_TX_IsNull()
        ' The IsNull and IsNotNull pair for Name_TX pass String.Empty only as a filler value, with
        ' DataType "String".
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Text that IsDate rejects is silently ignored. IsDate and CDate parse with the current
    ''' culture, so the same text can give different dates on differently configured machines.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' The blank check comes before IsDate, so Nothing never reaches IsDate or CDate. Example:
        ' "abc" passes the blank check, fails IsDate, and adds nothing.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' No TruncDate is set here, unlike SetWhere_Creat_DT_DateTrunc.
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Defaults TruncDateField to True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Two-argument callers always get TruncDate = True, on both the Between branch and the
        ' single-date branch of the overload below.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' StartValue is required. If it is blank, nothing is added even when EndValue is a valid date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Example: StartValue "abc" passes the blank check but fails IsDate in both branches, so
        ' nothing is added. A valid start with EndValue "abc" takes the ElseIf branch.
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' EndValue is not null-checked because IsDate(Nothing) is False, which sends the call
            ' to the start-only branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' CDate runs only after IsDate has accepted both strings, so these conversions do
                ' not meet text that IsDate rejected.
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                c.colname = "Creat_DT"
                c.value = CDate(StartValue)
                ' StartValue and EndValue are not compared, so a start later than the end is
                ' passed on in the order given.
                c.Endvalue = CDate(EndValue)
                c.op = DataqueryOps.Between
                c.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' Single-date fallback: equality on the start date, with TruncDate taken from the
                ' caller and DataType set to "DateTime".
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                c.colname = "Creat_DT"
                c.value = CDate(StartValue)
                c.op = DataqueryOps._Equals
                c.TruncDate = TruncDateField
                c.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as Equals but with TruncDate set to True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        ' Same guard as SetWhere_Creat_DT_Equals, so blank or non-date text adds nothing.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            c.colname = "Creat_DT"
            c.value = CDate(value)
            c.op = DataqueryOps._Equals
            ' TruncDate is fixed to True here, whatever the caller wants. For a caller-chosen
            ' flag, the three-argument Range overload with a non-date EndValue gives the same
            ' equality criterion.
            c.TruncDate = True
            c.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Uses GreaterThanEqual, so a row equal to the bound still matches. There is no blank check
    ''' because Date cannot be empty, and passing Nothing filters on Date.MinValue.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        ' The Date parameter skips the string parsing used by the setters above, so IsDate and
        ' current-culture rules do not apply here.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Uses LessThanEqual, so a row equal to the bound still matches. Passing Nothing filters on
    ''' Date.MinValue.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        ' Calling both GreaterThan and LessThan gives two separate criteria on Creat_DT, whereas
        ' the Range overloads build a single Between criterion.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNull()
        ' String.Empty goes in as the value with DataType "DateTime". It does not pass through
        ' CDate, so no parse happens for the IsNull and IsNotNull date setters.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The Creat_BY setters follow the same string pattern: a blank guard, the value sent
    ''' untrimmed, and the trailing True on every matcher except Equals.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' EqualsNoCase on Creat_BY differs from SetWhere_Creat_BY_Equals only by the trailing
            ' True.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option codes and fallbacks as SetWhere_Ref_Settings_Type_CD.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        ' As in the other dispatchers, a blank value ends the call before QueryOption is compared.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then SetWhere_Creat_BY_Contains(value) : Exit Sub
            If QueryOption = "E" Or QueryOption = String.Empty Then SetWhere_Creat_BY_Equals(value) : Exit Sub
            If QueryOption = "SW" Then SetWhere_Creat_BY_StartsWith(value) : Exit Sub
            If QueryOption = "EW" Then SetWhere_Creat_BY_EndsWith(value) : Exit Sub
            ' Only "ENC" reaches here, because an empty option is taken by the Equals test.
            If QueryOption = "ENC" Or QueryOption = String.Empty Then SetWhere_Creat_BY_EqualsNoCase(value) : Exit Sub
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws at Count, and an empty list adds no IN criterion for Creat_BY.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria()
            c.colname = "Creat_BY"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_IsNull()
        ' The IsNull and IsNotNull pair for Creat_BY use "String" as the DataType, matching the
        ' other Creat_BY setters.
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Mod_DT equality mirrors Creat_DT: text parsed with IsDate and CDate under the current
    ''' culture, no TruncDate, and non-date text ignored.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Forwards with TruncDateField = True, like the two-argument Creat_DT Range overload.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same rules as SetWhere_Creat_DT_Range: StartValue is required, and a missing or unparseable
    ''' EndValue falls back to equality on the start date.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' The Between branch needs both strings to pass IsDate. Otherwise the ElseIf gives
            ' equality on the start date alone.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                c.colname = "Mod_DT"
                c.value = CDate(StartValue)
                ' CDate on EndValue runs only after IsDate accepted it, and no ordering check is
                ' made against StartValue.
                c.Endvalue = CDate(EndValue)
                c.op = DataqueryOps.Between
                c.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' Start-only fallback for Mod_DT. Same fields as in the Creat_DT fallback.
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                c.colname = "Mod_DT"
                c.value = CDate(StartValue)
                c.op = DataqueryOps._Equals
                c.TruncDate = TruncDateField
                c.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Truncated equality on Mod_DT, with TruncDate always True and DataType "DateTime".
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            c.colname = "Mod_DT"
            c.value = CDate(value)
            c.op = DataqueryOps._Equals
            c.TruncDate = True
            c.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Inclusive bound. Passing Nothing filters on Date.MinValue.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        ' AddCriteria receives the Date as given, with no parsing or blank check. Date.MinValue
        ' from Nothing is passed on unchanged.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Inclusive bound. Passing Nothing filters on Date.MinValue.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        ' Same as the GreaterThan setter apart from the operator. Pair the two for an open-ended
        ' bound on each side.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNull()
        ' String.Empty is only a filler value. The operator alone decides the Mod_DT null test.
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The Mod_BY setters repeat the Creat_BY pattern with a different column. Equals omits the
    ''' trailing True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The trailing True is the only difference from SetWhere_Mod_BY_Equals.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option codes and fallbacks as SetWhere_Ref_Settings_Type_CD.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns before any QueryOption comparison. An unknown code adds nothing.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then SetWhere_Mod_BY_Contains(value) : Exit Sub
            If QueryOption = "E" Or QueryOption = String.Empty Then SetWhere_Mod_BY_Equals(value) : Exit Sub
            If QueryOption = "SW" Then SetWhere_Mod_BY_StartsWith(value) : Exit Sub
            If QueryOption = "EW" Then SetWhere_Mod_BY_EndsWith(value) : Exit Sub
            ' Reached only by "ENC", because the empty option exits at the Equals test.
            If QueryOption = "ENC" Or QueryOption = String.Empty Then SetWhere_Mod_BY_EqualsNoCase(value) : Exit Sub
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        ' The values are assigned untrimmed as StaticInValues, and an empty list adds nothing.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria()
            c.colname = "Mod_BY"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_IsNull()
        ' The IsNull and IsNotNull pair for Mod_BY pass a filler String.Empty with DataType
        ' "String".
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Activ_YN is handled as free text like the other string columns. Any non-blank value is
    ''' accepted, with no check on length or content.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains, StartsWith and EndsWith all work on Activ_YN too, each with the trailing
            ' True.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Equals-no-case on Activ_YN. Same call as Equals apart from the trailing True.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option codes and fallbacks as SetWhere_Ref_Settings_Type_CD.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        ' Same option codes and blank guard as the other dispatchers. A blank value or an unknown
        ' code adds nothing.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then SetWhere_Activ_YN_Contains(value) : Exit Sub
            If QueryOption = "E" Or QueryOption = String.Empty Then SetWhere_Activ_YN_Equals(value) : Exit Sub
            If QueryOption = "SW" Then SetWhere_Activ_YN_StartsWith(value) : Exit Sub
            If QueryOption = "EW" Then SetWhere_Activ_YN_EndsWith(value) : Exit Sub
            If QueryOption = "ENC" Or QueryOption = String.Empty Then SetWhere_Activ_YN_EqualsNoCase(value) : Exit Sub
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws at Count, and an empty one adds no IN criterion for Activ_YN.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria()
            c.colname = "Activ_YN"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_IsNull()
        ' The final IsNull and IsNotNull pair pass String.Empty only as filler, and each call adds
        ' another criterion.
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
End Class
