' Builds filter criteria on the m_DataQuery object that this helper holds, for item queries. Each
' column gets its own group of SetWhere_ methods. String methods drop null or blank input, then
' call AddCriteria with an operator and sometimes a trailing True flag. Date methods parse their
' text with IsDate and CDate. Some date methods, and the IN-list methods, fill a DataQueryCriteria
' from NewQueryCriteria field by field instead of calling AddCriteria. Every call adds criteria on
' its own and reads no state left by an earlier call, so the caller combines filters just by
' calling several methods.
Imports GalriVik
Partial Public Class V_ItemQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Maps an option code to an operator on Creat_BY. "C" gives contains, "E" or empty gives an
    ''' exact match without the trailing flag, "SW" gives starts-with and "EW" gives ends-with, all
    ''' three with True. "ENC" gives an exact match with True. Any other code, such as "X", passes
    ''' every branch and adds nothing, with no error.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        ' Null, empty or all-whitespace input adds no filter. The trim is only used for this test,
        ' so the value passed on keeps its spaces; "  ab" is searched as "  ab".
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        ' In Visual Basic a Nothing string compares equal to "", so a Nothing QueryOption fails
        ' this test and matches the empty test in the next branch.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Fills an IN criterion on Creat_BY from the caller's list. There is no null check, so a
    ''' Nothing list throws on values.Count. The criterion object comes from
    ''' DataQuery.NewQueryCriteria, and only colname, op and StaticInValues are set on it; DataType
    ''' is not set.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, so an empty multi-select does not filter.
        If values.Count > 0 Then
            Dim DC As DataQueryCriteria = DataQuery.NewQueryCriteria
            DC.colname = "Creat_BY"
            DC.op = DataqueryOps.InQuery
            ' The list goes in as given; blanks and duplicates are not removed here.
            DC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' A null test has no operand, so String.Empty fills the value argument. There is no input to
    ''' guard, so this method always adds its criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Same shape as the IsNull method, with the IsNotNull operator; it also adds a criterion on
    ''' every call.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equals adds an exact match without the trailing flag. EqualsNoCase below adds the same _Equals op
    ''' with True.
    ''' </summary>
    Public Sub SetWhere_CreateName_Equals(ByVal value As String)
        ' Same blank guard as every string filter: Nothing, "" and "   " all return before
        ' anything is added.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' For every string column, Contains, StartsWith and EndsWith pass the trailing True flag,
    ''' exactly as the "C", "SW" and "EW" option codes do.
    ''' </summary>
    Public Sub SetWhere_CreateName_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_CreateName_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_CreateName_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_CreateName_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Same option dispatch as SetWhere_Creat_BY, applied to CreateName. Each code adds what the
    ''' matching single-purpose method above adds; for example, SetWhere_CreateName(v, "SW") equals
    ''' SetWhere_CreateName_StartsWith(v).
    ''' </summary>
    Public Sub SetWhere_CreateName(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("CreateName", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' IN criterion on CreateName. It follows the rules of the Creat_BY list method: an empty list
    ''' adds nothing, a Nothing list throws, and DataType is left unset.
    ''' </summary>
    Public Sub SetWhere_CreateName_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim DC As DataQueryCriteria = DataQuery.NewQueryCriteria
            DC.colname = "CreateName"
            DC.op = DataqueryOps.InQuery
            DC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on CreateName, with String.Empty as the unused operand.
    ''' </summary>
    Public Sub SetWhere_CreateName_IsNull()
        m_DataQuery.AddCriteria("CreateName", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_CreateName_IsNotNull()
        m_DataQuery.AddCriteria("CreateName", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact ModName match without the trailing flag; it adds the same criterion as
    ''' SetWhere_ModName(value, "E").
    ''' </summary>
    Public Sub SetWhere_ModName_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_ModName_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_ModName_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_ModName_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_ModName_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Option dispatch for ModName, using the same code table as SetWhere_Creat_BY. An unknown code
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_ModName(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("ModName", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' IN criterion on ModName, filled on the object from DataQuery.NewQueryCriteria. An empty list
    ''' is skipped.
    ''' </summary>
    Public Sub SetWhere_ModName_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim DC As DataQueryCriteria = DataQuery.NewQueryCriteria
            DC.colname = "ModName"
            DC.op = DataqueryOps.InQuery
            DC.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_ModName_IsNull()
        m_DataQuery.AddCriteria("ModName", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_ModName_IsNotNull()
        m_DataQuery.AddCriteria("ModName", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Creat_DT, without TruncDate. Text that fails IsDate, such as "31/31/2020", is
    ''' skipped silently. Because CDate runs only after IsDate accepts the text, it does not throw
    ''' here. Both calls use the current culture, so "01/02/2020" can mean January 2 or February 1
    ''' depending on the machine.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If Not IsDate(value) Then
            Return
        End If
        m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Short form that always sets TruncDate to True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' A criterion is built only when StartValue parses. If EndValue also parses, a Between is
    ''' built. Otherwise the start date alone becomes an exact match. Example: ("2020-03-05", "")
    ''' gives _Equals on 2020-03-05. ("bad", "2020-03-31") gives nothing, because the start failed.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
            Return
        End If
        ' Both ends must parse to get a range (Between). For example, "2020-01-01" and "2020-01-31"
        ' give a range with TruncDate as passed.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            ' The Between criterion sets value, Endvalue, op and TruncDate. It leaves DataType as
            ' NewQueryCriteria returned it, while the branch below sets DataType to "DateTime".
            Dim DC As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            DC.colname = "Creat_DT"
            DC.value = CDate(StartValue)
            DC.Endvalue = CDate(EndValue)
            DC.op = DataqueryOps.Between
            DC.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim DC As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            DC.colname = "Creat_DT"
            DC.value = CDate(StartValue)
            DC.op = DataqueryOps._Equals
            DC.TruncDate = TruncDateField
            DC.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Matches the single-date branch of the range method, except that TruncDate is always True. A
    ''' value such as "2020-03-05 14:30" is stored with its time, and the truncation flag tells the
    ''' query layer how to compare it.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If Not IsDate(value) Then
            Return
        End If
        Dim DC As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        DC.colname = "Creat_DT"
        DC.value = CDate(value)
        DC.op = DataqueryOps._Equals
        DC.TruncDate = True
        DC.DataType = "DateTime"
    End Sub

    ''' <summary>
    ''' This takes a Date, not a String, so it does no parsing and no blank check, and it never
    ''' skips. Whether the bound is inclusive is decided by how the query layer treats GreaterThan.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Date is a value type, so this method never skips. Passing Nothing gives Date.MinValue, which
    ''' is then used as the bound.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' The operand is String.Empty, but the data type stays "DateTime", as in the other Creat_DT
    ''' criteria.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Mod_BY match without the trailing flag; it adds the same criterion as
    ''' SetWhere_Mod_BY(value, "E").
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Substring match on Mod_BY with the trailing True flag, like option "C".
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Option dispatch for Mod_BY, using the same code table as the other string columns. Nothing
    ''' or "" as the option gives the flagless exact match.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' IN criterion on Mod_BY. An empty list adds nothing, and a Nothing list throws on Count.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim DC As DataQueryCriteria = DataQuery.NewQueryCriteria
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
    ''' Exact Mod_DT match. Text that is blank or fails IsDate adds nothing, and parsing follows the
    ''' current culture.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If Not IsDate(value) Then
            Return
        End If
        m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Short form that always sets TruncDate to True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Applies the rules of the Creat_DT range to Mod_DT. A blank or unparseable start adds
    ''' nothing. Two parsed dates give a Between. A parsed start alone gives an exact match carrying
    ''' the TruncDateField value.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
            Return
        End If
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim DC As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            DC.colname = "Mod_DT"
            DC.value = CDate(StartValue)
            DC.Endvalue = CDate(EndValue)
            DC.op = DataqueryOps.Between
            DC.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim DC As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            DC.colname = "Mod_DT"
            DC.value = CDate(StartValue)
            DC.op = DataqueryOps._Equals
            DC.TruncDate = TruncDateField
            DC.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Exact Mod_DT match with TruncDate forced on and DataType set to "DateTime". Input that is
    ''' blank or not a date adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If Not IsDate(value) Then
            Return
        End If
        Dim DC As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        DC.colname = "Mod_DT"
        DC.value = CDate(value)
        DC.op = DataqueryOps._Equals
        DC.TruncDate = True
        DC.DataType = "DateTime"
    End Sub

    ''' <summary>
    ''' The Mod_DT bounds take a Date directly, so no parsing or blank check applies. Calling
    ''' GreaterThan and LessThan together adds two separate Mod_DT criteria.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test on Mod_DT. String.Empty fills the operand, and the type stays "DateTime".
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Activ_YN is filtered as plain text, so any string is accepted here; no Y/N check is made.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Option dispatch for Activ_YN. For a short code column, "C" and "E" can select different
    ''' rows: Contains with "Y" also matches any longer text that holds a Y.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' IN criterion on Activ_YN, for example a list of "Y" and "N". An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim DC As DataQueryCriteria = DataQuery.NewQueryCriteria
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
    ''' UPC_TX is passed as a String, so a code such as "0012345" keeps its leading zeros.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_UPC_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' Prefix search on UPC_TX with the trailing True flag; this is useful when only the first
    ''' digits of a code are typed.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_UPC_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_UPC_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Option dispatch for UPC_TX, using the same code table as the other string columns. An
    ''' unrecognized code adds no criterion.
    ''' </summary>
    Public Sub SetWhere_UPC_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' IN criterion on UPC_TX, set from the caller's list when it has at least one entry.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim DC As DataQueryCriteria = DataQuery.NewQueryCriteria
            DC.colname = "UPC_TX"
            DC.op = DataqueryOps.InQuery
            DC.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_UPC_TX_IsNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_UPC_TX_IsNotNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Color match without the trailing flag; it adds the same criterion as
    ''' SetWhere_Color(value, "E").
    ''' </summary>
    Public Sub SetWhere_Color_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Color_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Color_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_Color_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Color_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Option dispatch for Color. "ENC" gives the exact match with the True flag, which is what
    ''' SetWhere_Color_EqualsNoCase adds.
    ''' </summary>
    Public Sub SetWhere_Color(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' IN criterion on Color. A Nothing list throws on Count, and an empty list is skipped.
    ''' </summary>
    Public Sub SetWhere_Color_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim DC As DataQueryCriteria = DataQuery.NewQueryCriteria
            DC.colname = "Color"
            DC.op = DataqueryOps.InQuery
            DC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Color, with String.Empty as the operand. Like every IsNull method here, it adds
    ''' its criterion on each call.
    ''' </summary>
    Public Sub SetWhere_Color_IsNull()
        m_DataQuery.AddCriteria("Color", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

End Class
