' Adds filter conditions on the columns Rain_Check_YN, Creat_BY, Creat_DT, Mod_BY, Mod_DT,
' Activ_YN, UPC_TX, UPC and Color to the query object inherited from GalriVik.BaseQueryHelper.
' Each method either calls AddCriteria on m_DataQuery in one step, or takes an object from
' NewQueryCriteria and fills in its column, operator and values field by field. Text filters
' return without adding anything when the input is Nothing, empty or only spaces. Date filters
' given as strings also return silently unless IsDate accepts the text, and only then convert it
' with CDate. Nothing in this class removes or edits a criterion after the call that set it.
Partial Public Class V_ScaleItemsWithAllPricesQueryHelper
    Inherits GalriVik.BaseQueryHelper

#Region "SetWhere"
    ''' <summary>
    ''' Maps the QueryOption code to an operator: "C" contains, "E" or empty equals, "SW"
    ''' starts-with, "EW" ends-with, "ENC" equals with the trailing True. Any other code, such as
    ''' "X", adds no criterion and gives no error.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN(ByVal value As String, ByVal QueryOption As String)
        ' OrElse short-circuits, so Trim never runs on Nothing. Trim is used only for this test: "
        ' " is skipped, but " Y " is passed on with its spaces.
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        ' The branches are tested top to bottom, so only the first matching code adds a criterion.
        If (QueryOption = "C") Then                             '"C"
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps.contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then  '"E", Stops confusion if they also used SPACE in the QueryOption 
            ' This is the only branch that leaves out the trailing True argument, and an empty
            ' QueryOption lands here. So ("Y", "") gives the same criterion as ("Y", "E").
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then                       '"SW"
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps.startsWith, True)
        ElseIf (QueryOption = "EW") Then                         '"EW"
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps.endsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then  '"ENC", Stops confusion if they also used SPACE in the QueryOption
            ' Uses the same _Equals operator as "E" and differs from it only by passing True,
            ' matching the pairing of Equals and EqualsNoCase further down.
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Count is read directly, so values must not be Nothing. An empty list returns at once and
    ''' adds no IN criterion, rather than one with no members.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then
            Return
        End If

        ' Add an IN filter for the text tables
        Dim dataQueryCriteria As GalriVik.DataQueryCriteria

        ' this is a condition or query criteria object. 
        dataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
        ' Unlike the other setters, this builds the criterion through
        ' MyBase.DataQuery.NewQueryCriteria instead of AddCriteria, and sets only the column, the
        ' operator and the list.
        dataQueryCriteria.colname = "Rain_Check_YN"
        dataQueryCriteria.op = GalriVik.DataqueryOps.InQuery ' IN
        dataQueryCriteria.StaticInValues = values ' this will create the IN list from the other wise complicated array
    End Sub

    ''' <summary>
    ''' Takes no input, so there is nothing to validate and the criterion is always added.
    ''' String.Empty fills AddCriteria's value slot.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_IsNull()
        m_DataQuery.AddCriteria("Rain_Check_YN", String.Empty, "String", GalriVik.DataqueryOps.isNull)
    End Sub

    ''' <summary>
    ''' The counterpart of the IsNull setter above, with the same fixed arguments except the
    ''' operator.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_IsNotNull()
        m_DataQuery.AddCriteria("Rain_Check_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Differs from EqualsNoCase below only by leaving out the trailing True passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Like every pattern match in this class (contains, starts-with, ends-with), this passes True
    ''' as the last AddCriteria argument.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.contains, True)
    End Sub

    ''' <summary>
    ''' Same blank guard as the other text setters; the value is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.startsWith, True)
    End Sub

    ''' <summary>
    ''' Same shape as StartsWith; only the operator changes.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.endsWith, True)
    End Sub

    ''' <summary>
    ''' Same operator as Creat_BY_Equals plus the trailing True; the dispatcher's "ENC" code reaches
    ''' the same call.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Example: ("ab", "SW") fails the "C" and "E" tests, matches "SW" and adds a starts-with
    ''' criterion on Creat_BY. ("ab", "sw") is compared with the = operator under the file's Option
    ''' Compare setting.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        If (QueryOption = "C") Then                             '"C"
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then  '"E", Stops confusion if they also used SPACE in the QueryOption 
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then                       '"SW"
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.startsWith, True)
        ElseIf (QueryOption = "EW") Then                         '"EW"
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.endsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then  '"ENC", Stops confusion if they also used SPACE in the QueryOption
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same IN-list pattern as for Rain_Check_YN: a Nothing list fails on Count, and an empty list
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then
            Return
        End If

        ' Add an IN filter for the text tables
        Dim dataQueryCriteria As GalriVik.DataQueryCriteria

        ' this is a condition or query criteria object. 
        dataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
        dataQueryCriteria.colname = "Creat_BY"
        dataQueryCriteria.op = GalriVik.DataqueryOps.InQuery ' IN
        dataQueryCriteria.StaticInValues = values ' this will create the IN list from the other wise complicated array
    End Sub

    ''' <summary>
    ''' Always adds the criterion, whatever the state of the query.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.isNull)
    End Sub

    ''' <summary>
    ''' No argument, so the call cannot be skipped the way the text setters skip blank input.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Two guards run in order: a blank check, then IsDate. Text such as "abc" returns quietly
    ''' instead of letting CDate throw. The match uses AddCriteria with no TruncDate, unlike
    ''' SetWhere_Creat_DT_DateTrunc.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        ' Need to confirm a good date was sent
        If (Not IsDate(value)) Then
            Return
        End If
        ' CDate runs only after IsDate has accepted the string. Both parse under the current
        ' culture, so the same text can be read as a different date on machines with other
        ' settings.
        m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Shortcut that always truncates: it forwards to the three-argument overload with
    ''' TruncDateField set to True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Picks Between when both ends parse and a single-date equals when only the start parses. When
    ''' the start does not parse it adds nothing, even if EndValue is a valid date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' Only StartValue is blank-checked. EndValue may be Nothing or empty and simply fails
        ' IsDate, which leads to the single-date branch.
        If (StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim())) Then
            Return
        End If

        ' Start and end go into value and Endvalue in the order given. There is no check that
        ' start precedes end, so a swapped pair is passed on unchanged.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim Criteria = m_DataQuery.NewQueryCriteria()
            Criteria.colname = "Creat_DT"
            Criteria.value = CDate(StartValue)
            Criteria.Endvalue = CDate(EndValue)
            Criteria.op = GalriVik.DataqueryOps.Between
            Criteria.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            ' they did not  send a end date
            Dim Criteria = m_DataQuery.NewQueryCriteria()
            ' Reached when StartValue is a date but EndValue is not, e.g. ("<valid date>", "") or
            ' ("<valid date>", "abc"). The range collapses to an equals on the start date, using
            ' the caller's TruncDateField and setting DataType.
            Criteria.colname = "Creat_DT"
            Criteria.value = CDate(StartValue)
            Criteria.op = GalriVik.DataqueryOps._Equals
            Criteria.TruncDate = TruncDateField
            Criteria.DataType = "DateTime"
        End If
        ' Reached with no criterion added when StartValue is non-blank but not a date.
        Return

    End Sub

    ''' <summary>
    ''' Same guards as Creat_DT_Equals, but builds the criterion through NewQueryCriteria so that it
    ''' can set TruncDate to True, which AddCriteria is not given here.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        ' Need to confirm a good date was sent
        If (Not IsDate(value)) Then
            Return
        End If

        Dim Criteria = m_DataQuery.NewQueryCriteria()
        Criteria.colname = "Creat_DT"
        Criteria.value = CDate(value)
        Criteria.op = GalriVik.DataqueryOps._Equals
        Criteria.TruncDate = True
        Criteria.DataType = "DateTime"
    End Sub

    ''' <summary>
    ''' The parameter is already a DateTime, so there is no blank or IsDate check. The value goes to
    ''' AddCriteria as passed, with no TruncDate.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.greaterThan)
    End Sub

    ''' <summary>
    ''' Combined with GreaterThan, this gives two separate one-sided criteria instead of the single
    ''' Between criterion that the Range methods build.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.lessThan)
    End Sub

    ''' <summary>
    ''' Passes the "DateTime" type tag with String.Empty as the value, where the text null checks
    ''' pass "String".
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.isNull)
    End Sub

    ''' <summary>
    ''' Matches IsNull except for the operator; the same type tag and empty value are passed.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Mod_BY setters repeat the Creat_BY set call for call; only the column name differs.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Pattern match with the trailing True, as for every contains filter here.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.contains, True)
    End Sub

    ''' <summary>
    ''' Whitespace-only input is ignored, while leading spaces in real input are kept in the
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.startsWith, True)
    End Sub

    ''' <summary>
    ''' Ends-with match; same guard and flag as StartsWith.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.endsWith, True)
    End Sub

    ''' <summary>
    ''' Same operator as Mod_BY_Equals plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Example: ("jo", "C") adds a contains criterion on Mod_BY. (Nothing, "C") returns before the
    ''' code is even looked at.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        If (QueryOption = "C") Then                             '"C"
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then  '"E", Stops confusion if they also used SPACE in the QueryOption 
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then                       '"SW"
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.startsWith, True)
        ElseIf (QueryOption = "EW") Then                         '"EW"
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.endsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then  '"ENC", Stops confusion if they also used SPACE in the QueryOption
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The list reaches the criterion through StaticInValues, not through AddCriteria's value slot.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then
            Return
        End If

        ' Add an IN filter for the text tables
        Dim dataQueryCriteria As GalriVik.DataQueryCriteria

        ' this is a condition or query criteria object. 
        dataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
        dataQueryCriteria.colname = "Mod_BY"
        dataQueryCriteria.op = GalriVik.DataqueryOps.InQuery ' IN
        dataQueryCriteria.StaticInValues = values ' this will create the IN list from the other wise complicated array
    End Sub

    ''' <summary>
    ''' Unconditional, like every IsNull and IsNotNull setter in this class.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.isNull)
    End Sub

    ''' <summary>
    ''' No input, so this always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Invalid or blank text returns before CDate, so this never throws on a bad date string.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        ' Need to confirm a good date was sent
        If (Not IsDate(value)) Then
            Return
        End If
        m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' The two-argument form always truncates; call the three-argument overload with False to keep
    ''' TruncDate off.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same branch logic as the Creat_DT range: Between, or an equals on the start, or nothing at
    ''' all.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If (StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim())) Then
            Return
        End If

        ' Both strings must pass IsDate for Between. One bad end value turns the call into a
        ' single-date equals instead of an error.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim Criteria = m_DataQuery.NewQueryCriteria()
            Criteria.colname = "Mod_DT"
            Criteria.value = CDate(StartValue)
            Criteria.Endvalue = CDate(EndValue)
            Criteria.op = GalriVik.DataqueryOps.Between
            Criteria.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            ' they did not  send a end date
            Dim Criteria = m_DataQuery.NewQueryCriteria()
            ' Fallback when no usable end date is given. DataType is set to "DateTime" here, just
            ' as in the DateTrunc setter.
            Criteria.colname = "Mod_DT"
            Criteria.value = CDate(StartValue)
            Criteria.op = GalriVik.DataqueryOps._Equals
            Criteria.TruncDate = TruncDateField
            Criteria.DataType = "DateTime"
        End If
        Return

    End Sub

    ''' <summary>
    ''' Equals with TruncDate forced to True. Mod_DT_Equals is the variant without it.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        ' Need to confirm a good date was sent
        If (Not IsDate(value)) Then
            Return
        End If

        ' Built field by field, so TruncDate and DataType can be set, which the AddCriteria calls
        ' in this class do not pass.
        Dim Criteria = m_DataQuery.NewQueryCriteria()
        Criteria.colname = "Mod_DT"
        Criteria.value = CDate(value)
        Criteria.op = GalriVik.DataqueryOps._Equals
        Criteria.TruncDate = True
        Criteria.DataType = "DateTime"
    End Sub

    ''' <summary>
    ''' No parsing step: the caller supplies a DateTime, so no culture-dependent conversion happens
    ''' here.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.greaterThan)
    End Sub

    ''' <summary>
    ''' One-sided bound, handed to AddCriteria exactly as given.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.lessThan)
    End Sub

    ''' <summary>
    ''' The date column uses the "DateTime" tag even though the value passed is String.Empty.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.isNull)
    End Sub

    ''' <summary>
    ''' Counterpart of Mod_DT_IsNull.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Activ_YN filters use the same text guards and operators as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains on Activ_YN, with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.contains, True)
    End Sub

    ''' <summary>
    ''' Starts-with; the value is not trimmed before use.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.startsWith, True)
    End Sub

    ''' <summary>
    ''' Ends-with; same shape as StartsWith.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.endsWith, True)
    End Sub

    ''' <summary>
    ''' Same operator as Activ_YN_Equals, differing only in the trailing True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Example: ("N", "ENC") skips the first four tests and adds an equals with True. ("N", "E")
    ''' adds an equals without it.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        If (QueryOption = "C") Then                             '"C"
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then  '"E", Stops confusion if they also used SPACE in the QueryOption 
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then                       '"SW"
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.startsWith, True)
        ElseIf (QueryOption = "EW") Then                         '"EW"
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.endsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then  '"ENC", Stops confusion if they also used SPACE in the QueryOption
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list fails when Count is read; an empty list returns without a criterion.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then
            Return
        End If

        ' Add an IN filter for the text tables
        Dim dataQueryCriteria As GalriVik.DataQueryCriteria

        ' this is a condition or query criteria object. 
        dataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
        dataQueryCriteria.colname = "Activ_YN"
        dataQueryCriteria.op = GalriVik.DataqueryOps.InQuery ' IN
        dataQueryCriteria.StaticInValues = values ' this will create the IN list from the other wise complicated array
    End Sub

    ''' <summary>
    ''' Always adds the criterion; there is no input to check.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.isNull)
    End Sub

    ''' <summary>
    ''' Always adds the criterion.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' UPC_TX and UPC each get their own full set of setters and are filtered separately.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Equals(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains on UPC_TX, with the trailing True like the other pattern filters.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Contains(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.contains, True)
    End Sub

    ''' <summary>
    ''' Starts-with on UPC_TX; spaces around the value are passed on as given.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_StartsWith(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.startsWith, True)
    End Sub

    ''' <summary>
    ''' Ends-with on UPC_TX, with the trailing True.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_EndsWith(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.endsWith, True)
    End Sub

    ''' <summary>
    ''' Same operator as UPC_TX_Equals plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_EqualsNoCase(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Example: ("012", "EW") adds an ends-with criterion on UPC_TX. ("012", "W") matches no branch
    ''' and adds nothing.
    ''' </summary>
    Public Sub SetWhere_UPC_TX(ByVal value As String, ByVal QueryOption As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        If (QueryOption = "C") Then                             '"C"
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then  '"E", Stops confusion if they also used SPACE in the QueryOption 
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then                       '"SW"
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.startsWith, True)
        ElseIf (QueryOption = "EW") Then                         '"EW"
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.endsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then  '"ENC", Stops confusion if they also used SPACE in the QueryOption
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Builds an IN criterion on UPC_TX from the given list through MyBase.DataQuery.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then
            Return
        End If

        ' Add an IN filter for the text tables
        Dim dataQueryCriteria As GalriVik.DataQueryCriteria

        ' this is a condition or query criteria object. 
        dataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
        dataQueryCriteria.colname = "UPC_TX"
        dataQueryCriteria.op = GalriVik.DataqueryOps.InQuery ' IN
        dataQueryCriteria.StaticInValues = values ' this will create the IN list from the other wise complicated array
    End Sub

    ''' <summary>
    ''' Always adds the criterion, whatever the input state.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IsNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", GalriVik.DataqueryOps.isNull)
    End Sub

    ''' <summary>
    ''' Counterpart of UPC_TX_IsNull.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IsNotNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on the UPC column, with no trailing True.
    ''' </summary>
    Public Sub SetWhere_UPC_Equals(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("UPC", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains on UPC; whitespace-only input is dropped before AddCriteria.
    ''' </summary>
    Public Sub SetWhere_UPC_Contains(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("UPC", value, "String", GalriVik.DataqueryOps.contains, True)
    End Sub

    ''' <summary>
    ''' Starts-with on UPC, with the trailing True.
    ''' </summary>
    Public Sub SetWhere_UPC_StartsWith(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("UPC", value, "String", GalriVik.DataqueryOps.startsWith, True)
    End Sub

    ''' <summary>
    ''' Ends-with on UPC, with the trailing True.
    ''' </summary>
    Public Sub SetWhere_UPC_EndsWith(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("UPC", value, "String", GalriVik.DataqueryOps.endsWith, True)
    End Sub

    ''' <summary>
    ''' The trailing True is the only difference from UPC_Equals.
    ''' </summary>
    Public Sub SetWhere_UPC_EqualsNoCase(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("UPC", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' A value of "  " returns before QueryOption is tested, so even a valid code adds nothing.
    ''' </summary>
    Public Sub SetWhere_UPC(ByVal value As String, ByVal QueryOption As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        If (QueryOption = "C") Then                             '"C"
            m_DataQuery.AddCriteria("UPC", value, "String", GalriVik.DataqueryOps.contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then  '"E", Stops confusion if they also used SPACE in the QueryOption 
            m_DataQuery.AddCriteria("UPC", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then                       '"SW"
            m_DataQuery.AddCriteria("UPC", value, "String", GalriVik.DataqueryOps.startsWith, True)
        ElseIf (QueryOption = "EW") Then                         '"EW"
            m_DataQuery.AddCriteria("UPC", value, "String", GalriVik.DataqueryOps.endsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then  '"ENC", Stops confusion if they also used SPACE in the QueryOption
            m_DataQuery.AddCriteria("UPC", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' IN filter on UPC; the list must be non-Nothing and non-empty for a criterion to be built.
    ''' </summary>
    Public Sub SetWhere_UPC_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then
            Return
        End If

        ' Add an IN filter for the text tables
        Dim dataQueryCriteria As GalriVik.DataQueryCriteria

        ' this is a condition or query criteria object. 
        dataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
        dataQueryCriteria.colname = "UPC"
        dataQueryCriteria.op = GalriVik.DataqueryOps.InQuery ' IN
        dataQueryCriteria.StaticInValues = values ' this will create the IN list from the other wise complicated array
    End Sub

    ''' <summary>
    ''' Always adds the criterion.
    ''' </summary>
    Public Sub SetWhere_UPC_IsNull()
        m_DataQuery.AddCriteria("UPC", String.Empty, "String", GalriVik.DataqueryOps.isNull)
    End Sub

    ''' <summary>
    ''' Always adds the criterion.
    ''' </summary>
    Public Sub SetWhere_UPC_IsNotNull()
        m_DataQuery.AddCriteria("UPC", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Color, with no trailing True.
    ''' </summary>
    Public Sub SetWhere_Color_Equals(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("Color", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains on Color, with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Color_Contains(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("Color", value, "String", GalriVik.DataqueryOps.contains, True)
    End Sub

    ''' <summary>
    ''' Starts-with on Color, with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Color_StartsWith(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("Color", value, "String", GalriVik.DataqueryOps.startsWith, True)
    End Sub

    ''' <summary>
    ''' Ends-with on Color, with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Color_EndsWith(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("Color", value, "String", GalriVik.DataqueryOps.endsWith, True)
    End Sub

    ''' <summary>
    ''' Same operator as Color_Equals plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Color_EqualsNoCase(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        m_DataQuery.AddCriteria("Color", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Example: ("red", "") adds an equals without True, the same as passing "E".
    ''' </summary>
    Public Sub SetWhere_Color(ByVal value As String, ByVal QueryOption As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) Then
            Return
        End If
        If (QueryOption = "C") Then                             '"C"
            m_DataQuery.AddCriteria("Color", value, "String", GalriVik.DataqueryOps.contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then  '"E", Stops confusion if they also used SPACE in the QueryOption 
            m_DataQuery.AddCriteria("Color", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then                       '"SW"
            m_DataQuery.AddCriteria("Color", value, "String", GalriVik.DataqueryOps.startsWith, True)
        ElseIf (QueryOption = "EW") Then                         '"EW"
            m_DataQuery.AddCriteria("Color", value, "String", GalriVik.DataqueryOps.endsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then  '"ENC", Stops confusion if they also used SPACE in the QueryOption
            m_DataQuery.AddCriteria("Color", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Color gets only this IN-list builder after its text setters; there are no IsNull or
    ''' IsNotNull setters for Color here.
    ''' </summary>
    Public Sub SetWhere_Color_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then
            Return
        End If

        ' Add an IN filter for the text tables
        Dim dataQueryCriteria As GalriVik.DataQueryCriteria

        ' this is a condition or query criteria object. 
        dataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
        dataQueryCriteria.colname = "Color"
        dataQueryCriteria.op = GalriVik.DataqueryOps.InQuery ' IN
        dataQueryCriteria.StaticInValues = values ' this will create the IN list from the other wise complicated array
    End Sub

#End Region


End Class
