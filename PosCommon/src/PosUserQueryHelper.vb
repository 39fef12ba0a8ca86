' Builds up filter conditions on the query object inherited from BaseQueryHelper, with one public
' method per column and comparison kind. Each SetWhere call hands a column name, a value, a data
' type name and a DataqueryOps operator to m_DataQuery. Some methods instead fill in a
' DataQueryCriteria directly. Text-valued setters first screen their input: Nothing, empty or
' whitespace-only text adds nothing, and numeric and date columns also require text that IsNumeric
' or IsDate accepts. The IsNull, IsNotNull, GreaterThan-by-Date and LessThan-by-Date setters have
' no guard and add their condition on every call.
Imports GalriVik

''' <summary>
''' Column names and data type names are literal strings repeated in every method, so renaming or
''' retyping a column means editing each setter for it by hand.
''' </summary>
Public Class PosUserQueryHelper
    Inherits BaseQueryHelper
    Public Sub New()
        ' Sets the inherited OrderBy to Emp_ID as soon as the helper is created, so callers that
        ' want another ordering must overwrite it after construction.
        OrderBy = "Emp_ID"
    End Sub
    Public Sub SetWhere_emp_id_Equals(ByVal value As String)
        ' A zero value is treated like no input, so "0" or "0.00" adds no condition while " 42 "
        ' passes both the Trim test and IsNumeric.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec turns the accepted text into a Decimal, so the criterion carries a number
            ' rather than the caller's string.
            m_DataQuery.AddCriteria("emp_id", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_emp_id_GreaterThan(ByVal value As String)
        ' Unlike the Equals setter, there is no zero check here, so "0" does add an emp_id
        ' greater-than-zero condition.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' The text goes to AddCriteria as given, without CDec, while the "Decimal" type name
            ' is still supplied alongside it.
            m_DataQuery.AddCriteria("emp_id", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_emp_id_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing, because reading Count on it would raise a
        ' NullReferenceException, while an empty list simply skips the block.
        If values.Count > 0 Then
            ' The criterion is obtained from DataQuery.NewQueryCriteria and then configured field
            ' by field, instead of going through AddCriteria.
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria
            dqc.colname = "emp_id"
            dqc.op = DataqueryOps.InQuery
            ' The IN values are the strings from the caller's list; no numeric parsing is done
            ' here, even though emp_id is handled as Decimal elsewhere.
            dqc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_emp_id_IsNull()
        ' String.Empty is only a filler for the value argument, because a null test compares
        ' nothing.
        m_DataQuery.AddCriteria("emp_id", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_emp_id_IsNotNull()
        m_DataQuery.AddCriteria("emp_id", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    Public Sub SetWhere_Name_Equals(ByVal value As String)
        ' Trim is used only for the emptiness test, so a value such as " Ann" reaches the
        ' criterion with its leading space kept.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Name_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The trailing True is the only thing separating these pattern setters from the plain
            ' calls. Contains, StartsWith and EndsWith each pass it.
            m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Name_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Name_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Name_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Identical to SetWhere_Name_Equals except for the trailing True argument, which is
            ' what this variant relies on for its no-case behaviour.
            m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Chooses the operator from a short code: "C" Contains, "E" or empty Equals, "SW" StartsWith,
    ''' "EW" EndsWith, "ENC" Equals with the True flag. Any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' VB string equality treats Nothing as equal to an empty string, so a QueryOption of
            ' Nothing falls through to the "E" branch and yields a plain Equals criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Name_IN_List(ByVal values As List(Of String))
        ' Same rules as the emp_id list setter: a Nothing list throws and an empty list adds no
        ' condition.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria
            dqc.colname = "Name"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Name_IsNull()
        ' security_gp, Name and the other string columns pass "String" as the type name for null
        ' tests, matching the type used in their value setters.
        m_DataQuery.AddCriteria("Name", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Name_IsNotNull()
        m_DataQuery.AddCriteria("Name", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    Public Sub SetWhere_security_gp_Equals(ByVal value As String)
        ' security_gp follows the same guard as Name: whitespace-only input is ignored and
        ' non-empty input is passed untrimmed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("security_gp", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_security_gp_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("security_gp", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_security_gp_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("security_gp", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_security_gp_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("security_gp", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_security_gp_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("security_gp", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code-to-operator mapping as SetWhere_Name, so a change to the accepted codes has to be
    ''' repeated for every column that has this method.
    ''' </summary>
    Public Sub SetWhere_security_gp(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("security_gp", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("security_gp", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("security_gp", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("security_gp", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("security_gp", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_security_gp_IN_List(ByVal values As List(Of String))
        ' An empty list adds no criterion, so callers cannot use it to match no rows at all.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria
            dqc.colname = "security_gp"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_security_gp_IsNull()
        m_DataQuery.AddCriteria("security_gp", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_security_gp_IsNotNull()
        m_DataQuery.AddCriteria("security_gp", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    Public Sub SetWhere_activ_yn_Equals(ByVal value As String)
        ' activ_yn is compared as text, and the value is not checked against any fixed set, so any
        ' non-blank string is accepted.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_activ_yn_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_activ_yn_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_activ_yn_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_activ_yn_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch as the other string columns, so for example ("Y", "SW") gives a StartsWith
    ''' criterion with the True flag on activ_yn.
    ''' </summary>
    Public Sub SetWhere_activ_yn(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_activ_yn_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria
            dqc.colname = "activ_yn"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_activ_yn_IsNull()
        m_DataQuery.AddCriteria("activ_yn", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_activ_yn_IsNotNull()
        m_DataQuery.AddCriteria("activ_yn", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    Public Sub SetWhere_creat_dt_Equals(ByVal value As String)
        ' IsDate decides what counts as a date, and CDate then converts using the current culture,
        ' so the same text can parse differently on machines with different regional settings.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            ' This equality uses the full DateTime value, with no truncation flag, unlike
            ' SetWhere_creat_dt_DateTrunc.
            m_DataQuery.AddCriteria("creat_dt", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_creat_dt_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument form always asks for truncated date comparison by passing True for
        ' TruncDateField.
        SetWhere_creat_dt_Range(StartValue, EndValue, True)
    End Sub
    Public Sub SetWhere_creat_dt_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Without a usable start value nothing is added, even when EndValue holds a valid date.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' IsDate on a Nothing or blank EndValue returns False, so missing end input moves
            ' control to the single-date branch instead of raising an error.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                dqc.colname = "creat_dt"
                ' Start and end are placed as given, and the order is not checked, so an end
                ' earlier than the start is passed through unchanged.
                dqc.value = CDate(StartValue)
                dqc.Endvalue = CDate(EndValue)
                dqc.op = DataqueryOps.Between
                dqc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                dqc.colname = "creat_dt"
                dqc.value = CDate(StartValue)
                dqc.op = DataqueryOps._Equals
                dqc.TruncDate = TruncDateField
                ' The single-date branch sets DataType to "DateTime", and the Between branch above
                ' leaves DataType as NewQueryCriteria produced it.
                dqc.DataType = "DateTime"
            End If
        End If
    End Sub
    Public Sub SetWhere_creat_dt_DateTrunc(ByVal value As String)
        ' Same guard as the Equals setter: text must be non-blank and accepted by IsDate before
        ' anything is built.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            dqc.colname = "creat_dt"
            dqc.value = CDate(value)
            dqc.op = DataqueryOps._Equals
            ' TruncDate is forced to True here, which is the only difference in intent from
            ' SetWhere_creat_dt_Equals, since both compare with _Equals.
            dqc.TruncDate = True
            dqc.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' The parameter is a Date value type, so there is no null or parse check; passing Nothing from
    ''' VB gives the default Date value rather than skipping the condition.
    ''' </summary>
    Public Sub SetWhere_creat_dt_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("creat_dt", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_creat_dt_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("creat_dt", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_creat_dt_IsNull()
        ' The "DateTime" type name is kept even for the null test, matching the type the other
        ' creat_dt setters use.
        m_DataQuery.AddCriteria("creat_dt", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_creat_dt_IsNotNull()
        m_DataQuery.AddCriteria("creat_dt", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    Public Sub SetWhere_mod_dt_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("mod_dt", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_mod_dt_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Delegates to the three-argument overload with truncation on, like the creat_dt and
        ' change_dt versions.
        SetWhere_mod_dt_Range(StartValue, EndValue, True)
    End Sub
    Public Sub SetWhere_mod_dt_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' Both bounds must parse for a Between on mod_dt; otherwise only the start is used, as
            ' an equality.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                dqc.colname = "mod_dt"
                dqc.value = CDate(StartValue)
                dqc.Endvalue = CDate(EndValue)
                dqc.op = DataqueryOps.Between
                dqc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                dqc.colname = "mod_dt"
                dqc.value = CDate(StartValue)
                dqc.op = DataqueryOps._Equals
                dqc.TruncDate = TruncDateField
                dqc.DataType = "DateTime"
            End If
        End If
    End Sub
    Public Sub SetWhere_mod_dt_DateTrunc(ByVal value As String)
        ' Builds a truncated-date equality on mod_dt the same way as the creat_dt version, with
        ' only the column name changed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            dqc.colname = "mod_dt"
            dqc.value = CDate(value)
            dqc.op = DataqueryOps._Equals
            dqc.TruncDate = True
            dqc.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Takes a Date rather than text, so callers parse beforehand and an unparsable input never
    ''' reaches this method.
    ''' </summary>
    Public Sub SetWhere_mod_dt_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("mod_dt", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_mod_dt_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("mod_dt", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_mod_dt_IsNull()
        m_DataQuery.AddCriteria("mod_dt", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_mod_dt_IsNotNull()
        m_DataQuery.AddCriteria("mod_dt", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    Public Sub SetWhere_change_dt_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("change_dt", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_change_dt_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_change_dt_Range(StartValue, EndValue, True)
    End Sub
    Public Sub SetWhere_change_dt_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' change_dt ranges follow the same Between-or-equality choice, so a valid start with a
            ' blank end gives a single-day match when truncation is on.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                dqc.colname = "change_dt"
                dqc.value = CDate(StartValue)
                dqc.Endvalue = CDate(EndValue)
                dqc.op = DataqueryOps.Between
                dqc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                dqc.colname = "change_dt"
                dqc.value = CDate(StartValue)
                dqc.op = DataqueryOps._Equals
                dqc.TruncDate = TruncDateField
                dqc.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Forces TruncDate to True for change_dt, independent of any range setting used elsewhere on
    ''' the same helper.
    ''' </summary>
    Public Sub SetWhere_change_dt_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            dqc.colname = "change_dt"
            dqc.value = CDate(value)
            dqc.op = DataqueryOps._Equals
            dqc.TruncDate = True
            dqc.DataType = "DateTime"
        End If
    End Sub
    Public Sub SetWhere_change_dt_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("change_dt", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_change_dt_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("change_dt", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_change_dt_IsNull()
        m_DataQuery.AddCriteria("change_dt", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_change_dt_IsNotNull()
        m_DataQuery.AddCriteria("change_dt", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    Public Sub SetWhere_pin_hash_tx_Equals(ByVal value As String)
        ' pin_hash_tx is handled as ordinary text, and the same blank-input guard applies as for
        ' any other string column.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("pin_hash_tx", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_pin_hash_tx_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("pin_hash_tx", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_pin_hash_tx_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("pin_hash_tx", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_pin_hash_tx_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("pin_hash_tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_pin_hash_tx_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("pin_hash_tx", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code-to-operator mapping as the other string columns, applied to pin_hash_tx.
    ''' </summary>
    Public Sub SetWhere_pin_hash_tx(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("pin_hash_tx", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("pin_hash_tx", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("pin_hash_tx", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("pin_hash_tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("pin_hash_tx", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_pin_hash_tx_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws on Count, and an empty list is ignored, as with every IN-list
        ' setter in this class.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria
            dqc.colname = "pin_hash_tx"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_pin_hash_tx_IsNull()
        m_DataQuery.AddCriteria("pin_hash_tx", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_pin_hash_tx_IsNotNull()
        m_DataQuery.AddCriteria("pin_hash_tx", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    Public Sub SetWhere_pin_salt_tx_Equals(ByVal value As String)
        ' pin_salt_tx goes through the same untrimmed-text guard as pin_hash_tx.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("pin_salt_tx", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_pin_salt_tx_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("pin_salt_tx", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_pin_salt_tx_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("pin_salt_tx", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_pin_salt_tx_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("pin_salt_tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_pin_salt_tx_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("pin_salt_tx", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The QueryOption rules match SetWhere_Name, including Nothing behaving as "E".
    ''' </summary>
    Public Sub SetWhere_pin_salt_tx(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("pin_salt_tx", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("pin_salt_tx", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("pin_salt_tx", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("pin_salt_tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("pin_salt_tx", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_pin_salt_tx_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria
            dqc.colname = "pin_salt_tx"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_pin_salt_tx_IsNull()
        m_DataQuery.AddCriteria("pin_salt_tx", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_pin_salt_tx_IsNotNull()
        m_DataQuery.AddCriteria("pin_salt_tx", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
        ' Cust_ID follows the emp_id rules: blank, non-numeric and zero values are all skipped,
        ' and accepted text is converted with CDec.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
        ' Zero is allowed here, so "0" adds a Cust_ID greater-than-zero condition, and the text is
        ' passed without CDec.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Cust_ID_IN_List(ByVal values As List(Of String))
        ' The list strings become the IN values as given, with no check that each one is numeric.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria
            dqc.colname = "Cust_ID"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Cust_ID_IsNull()
        ' The null test uses the "Decimal" type name that the Cust_ID value setters also use.
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Cust_ID_IsNotNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    Public Sub SetWhere_card_no_tx_Equals(ByVal value As String)
        ' card_no_tx is compared as text, so a value such as "00123" keeps its leading zeros in
        ' the criterion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("card_no_tx", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_card_no_tx_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("card_no_tx", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_card_no_tx_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("card_no_tx", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_card_no_tx_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("card_no_tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_card_no_tx_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("card_no_tx", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch as the other string columns: for example ("1234", "EW") gives an EndsWith
    ''' criterion with the True flag on card_no_tx.
    ''' </summary>
    Public Sub SetWhere_card_no_tx(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("card_no_tx", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("card_no_tx", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("card_no_tx", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("card_no_tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("card_no_tx", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_card_no_tx_IN_List(ByVal values As List(Of String))
        ' Empty lists add nothing, so callers wanting an IN filter must check the list themselves
        ' before relying on it.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria
            dqc.colname = "card_no_tx"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_card_no_tx_IsNull()
        m_DataQuery.AddCriteria("card_no_tx", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_card_no_tx_IsNotNull()
        ' Like every IsNull and IsNotNull setter here, this adds its condition on each call, so
        ' calling it twice adds the condition twice.
        m_DataQuery.AddCriteria("card_no_tx", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

End Class
