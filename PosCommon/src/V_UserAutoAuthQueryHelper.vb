''' <summary>
''' Builds filter criteria on a shared query object for the columns of V_UserAutoAuth, one criterion
''' per call, through the m_DataQuery and DataQuery members inherited from GalriVik.BaseQueryHelper.
''' Each SetWhere method either passes column name, value, data type name and operator to
''' AddCriteria, or fills in a criterion obtained from NewQueryCriteria field by field. Methods that
''' take text ignore null, blank or unparseable input and add nothing, so a caller can pass every
''' search field and only the filled-in ones take effect. Nothing here removes or replaces criteria,
''' so repeated calls stack on the same query. Numeric columns are sent as "Decimal", date columns
''' as "DateTime" and all others as "String".
''' </summary>
Public Class V_UserAutoAuthQueryHelper
    Inherits GalriVik.BaseQueryHelper

#Region "Column Where Methods"

#Region "User_Auto_Auth_Id"
    ''' <summary>
    ''' Adds User_Auto_Auth_Id = value as a Decimal. Null, blank or non-numeric text adds nothing,
    ''' and so does any text whose number is zero: "0", "0.00" and "-0" all pass IsNumeric, CDbl
    ''' gives 0, and the method returns without a criterion. "42" is converted with CDec and stored
    ''' as 42D.
    ''' </summary>
    Public Sub SetWhere_User_Auto_Auth_Id_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        ' This guard keeps CDbl and CDec below from throwing InvalidCastException on text such as
        ' "abc".
        If Not IsNumeric(value) Then
            Return
        End If

        ' Zero counts as "no filter", so an id of 0 can never be matched through this method.
        If CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("User_Auto_Auth_Id", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals method, zero is not excluded and the text goes to AddCriteria as the
    ''' original string rather than a converted Decimal, so "0" adds a User_Auto_Auth_Id &gt; "0"
    ''' criterion typed "Decimal".
    ''' </summary>
    Public Sub SetWhere_User_Auto_Auth_Id_GreaterThan(ByVal value As String)
        ' OrElse short-circuits, so value.Trim() is never reached when value is Nothing and
        ' IsNumeric only runs on non-blank text.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) Then
            Return
        End If

        m_DataQuery.AddCriteria("User_Auto_Auth_Id", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Adds an IN filter on User_Auto_Auth_Id. A Nothing list throws NullReferenceException at
    ''' values.Count; an empty list returns without adding anything. The items are not checked for
    ''' being numeric.
    ''' </summary>
    Public Sub SetWhere_User_Auto_Auth_Id_IN_List(values As List(Of String))
        If values.Count <= 0 Then
            Return
        End If

        ' The criterion comes from NewQueryCriteria through the DataQuery property and is then
        ' filled in; AddCriteria is not called, and no DataType is assigned to it.
        Dim inCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        inCriteria.colname = "User_Auto_Auth_Id"
        inCriteria.op = GalriVik.DataqueryOps.InQuery
        inCriteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Takes no input and adds a criterion on every call; the IsNull operator alone defines the
    ''' test, with String.Empty passed as the value argument.
    ''' </summary>
    Public Sub SetWhere_User_Auto_Auth_Id_IsNull()
        m_DataQuery.AddCriteria("User_Auto_Auth_Id", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_User_Auto_Auth_Id_IsNotNull()
        m_DataQuery.AddCriteria("User_Auto_Auth_Id", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "UserId"
    ''' <summary>
    ''' Same rules as the User_Auto_Auth_Id equality filter: "12.5" becomes 12.5D, while "0", blank,
    ''' Nothing or "abc" add nothing.
    ''' </summary>
    Public Sub SetWhere_UserId_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        If Not IsNumeric(value) Then
            Return
        End If

        ' CDbl is used only for the zero test; the stored value comes from CDec, so the criterion
        ' keeps Decimal precision.
        If CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("UserId", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The raw text is passed on without conversion and without the zero exclusion used by the
    ''' Equals method.
    ''' </summary>
    Public Sub SetWhere_UserId_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) Then
            Return
        End If

        m_DataQuery.AddCriteria("UserId", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Nothing throws at values.Count, an empty list adds nothing, and the criterion is filled from
    ''' NewQueryCriteria with no DataType set.
    ''' </summary>
    Public Sub SetWhere_UserId_IN_List(values As List(Of String))
        If values.Count <= 0 Then
            Return
        End If

        Dim inCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        inCriteria.colname = "UserId"
        inCriteria.op = GalriVik.DataqueryOps.InQuery
        inCriteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Each call adds one null test on UserId; IsNotNull below is the same apart from the operator.
    ''' </summary>
    Public Sub SetWhere_UserId_IsNull()
        m_DataQuery.AddCriteria("UserId", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_UserId_IsNotNull()
        m_DataQuery.AddCriteria("UserId", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Hash_TX"
    ''' <summary>
    ''' Adds Hash_TX = value as a String with no fifth argument. Only blankness is tested on the
    ''' trimmed text; the value itself is passed untrimmed, so " abc" keeps its leading space.
    ''' </summary>
    Public Sub SetWhere_Hash_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Hash_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as a fifth argument to
    ''' AddCriteria; only the plain Equals form omits it.
    ''' </summary>
    Public Sub SetWhere_Hash_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Hash_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Hash_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Hash_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Hash_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Hash_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Uses the same _Equals operator as SetWhere_Hash_TX_Equals; the trailing True is the only
    ''' difference between the two.
    ''' </summary>
    Public Sub SetWhere_Hash_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Hash_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Chooses the operator from a code: "C" Contains, "E" or "" Equals, "SW" StartsWith, "EW"
    ''' EndsWith, "ENC" Equals with the True flag. An unrecognised code such as "X" adds nothing. A
    ''' QueryOption of Nothing compares equal to String.Empty under Visual Basic string comparison,
    ''' so it takes the "E" branch.
    ''' </summary>
    Public Sub SetWhere_Hash_TX(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        ' Branches are tested in order and the first match wins, so each call adds at most one
        ' criterion.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Hash_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Hash_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Hash_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Hash_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Reached only for "ENC"; an empty option has already matched the "E" branch above, so
            ' "" always yields Equals without the True flag.
            m_DataQuery.AddCriteria("Hash_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Nothing throws at values.Count and an empty list adds nothing; the items are not trimmed or
    ''' checked for blanks.
    ''' </summary>
    Public Sub SetWhere_Hash_TX_IN_List(values As List(Of String))
        If values.Count <= 0 Then
            Return
        End If

        Dim inCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        inCriteria.colname = "Hash_TX"
        inCriteria.op = GalriVik.DataqueryOps.InQuery
        inCriteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Adds a null test on Hash_TX on every call; IsNotNull below differs only in the operator.
    ''' </summary>
    Public Sub SetWhere_Hash_TX_IsNull()
        m_DataQuery.AddCriteria("Hash_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Hash_TX_IsNotNull()
        m_DataQuery.AddCriteria("Hash_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Windows_SID_TX"
    ''' <summary>
    ''' Adds Windows_SID_TX = value as a String, with no fifth argument; blank or Nothing input adds
    ''' nothing and the value is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Windows_SID_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Windows_SID_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Same pattern as the Hash_TX Contains filter: True is passed as the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Windows_SID_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Windows_SID_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Windows_SID_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Windows_SID_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Windows_SID_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Windows_SID_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Identical to SetWhere_Windows_SID_TX_Equals except for the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Windows_SID_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Windows_SID_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Same code mapping as SetWhere_Hash_TX: "" or Nothing gives Equals without the flag, "ENC"
    ''' gives Equals with it, and any other unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Windows_SID_TX(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Windows_SID_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Windows_SID_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Windows_SID_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Windows_SID_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Windows_SID_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Nothing throws at values.Count; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Windows_SID_TX_IN_List(values As List(Of String))
        If values.Count <= 0 Then
            Return
        End If

        Dim inCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        inCriteria.colname = "Windows_SID_TX"
        inCriteria.op = GalriVik.DataqueryOps.InQuery
        inCriteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Adds a null test on every call; IsNotNull below is the same with the other operator.
    ''' </summary>
    Public Sub SetWhere_Windows_SID_TX_IsNull()
        m_DataQuery.AddCriteria("Windows_SID_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Windows_SID_TX_IsNotNull()
        m_DataQuery.AddCriteria("Windows_SID_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Machine_Name_TX"
    ''' <summary>
    ''' Adds Machine_Name_TX = value as a String with no fifth argument; blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Machine_Name_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Machine_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Passes True as the fifth argument, as the other pattern filters in this class do.
    ''' </summary>
    Public Sub SetWhere_Machine_Name_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Machine_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' StartsWith on Machine_Name_TX, with the same blank guard and True argument.
    ''' </summary>
    Public Sub SetWhere_Machine_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Machine_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' EndsWith on Machine_Name_TX, with the same blank guard and True argument.
    ''' </summary>
    Public Sub SetWhere_Machine_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Machine_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Machine_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Machine_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Same option codes as the other dispatchers; an empty option or Nothing goes to the "E"
    ''' branch, and an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Machine_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Machine_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Machine_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Machine_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Machine_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Machine_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Nothing throws at values.Count; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Machine_Name_TX_IN_List(values As List(Of String))
        If values.Count <= 0 Then
            Return
        End If

        Dim inCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        inCriteria.colname = "Machine_Name_TX"
        inCriteria.op = GalriVik.DataqueryOps.InQuery
        inCriteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Adds a null test on every call; IsNotNull below differs only in the operator.
    ''' </summary>
    Public Sub SetWhere_Machine_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Machine_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Machine_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Machine_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Creat_DT"
    ''' <summary>
    ''' Adds Creat_DT = date. IsDate guards CDate, which would throw InvalidCastException on
    ''' unparseable text. No truncation flag reaches AddCriteria here, unlike DateTrunc and Range,
    ''' which set TruncDate on the criterion, so a value with a time part is compared with that
    ''' time.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        If Not IsDate(value) Then
            Return
        End If
        m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Delegates to the three-argument overload with TruncDateField set to True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Blank or Nothing StartValue adds nothing, even when EndValue is a valid date. If both parse,
    ''' a Between criterion from start to end is added. If only StartValue parses (EndValue Nothing,
    ''' blank or bad), an equality on the start date is added instead. If StartValue does not parse,
    ''' nothing is added. The order of the two dates is not checked.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then
            Return
        End If

        ' IsDate(Nothing) returns False, so a missing EndValue falls through to the single-date
        ' branch instead of throwing.
        If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
            Dim crit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "Creat_DT"
            crit.value = CDate(StartValue)
            crit.Endvalue = CDate(EndValue)
            ' This branch assigns no DataType, while the single-date branch below sets "DateTime".
            crit.op = GalriVik.DataqueryOps.Between
            crit.TruncDate = TruncDateField

        ElseIf IsDate(StartValue) Then
            Dim crit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "Creat_DT"
            crit.value = CDate(StartValue)
            crit.op = GalriVik.DataqueryOps._Equals
            crit.TruncDate = TruncDateField
            crit.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Same result as the single-date branch of the Range method, except that TruncDate is always
    ''' True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        If Not IsDate(value) Then
            Return
        End If

        Dim crit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        crit.colname = "Creat_DT"
        crit.value = CDate(value)
        crit.op = GalriVik.DataqueryOps._Equals
        crit.TruncDate = True
        crit.DataType = "DateTime"

    End Sub

    ''' <summary>
    ''' Takes a DateTime, so there is no parsing or blank check and every call adds a criterion,
    ''' even with the default DateTime value.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Adds Creat_DT &lt; value on every call; combine it with GreaterThan to build an open range
    ''' that excludes both ends.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Adds a null test under type "DateTime" on every call; IsNotNull below differs only in the
    ''' operator.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Activ_YN"
    ''' <summary>
    ''' Adds Activ_YN = value as a String with no fifth argument; the value is not restricted to any
    ''' set of letters, and blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Passes True as the fifth argument, as the other pattern filters do.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Same option mapping as SetWhere_Hash_TX; "" and Nothing give Equals without the flag, and
    ''' unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Nothing throws at values.Count; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
        If values.Count <= 0 Then
            Return
        End If

        Dim inCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        inCriteria.colname = "Activ_YN"
        inCriteria.op = GalriVik.DataqueryOps.InQuery
        inCriteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Adds a null test on every call; IsNotNull below differs only in the operator.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Last_Login_DT"
    ''' <summary>
    ''' Adds Last_Login_DT = date with no truncation flag; text that IsDate rejects adds nothing.
    ''' </summary>
    Public Sub SetWhere_Last_Login_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        If Not IsDate(value) Then
            Return
        End If
        m_DataQuery.AddCriteria("Last_Login_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Delegates with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Last_Login_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Last_Login_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same rules as the Creat_DT range: blank start adds nothing, two valid dates give Between,
    ''' and a valid start alone gives an equality on the start date.
    ''' </summary>
    Public Sub SetWhere_Last_Login_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then
            Return
        End If

        ' An unparseable EndValue is not an error here; the next branch quietly filters on the
        ' start date alone.
        If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
            Dim crit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "Last_Login_DT"
            crit.value = CDate(StartValue)
            crit.Endvalue = CDate(EndValue)
            crit.op = GalriVik.DataqueryOps.Between
            crit.TruncDate = TruncDateField

        ElseIf IsDate(StartValue) Then
            Dim crit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "Last_Login_DT"
            crit.value = CDate(StartValue)
            crit.op = GalriVik.DataqueryOps._Equals
            crit.TruncDate = TruncDateField
            crit.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Equality on Last_Login_DT with TruncDate always True and DataType "DateTime".
    ''' </summary>
    Public Sub SetWhere_Last_Login_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        If Not IsDate(value) Then
            Return
        End If

        Dim crit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        crit.colname = "Last_Login_DT"
        crit.value = CDate(value)
        crit.op = GalriVik.DataqueryOps._Equals
        crit.TruncDate = True
        crit.DataType = "DateTime"

    End Sub

    ''' <summary>
    ''' Adds Last_Login_DT &gt; value on every call, with no validation.
    ''' </summary>
    Public Sub SetWhere_Last_Login_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Last_Login_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Adds Last_Login_DT &lt; value on every call, with no validation.
    ''' </summary>
    Public Sub SetWhere_Last_Login_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Last_Login_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Adds a null test on every call; IsNotNull below differs only in the operator.
    ''' </summary>
    Public Sub SetWhere_Last_Login_DT_IsNull()
        m_DataQuery.AddCriteria("Last_Login_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Last_Login_DT_IsNotNull()
        m_DataQuery.AddCriteria("Last_Login_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Last_Fail_DT"
    ''' <summary>
    ''' Adds Last_Fail_DT = date with no truncation flag; unparseable or blank text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Last_Fail_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        If Not IsDate(value) Then
            Return
        End If
        m_DataQuery.AddCriteria("Last_Fail_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Delegates with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Last_Fail_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Last_Fail_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same rules as the other range methods; only the Between branch leaves DataType unassigned.
    ''' </summary>
    Public Sub SetWhere_Last_Fail_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then
            Return
        End If

        If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
            Dim crit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "Last_Fail_DT"
            crit.value = CDate(StartValue)
            crit.Endvalue = CDate(EndValue)
            crit.op = GalriVik.DataqueryOps.Between
            crit.TruncDate = TruncDateField

        ElseIf IsDate(StartValue) Then
            Dim crit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "Last_Fail_DT"
            crit.value = CDate(StartValue)
            crit.op = GalriVik.DataqueryOps._Equals
            crit.TruncDate = TruncDateField
            crit.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Equality on Last_Fail_DT with TruncDate always True.
    ''' </summary>
    Public Sub SetWhere_Last_Fail_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        If Not IsDate(value) Then
            Return
        End If

        Dim crit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        crit.colname = "Last_Fail_DT"
        crit.value = CDate(value)
        crit.op = GalriVik.DataqueryOps._Equals
        crit.TruncDate = True
        crit.DataType = "DateTime"

    End Sub

    ''' <summary>
    ''' Adds Last_Fail_DT &gt; value on every call; LessThan below is the same with the other
    ''' operator.
    ''' </summary>
    Public Sub SetWhere_Last_Fail_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Last_Fail_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Last_Fail_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Last_Fail_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Adds a null test on every call; IsNotNull below differs only in the operator.
    ''' </summary>
    Public Sub SetWhere_Last_Fail_DT_IsNull()
        m_DataQuery.AddCriteria("Last_Fail_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Last_Fail_DT_IsNotNull()
        m_DataQuery.AddCriteria("Last_Fail_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Last_Fail_Machine_Name_TX"
    ''' <summary>
    ''' Adds Last_Fail_Machine_Name_TX = value with no fifth argument; blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Last_Fail_Machine_Name_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Last_Fail_Machine_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Passes True as the fifth argument, as the other pattern filters do.
    ''' </summary>
    Public Sub SetWhere_Last_Fail_Machine_Name_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Last_Fail_Machine_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Last_Fail_Machine_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Last_Fail_Machine_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Last_Fail_Machine_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Last_Fail_Machine_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Last_Fail_Machine_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Last_Fail_Machine_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Same option mapping as the other dispatchers; unknown codes add nothing, and "" or Nothing
    ''' give Equals without the flag.
    ''' </summary>
    Public Sub SetWhere_Last_Fail_Machine_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Last_Fail_Machine_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Last_Fail_Machine_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Last_Fail_Machine_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Last_Fail_Machine_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Last_Fail_Machine_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Nothing throws at values.Count; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Last_Fail_Machine_Name_TX_IN_List(values As List(Of String))
        If values.Count <= 0 Then
            Return
        End If

        Dim inCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        inCriteria.colname = "Last_Fail_Machine_Name_TX"
        inCriteria.op = GalriVik.DataqueryOps.InQuery
        inCriteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Adds a null test on every call; IsNotNull below differs only in the operator.
    ''' </summary>
    Public Sub SetWhere_Last_Fail_Machine_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Last_Fail_Machine_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Last_Fail_Machine_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Last_Fail_Machine_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Last_Fail_Windows_Username_TX"
    ''' <summary>
    ''' Adds Last_Fail_Windows_Username_TX = value with no fifth argument; the value is passed
    ''' untrimmed.
    ''' </summary>
    Public Sub SetWhere_Last_Fail_Windows_Username_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Last_Fail_Windows_Username_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Passes True as the fifth argument, as the other pattern filters do.
    ''' </summary>
    Public Sub SetWhere_Last_Fail_Windows_Username_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Last_Fail_Windows_Username_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Last_Fail_Windows_Username_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Last_Fail_Windows_Username_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Last_Fail_Windows_Username_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Last_Fail_Windows_Username_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Last_Fail_Windows_Username_TX_Equals only by the trailing True.
    ''' </summary>
    Public Sub SetWhere_Last_Fail_Windows_Username_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Last_Fail_Windows_Username_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Same option mapping as the other dispatchers: "C", "E" or "", "SW", "EW", "ENC"; anything
    ''' else adds nothing.
    ''' </summary>
    Public Sub SetWhere_Last_Fail_Windows_Username_TX(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Last_Fail_Windows_Username_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Last_Fail_Windows_Username_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Last_Fail_Windows_Username_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Last_Fail_Windows_Username_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Last_Fail_Windows_Username_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Nothing throws at values.Count; an empty list adds nothing; the criterion is filled from
    ''' NewQueryCriteria.
    ''' </summary>
    Public Sub SetWhere_Last_Fail_Windows_Username_TX_IN_List(values As List(Of String))
        If values.Count <= 0 Then
            Return
        End If

        Dim inCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        inCriteria.colname = "Last_Fail_Windows_Username_TX"
        inCriteria.op = GalriVik.DataqueryOps.InQuery
        inCriteria.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Adds a null test on every call.
    ''' </summary>
    Public Sub SetWhere_Last_Fail_Windows_Username_TX_IsNull()
        m_DataQuery.AddCriteria("Last_Fail_Windows_Username_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a not-null test on every call, under type "String".
    ''' </summary>
    Public Sub SetWhere_Last_Fail_Windows_Username_TX_IsNotNull()
        m_DataQuery.AddCriteria("Last_Fail_Windows_Username_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#End Region

End Class
