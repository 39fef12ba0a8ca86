' Turns caller-supplied filter values into criteria on the inherited m_DataQuery for a
' loyalty-rewards query, one column per method. Each SetWhere method first checks its input: not
' Nothing, not blank after trimming, and numeric or a date where the column needs it. Only input
' that passes these checks is forwarded, either through AddCriteria (column name, value, type
' name, operator and sometimes a trailing True) or by filling a DataQueryCriteria returned by
' NewQueryCriteria. Input that fails is dropped without an error, so a search screen can pass
' every field and only the filled ones reach the query. The class keeps no state of its own, and
' every accepted call works on the same shared m_DataQuery.
Imports GalriVik

''' <summary>
''' Every column gets a fixed family of methods chosen by its kind. Numeric columns get Equals,
''' GreaterThan and IsNull. Date columns get Equals, two Range overloads, DateTrunc, GreaterThan and
''' IsNull. Text columns get Equals, Contains, StartsWith, EndsWith, EqualsNoCase, an option-code
''' dispatcher and IsNull. Column names are literal strings repeated in each method, so renaming a
''' column means editing every method of its family.
''' </summary>
Public Class PosLoyaltyRewardsQueryHelper
    Inherits BaseQueryHelper
    ''' <summary>
    ''' Does no setup. m_DataQuery is never assigned in this class, so it must already be usable
    ''' from BaseQueryHelper before any SetWhere call.
    ''' </summary>
    Public Sub New()

    End Sub
#Region "Properties Query Helper Methods"
    ''' <summary>
    ''' "42" adds reward_id = 42 as a Decimal. "0" and "0.00" pass IsNumeric but fail the CDbl
    ''' check, so an Equals filter on zero can't be built here. "abc", "", "   " and Nothing add
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_reward_id_Equals(ByVal value As String)
        ' The Nothing test comes first and AndAlso short-circuits, so Trim and IsNumeric are never
        ' reached with a Nothing value.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                ' The string is converted to Decimal here before it is handed over. The
                ' GreaterThan method below passes the raw string instead.
                m_DataQuery.AddCriteria("reward_id", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Has no zero check, so "0" still adds reward_id &gt; 0. The original string, not a converted
    ''' number, is passed with the type name "Decimal".
    ''' </summary>
    Public Sub SetWhere_reward_id_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("reward_id", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Takes no input and adds its criterion on every call, with String.Empty as the value paired
    ''' with the IsNull operator.
    ''' </summary>
    Public Sub SetWhere_reward_id_IsNull()
        m_DataQuery.AddCriteria("reward_id", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsDate gates the CType conversion, so a text that isn't a date adds nothing instead of
    ''' throwing. No TruncDate is set, which sets it apart from SetWhere_creat_dt_DateTrunc.
    ''' </summary>
    Public Sub SetWhere_creat_dt_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("creat_dt", CType(value, Date), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Defaults TruncDateField to True, so range and single-date filters from this overload carry
    ''' TruncDate = True.
    ''' </summary>
    Public Sub SetWhere_creat_dt_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_creat_dt_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' The outcome depends on which inputs parse as dates. Both parse: one Between criterion. Only
    ''' the start parses: an equality on the start. Start missing, blank or not a date: nothing is
    ''' added, even if EndValue is a valid date.
    ''' </summary>
    Public Sub SetWhere_creat_dt_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            'If Start value but no End Value, then do a = Else add the range
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' A single Between criterion carries both bounds, value and Endvalue, on the
                ' object from NewQueryCriteria. Its reference is then dropped.
                Dim oDQ As DataQueryCriteria
                oDQ = m_DataQuery.NewQueryCriteria
                oDQ.colname = "creat_dt"
                oDQ.value = CDate(StartValue)
                oDQ.Endvalue = CDate(EndValue)
                oDQ.op = DataqueryOps.Between
                oDQ.TruncDate = TruncDateField
                ' Exit Sub is required because StartValue is still a date at this point. Without
                ' it, the equality branch below would also run and add a second criterion for the
                ' same column.
                Exit Sub
            End If
            ' Reached when EndValue is Nothing, blank or not a date. IsDate returns False for
            ' Nothing, so a missing end bound turns the range into an equality on the start.
            If IsDate(StartValue) Then
                Dim oDQ As DataQueryCriteria
                oDQ = m_DataQuery.NewQueryCriteria
                oDQ.colname = "creat_dt"
                oDQ.value = CDate(StartValue)
                oDQ.op = DataqueryOps._Equals
                oDQ.TruncDate = TruncDateField
                oDQ.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Always sets TruncDate to True on an equality criterion, whatever the caller's needs. This
    ''' matches the Range single-date branch called with the default overload.
    ''' </summary>
    Public Sub SetWhere_creat_dt_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim oDQ As DataQueryCriteria
            oDQ = m_DataQuery.NewQueryCriteria
            oDQ.colname = "creat_dt"
            oDQ.value = CDate(value)
            oDQ.op = DataqueryOps._Equals
            oDQ.TruncDate = True
            oDQ.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' The parameter is a Date, which can't be Nothing, so there is no validation and every call
    ''' adds a criterion. An unset Date is passed as Date.MinValue.
    ''' </summary>
    Public Sub SetWhere_creat_dt_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("creat_dt", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Adds the creat_dt IsNull criterion unconditionally.
    ''' </summary>
    Public Sub SetWhere_creat_dt_IsNull()
        m_DataQuery.AddCriteria("creat_dt", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The blank check uses a trimmed copy, but the untrimmed value is what gets passed. For
    ''' example, " ann " is forwarded with its spaces. No trailing flag is given, unlike the other
    ''' text operators.
    ''' </summary>
    Public Sub SetWhere_creat_by_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passes the trailing True that StartsWith, EndsWith and EqualsNoCase also pass.
    ''' </summary>
    Public Sub SetWhere_creat_by_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_creat_by_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_creat_by_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_creat_by_Equals only by the trailing True handed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_creat_by_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Maps an option code to an operator. "C" gives Contains, "E" or empty gives plain Equals,
    ''' "SW" gives StartsWith, "EW" gives EndsWith and "ENC" gives Equals with the trailing True.
    ''' For example, ("jo", "SW") adds StartsWith jo. A Nothing QueryOption compares equal to
    ''' String.Empty in Visual Basic, so it also takes the Equals branch. Any other code, such as
    ''' "X", adds nothing.
    ''' </summary>
    Public Sub SetWhere_creat_by(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_creat_by_IsNull()
        m_DataQuery.AddCriteria("creat_by", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Same rules as the creat_dt equality: a value that passes IsDate is converted and passed as a
    ''' full DateTime, with no TruncDate set.
    ''' </summary>
    Public Sub SetWhere_mod_dt_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("mod_dt", CType(value, Date), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Delegates with TruncDateField = True, so callers who need the flag off must use the
    ''' three-argument overload.
    ''' </summary>
    Public Sub SetWhere_mod_dt_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_mod_dt_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' The same decision table as the creat_dt range applies. Two parsable dates give Between, only
    ''' a parsable start gives an equality on that start, and an unparsable start adds nothing.
    ''' </summary>
    Public Sub SetWhere_mod_dt_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            'If Start value but no End Value, then do a = Else add the range
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim oDQ As DataQueryCriteria
                oDQ = m_DataQuery.NewQueryCriteria
                ' The start bound goes into value and the end into Endvalue. Nothing here checks
                ' their order, so a start later than the end is forwarded as given.
                oDQ.colname = "mod_dt"
                oDQ.value = CDate(StartValue)
                oDQ.Endvalue = CDate(EndValue)
                oDQ.op = DataqueryOps.Between
                oDQ.TruncDate = TruncDateField
                ' Leaving here keeps a two-date call from also falling into the single-date
                ' equality below.
                Exit Sub
            End If
            If IsDate(StartValue) Then
                Dim oDQ As DataQueryCriteria
                oDQ = m_DataQuery.NewQueryCriteria
                oDQ.colname = "mod_dt"
                oDQ.value = CDate(StartValue)
                oDQ.op = DataqueryOps._Equals
                oDQ.TruncDate = TruncDateField
                oDQ.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds the criterion in place with TruncDate forced to True and DataType "DateTime". Nothing
    ''' is added for blank or non-date text.
    ''' </summary>
    Public Sub SetWhere_mod_dt_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim oDQ As DataQueryCriteria
            oDQ = m_DataQuery.NewQueryCriteria
            oDQ.colname = "mod_dt"
            oDQ.value = CDate(value)
            oDQ.op = DataqueryOps._Equals
            oDQ.TruncDate = True
            oDQ.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Has no input check because the argument is already a Date.
    ''' </summary>
    Public Sub SetWhere_mod_dt_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("mod_dt", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_mod_dt_IsNull()
        m_DataQuery.AddCriteria("mod_dt", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' A value of only spaces fails the trimmed blank check and adds nothing. Any other value is
    ''' forwarded unchanged.
    ''' </summary>
    Public Sub SetWhere_mod_by_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_mod_by_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_mod_by_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_mod_by_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_mod_by_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Accepts the same option codes as the other text dispatchers. Lowercase or unknown codes fall
    ''' through every branch and add no criterion.
    ''' </summary>
    Public Sub SetWhere_mod_by(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_mod_by_IsNull()
        m_DataQuery.AddCriteria("mod_by", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' activ_yn is a text column like the others, so any non-blank string is accepted. The code
    ''' doesn't restrict it to particular letters.
    ''' </summary>
    Public Sub SetWhere_activ_yn_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_activ_yn_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_activ_yn_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_activ_yn_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_activ_yn_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' For example, ("Y", "") takes the "E" branch and adds a plain equality on activ_yn. ("Y",
    ''' "C") adds Contains Y instead.
    ''' </summary>
    Public Sub SetWhere_activ_yn(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("activ_yn", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_activ_yn_IsNull()
        m_DataQuery.AddCriteria("activ_yn", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The name_tx methods follow the same pattern: blank input is ignored, untrimmed text is
    ''' forwarded, and only the four pattern-style operators pass the trailing True.
    ''' </summary>
    Public Sub SetWhere_name_tx_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_name_tx_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_name_tx_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_name_tx_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_name_tx_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Branches are tested in order, so the first match decides. "E" and empty are checked before
    ''' "ENC", which is why empty always maps to the plain Equals without the flag.
    ''' </summary>
    Public Sub SetWhere_name_tx(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("name_tx", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_name_tx_IsNull()
        m_DataQuery.AddCriteria("name_tx", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' ref_reward_cd uses the same text rules, with no numeric check even if codes look like
    ''' numbers. For example, "007" stays the string "007".
    ''' </summary>
    Public Sub SetWhere_ref_reward_cd_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ref_reward_cd", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_ref_reward_cd_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ref_reward_cd", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_ref_reward_cd_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ref_reward_cd", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_ref_reward_cd_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ref_reward_cd", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_ref_reward_cd_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ref_reward_cd", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    Public Sub SetWhere_ref_reward_cd(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("ref_reward_cd", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ref_reward_cd", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("ref_reward_cd", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("ref_reward_cd", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ref_reward_cd", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_ref_reward_cd_IsNull()
        m_DataQuery.AddCriteria("ref_reward_cd", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' A zero amount is treated like no input: "0" passes IsNumeric but CDbl("0") = 0, so no
    ''' criterion is added. "12.50" adds amnt_nr = 12.50 as a Decimal.
    ''' </summary>
    Public Sub SetWhere_amnt_nr_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("amnt_nr", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Because zero isn't filtered out here, "0" adds amnt_nr &gt; 0, which SetWhere_amnt_nr_Equals
    ''' can't express for zero.
    ''' </summary>
    Public Sub SetWhere_amnt_nr_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("amnt_nr", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_amnt_nr_IsNull()
        m_DataQuery.AddCriteria("amnt_nr", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Negative balances are accepted: "-5" passes IsNumeric and CDbl("-5") &lt;&gt; 0, so
    ''' balance_nr = -5 is added.
    ''' </summary>
    Public Sub SetWhere_balance_nr_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("balance_nr", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The raw text is forwarded, so " 10 " reaches AddCriteria with its spaces, tagged "Decimal".
    ''' </summary>
    Public Sub SetWhere_balance_nr_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("balance_nr", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_balance_nr_IsNull()
        m_DataQuery.AddCriteria("balance_nr", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Only a non-zero numeric value narrows the query, so "0" leaves max_discount_nr unfiltered
    ''' rather than matching rows equal to zero.
    ''' </summary>
    Public Sub SetWhere_max_discount_nr_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("max_discount_nr", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same shape as the other GreaterThan methods: a numeric check, then the original string
    ''' passed with type "Decimal".
    ''' </summary>
    Public Sub SetWhere_max_discount_nr_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("max_discount_nr", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_max_discount_nr_IsNull()
        m_DataQuery.AddCriteria("max_discount_nr", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' A text that IsDate accepts is converted with CType and forwarded as a DateTime equality on
    ''' expiration_dt.
    ''' </summary>
    Public Sub SetWhere_expiration_dt_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("expiration_dt", CType(value, Date), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_expiration_dt_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_expiration_dt_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Both bounds are needed for Between. A valid start with an empty EndValue becomes a single
    ''' equality that still carries the caller's TruncDateField.
    ''' </summary>
    Public Sub SetWhere_expiration_dt_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            'If Start value but no End Value, then do a = Else add the range
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim oDQ As DataQueryCriteria
                ' The criterion object from NewQueryCriteria is filled field by field. This method
                ' keeps no reference to it after returning.
                oDQ = m_DataQuery.NewQueryCriteria
                oDQ.colname = "expiration_dt"
                oDQ.value = CDate(StartValue)
                oDQ.Endvalue = CDate(EndValue)
                oDQ.op = DataqueryOps.Between
                oDQ.TruncDate = TruncDateField
                Exit Sub
            End If
            If IsDate(StartValue) Then
                Dim oDQ As DataQueryCriteria
                oDQ = m_DataQuery.NewQueryCriteria
                oDQ.colname = "expiration_dt"
                oDQ.value = CDate(StartValue)
                oDQ.op = DataqueryOps._Equals
                oDQ.TruncDate = TruncDateField
                oDQ.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' This is the method to use for an expiration_dt equality with TruncDate set, because
    ''' SetWhere_expiration_dt_Equals leaves the flag unset.
    ''' </summary>
    Public Sub SetWhere_expiration_dt_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim oDQ As DataQueryCriteria
            oDQ = m_DataQuery.NewQueryCriteria
            oDQ.colname = "expiration_dt"
            oDQ.value = CDate(value)
            oDQ.op = DataqueryOps._Equals
            oDQ.TruncDate = True
            oDQ.DataType = "DateTime"
        End If
    End Sub
    Public Sub SetWhere_expiration_dt_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("expiration_dt", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_expiration_dt_IsNull()
        m_DataQuery.AddCriteria("expiration_dt", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' An id of "0" is skipped by the CDbl check, while "15" adds cust_id = 15 as a Decimal.
    ''' </summary>
    Public Sub SetWhere_cust_id_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("cust_id", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals method, this passes the unconverted string, so "15" is forwarded as text
    ''' under type "Decimal".
    ''' </summary>
    Public Sub SetWhere_cust_id_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("cust_id", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_cust_id_IsNull()
        m_DataQuery.AddCriteria("cust_id", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Fractional point amounts such as "2.5" pass IsNumeric and are converted to Decimal 2.5. Zero
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_points_amnt_nr_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("points_amnt_nr", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    Public Sub SetWhere_points_amnt_nr_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("points_amnt_nr", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_points_amnt_nr_IsNull()
        m_DataQuery.AddCriteria("points_amnt_nr", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Same guard chain as the other numeric equalities: Nothing, then blank, then IsNumeric, then
    ''' a non-zero CDbl value.
    ''' </summary>
    Public Sub SetWhere_reward_rule_id_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("reward_rule_id", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    Public Sub SetWhere_reward_rule_id_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("reward_rule_id", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_reward_rule_id_IsNull()
        m_DataQuery.AddCriteria("reward_rule_id", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' For example, "3" adds points_earning_period_id = 3. "three" fails IsNumeric and is dropped
    ''' without an error.
    ''' </summary>
    Public Sub SetWhere_points_earning_period_id_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("points_earning_period_id", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    Public Sub SetWhere_points_earning_period_id_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("points_earning_period_id", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_points_earning_period_id_IsNull()
        m_DataQuery.AddCriteria("points_earning_period_id", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Like the other date equalities, this sets no TruncDate flag, so any time part of the parsed
    ''' value is kept.
    ''' </summary>
    Public Sub SetWhere_points_expiration_dt_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("points_expiration_dt", CType(value, Date), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_points_expiration_dt_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_points_expiration_dt_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' The outcomes match the other Range methods: Between for two dates, an equality for a start
    ''' date alone, and nothing when the start is missing or not a date.
    ''' </summary>
    Public Sub SetWhere_points_expiration_dt_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            'If Start value but no End Value, then do a = Else add the range
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim oDQ As DataQueryCriteria
                oDQ = m_DataQuery.NewQueryCriteria
                oDQ.colname = "points_expiration_dt"
                oDQ.value = CDate(StartValue)
                oDQ.Endvalue = CDate(EndValue)
                oDQ.op = DataqueryOps.Between
                oDQ.TruncDate = TruncDateField
                Exit Sub
            End If
            ' This branch sets DataType to "DateTime" on the equality criterion before returning.
            If IsDate(StartValue) Then
                Dim oDQ As DataQueryCriteria
                oDQ = m_DataQuery.NewQueryCriteria
                oDQ.colname = "points_expiration_dt"
                oDQ.value = CDate(StartValue)
                oDQ.op = DataqueryOps._Equals
                oDQ.TruncDate = TruncDateField
                oDQ.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Always adds an equality with TruncDate True when the text is a date.
    ''' </summary>
    Public Sub SetWhere_points_expiration_dt_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim oDQ As DataQueryCriteria
            oDQ = m_DataQuery.NewQueryCriteria
            oDQ.colname = "points_expiration_dt"
            oDQ.value = CDate(value)
            oDQ.op = DataqueryOps._Equals
            oDQ.TruncDate = True
            oDQ.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' The caller's Date is forwarded as is, with no check.
    ''' </summary>
    Public Sub SetWhere_points_expiration_dt_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("points_expiration_dt", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_points_expiration_dt_IsNull()
        m_DataQuery.AddCriteria("points_expiration_dt", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' nextreward is handled as text, so numeric-looking values are compared as strings.
    ''' </summary>
    Public Sub SetWhere_nextreward_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("nextreward", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_nextreward_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("nextreward", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_nextreward_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("nextreward", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_nextreward_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("nextreward", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_nextreward_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("nextreward", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Codes are matched exactly as written. "ENC" gives the flagged equality, while "enc" matches
    ''' no branch and adds nothing.
    ''' </summary>
    Public Sub SetWhere_nextreward(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("nextreward", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("nextreward", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("nextreward", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("nextreward", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("nextreward", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds its criterion on every call, whatever criteria have already been set for nextreward.
    ''' </summary>
    Public Sub SetWhere_nextreward_IsNull()
        m_DataQuery.AddCriteria("nextreward", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region
End Class
