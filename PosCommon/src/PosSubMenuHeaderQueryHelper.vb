' Builds the filter for a query on sub-menu header rows by adding criteria to the m_DataQuery
' object inherited from BaseQueryHelper, and sets the inherited OrderBy in the constructor. Each
' column gets a family of setters. Text columns get equals, contains, starts-with, ends-with, a
' no-case equals, a dispatcher keyed by a short option code, an in-list and null tests.
' Sub_Menu_Header_ID is filtered with the Decimal tag, and Mod_DT and Creat_DT with the DateTime
' tag, including range and truncated-date forms. Setters that take text return without adding
' anything when that text (the start value for ranges) is Nothing or blank. Numeric and date
' setters also skip text that does not parse. The class declares no fields, so all state built up
' by the calls lives in the inherited query object.
Imports GalriVik
''' <summary>
''' OrderBy and m_DataQuery come from BaseQueryHelper. Every setter below either calls
''' m_DataQuery.AddCriteria or fills a criteria object obtained from NewQueryCriteria, and no setter
''' does both.
''' </summary>
Public Class PosSubMenuHeaderQueryHelper
    Inherits BaseQueryHelper
    '
    ' Constructor
    '
    Public Sub New()
        ' Runs before any setter can be called, so a helper used with no filters at all still has
        ' Sub_Menu_Header_ID as its OrderBy. A caller may overwrite OrderBy afterwards.
        OrderBy = "Sub_Menu_Header_ID"
    End Sub


    '
    ' Filter for column Sub_Menu_Header_ID. 
    '
    Public Sub SetWhere_Sub_Menu_Header_ID_Equals(ByVal value As String)
        ' The guards run in order, and each returns silently. Nothing is tested first so that Trim
        ' is never called on a null reference. Then blank text is rejected, then text that
        ' IsNumeric rejects. For example, "  " stops at the blank check, "abc" stops at the
        ' numeric check, and "12" passes on.
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        If Not IsNumeric(value) Then Return
        ' The String is converted to a number for this comparison with 0, so "0" and also "0.0"
        ' stop here. A zero key is therefore treated as no filter rather than as a search for key
        ' 0.
        If value = 0 Then Return
        ' CDec turns the validated text into a Decimal to match the Decimal tag, so "12" is passed
        ' as the number 12 rather than as text.
        m_DataQuery.AddCriteria("Sub_Menu_Header_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' return sub_menu greater than equal sub_menu_header_id 
    ''' </summary>
    Public Sub SetWhere_Sub_Menu_Header_ID_GreaterThan(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        If Not IsNumeric(value) Then Return
        ' Unlike the Equals setter, zero is not rejected here, and the original text, not a CDec
        ' result, is handed to AddCriteria together with the Decimal tag.
        m_DataQuery.AddCriteria("Sub_Menu_Header_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Sub_Menu_Header_ID_IN_List(values As List(Of String))
        ' The values list must not be Nothing, because Count is read on it directly. An empty list
        ' skips the block entirely. A non-empty list fills a criteria object from
        ' DataQuery.NewQueryCriteria with the column name, the InQuery operator and the given list
        ' as StaticInValues.
        If values.Count > 0 Then
            Dim q As DataQueryCriteria = DataQuery.NewQueryCriteria
            q.colname = "Sub_Menu_Header_ID"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Sub_Menu_Header_ID_IsNull()
        ' Takes no argument and has no guard, so every call adds an IsNull criterion on the key
        ' column. It keeps the Decimal tag used by the other key-column setters.
        m_DataQuery.AddCriteria("Sub_Menu_Header_ID", "", "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Sub_Menu_Header_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sub_Menu_Header_ID", "", "Decimal", DataqueryOps.IsNotNull)
    End Sub

    '
    ' Filter for column Sub_Menu_Name_TX. 
    '
    Public Sub SetWhere_Sub_Menu_Name_TX_Equals(ByVal value As String)
        If value Is Nothing Then Return
        ' Blankness is tested on the trimmed text, but the untrimmed value is what gets passed on.
        ' A name such as " A " therefore goes into the criterion with its spaces, so trim before
        ' calling if padding must not count.
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Sub_Menu_Name_TX", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Sub_Menu_Name_TX_Contains(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        ' Contains, StartsWith, EndsWith and EqualsNoCase all pass a trailing True to AddCriteria.
        ' In every column family, the plain Equals setter is the only text setter that omits it.
        m_DataQuery.AddCriteria("Sub_Menu_Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Sub_Menu_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Sub_Menu_Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Sub_Menu_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Sub_Menu_Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Sub_Menu_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        ' Identical to the Equals setter for this column except for that trailing True. The same
        ' argument is all that separates the dispatcher's E branch from its ENC branch.
        m_DataQuery.AddCriteria("Sub_Menu_Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    Public Sub SetWhere_Sub_Menu_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        ' Maps a short option code to one of the setters above. C gives Contains, E or an empty
        ' code gives plain Equals, SW gives StartsWith, EW gives EndsWith, and ENC gives the
        ' equality with the trailing True. Codes are compared exactly, so "c", "E " or any unknown
        ' code falls through every branch and adds nothing.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Sub_Menu_Name_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = "" Then
            m_DataQuery.AddCriteria("Sub_Menu_Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Sub_Menu_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Sub_Menu_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = "" Then
            m_DataQuery.AddCriteria("Sub_Menu_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    Public Sub SetWhere_Sub_Menu_Name_TX_IN_List(values As List(Of String))
        ' Same shape as the key-column list setter. The list must not be Nothing, and a list with
        ' no items leaves the query untouched.
        If values.Count > 0 Then
            Dim q As DataQueryCriteria = DataQuery.NewQueryCriteria
            q.colname = "Sub_Menu_Name_TX"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Sub_Menu_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Sub_Menu_Name_TX", "", "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Sub_Menu_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Sub_Menu_Name_TX", "", "String", DataqueryOps.IsNotNull)
    End Sub

    '
    ' Filter for column Layout_FilePath_TX. 
    '
    Public Sub SetWhere_Layout_FilePath_TX_Equals(ByVal value As String)
        ' Layout_FilePath_TX is handled exactly like the name column: String tag, Nothing and
        ' blank values ignored, and no other validation of the path text.
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Layout_FilePath_TX", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Layout_FilePath_TX_Contains(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Layout_FilePath_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Layout_FilePath_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Layout_FilePath_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Layout_FilePath_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Layout_FilePath_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Layout_FilePath_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Layout_FilePath_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    Public Sub SetWhere_Layout_FilePath_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        ' Dispatches on the same codes as the name dispatcher. For example, ("x", "SW") reaches
        ' the StartsWith branch, while ("x", "Q") passes every test and returns having added
        ' nothing.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Layout_FilePath_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = "" Then
            m_DataQuery.AddCriteria("Layout_FilePath_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Layout_FilePath_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Layout_FilePath_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = "" Then
            m_DataQuery.AddCriteria("Layout_FilePath_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    Public Sub SetWhere_Layout_FilePath_TX_IN_List(values As List(Of String))
        ' An empty list adds nothing. A Nothing list raises a NullReferenceException at the Count
        ' check rather than being ignored the way a Nothing string is in the other setters.
        If values.Count > 0 Then
            Dim q As DataQueryCriteria = DataQuery.NewQueryCriteria
            q.colname = "Layout_FilePath_TX"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Layout_FilePath_TX_IsNull()
        m_DataQuery.AddCriteria("Layout_FilePath_TX", "", "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Layout_FilePath_TX_IsNotNull()
        m_DataQuery.AddCriteria("Layout_FilePath_TX", "", "String", DataqueryOps.IsNotNull)
    End Sub

    '
    ' Filter for column Activ_YN. 
    '
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        ' Activ_YN carries the String tag, so whatever text is passed goes through unchanged. No
        ' check here limits it to particular letters.
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' With ("Y", "") the second branch runs and adds the same criterion as
    ''' SetWhere_Activ_YN_Equals. With ("Y", "ENC") it adds the same criterion as
    ''' SetWhere_Activ_YN_EqualsNoCase. Only C, E, SW, EW, ENC, the empty code and Nothing lead to a
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = "" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = "" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim q As DataQueryCriteria = DataQuery.NewQueryCriteria
            q.colname = "Activ_YN"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_IsNull()
        ' No guard, so every call adds an IsNull criterion on Activ_YN.
        m_DataQuery.AddCriteria("Activ_YN", "", "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", "", "String", DataqueryOps.IsNotNull)
    End Sub

    '
    ' Filter for column Mod_By. 
    '
    Public Sub SetWhere_Mod_By_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        ' Mod_By is filtered as plain text. Its setters apply the same Nothing and blank guards as
        ' every other String column and nothing more.
        m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Mod_By_Contains(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Mod_By_StartsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Mod_By_EndsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Mod_By_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Uses the same option-code dispatch as the other text columns. An unrecognised code returns
    ''' without touching m_DataQuery, and since the method returns nothing, a caller cannot tell
    ''' whether a filter was added.
    ''' </summary>
    Public Sub SetWhere_Mod_By(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = "" Then
            m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = "" Then
            m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_By_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim q As DataQueryCriteria = DataQuery.NewQueryCriteria
            q.colname = "Mod_By"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Mod_By_IsNull()
        m_DataQuery.AddCriteria("Mod_By", "", "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_By_IsNotNull()
        m_DataQuery.AddCriteria("Mod_By", "", "String", DataqueryOps.IsNotNull)
    End Sub

    '
    ' Filter for column Mod_DT. 
    '
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        ' IsDate and CDate both parse using the current culture. The same text can therefore be
        ' accepted, rejected, or read with day and month swapped on machines with different
        ' regional settings. Text that IsDate rejects is ignored.
        If Not IsDate(value) Then Return
        Dim DateValue As Date = CDate(value)
        ' The parsed Date, not the text, is passed with the DateTime tag. No truncation flag is
        ' set here, unlike the DateTrunc and Range setters, which set TruncDate on a criteria
        ' object.
        m_DataQuery.AddCriteria("Mod_DT", DateValue, "DateTime", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' This two-argument overload always asks for truncation by passing True for
        ' TruncDateField.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue is guarded for Nothing and blank. EndValue needs no guard, because an
        ' end that is Nothing, blank or not a date makes IsDate return False and selects the
        ' single-date branch below.
        If StartValue Is Nothing Then Return
        If String.IsNullOrEmpty(StartValue.Trim()) Then Return

        ' A start that is not a date adds nothing at all, even when EndValue is a valid date.
        If IsDate(StartValue) Then
            If IsDate(EndValue) Then
                ' When both ends parse, the start goes into value and the end into Endvalue with
                ' the Between operator, and TruncDate follows the caller's flag.
                Dim q As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                q.colname = "Mod_DT"
                q.value = CDate(StartValue)
                q.Endvalue = CDate(EndValue)
                q.op = DataqueryOps.Between
                q.TruncDate = TruncDateField
            Else ' Only start value
                ' When the end is missing or cannot be parsed, the range collapses to an equality
                ' on the start date alone. It keeps the caller's TruncDate flag and sets the
                ' DateTime type explicitly.
                Dim q As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                q.colname = "Mod_DT"
                q.value = CDate(StartValue)
                q.op = DataqueryOps._Equals
                q.TruncDate = TruncDateField
                q.DataType = "DateTime"
            End If
        End If
    End Sub

    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        ' Uses the same guards as the Equals setter. Unlike that setter, the criterion is built on
        ' a criteria object from m_DataQuery.NewQueryCriteria, so that TruncDate can be set on it.
        If Not IsDate(value) Then Return
        Dim DateValue As Date = CDate(value)
        Dim q As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        q.colname = "Mod_DT"
        q.value = CDate(DateValue)
        q.op = DataqueryOps._Equals
        ' With TruncDate forced to True, this setter fills the criteria object exactly as
        ' SetWhere_Mod_DT_Range(value, Nothing, True) does for any text that passes the guards.
        q.TruncDate = True
        q.DataType = "DateTime"
    End Sub

    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        ' Takes a Date rather than text, so there is no parsing and no guard, and every call adds
        ' a criterion. An uninitialised Date argument arrives as Date.MinValue.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        ' Like the GreaterThan setter, it has no guard and sets no TruncDate flag. The time part
        ' of the given Date is not cleared here.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", "", "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", "", "DateTime", DataqueryOps.IsNotNull)
    End Sub

    '
    ' Filter for column Creat_BY. 
    '
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        ' Creat_BY is plain text with the usual Nothing and blank guards. Padding in the value is
        ' kept, as in the other String setters.
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' The same code table as the other dispatchers applies here: C, E or empty, SW, EW and ENC.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = "" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = "" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim q As DataQueryCriteria = DataQuery.NewQueryCriteria
            q.colname = "Creat_BY"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", "", "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", "", "String", DataqueryOps.IsNotNull)
    End Sub

    '
    ' Filter for column Creat_DT. 
    '
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        ' Creat_DT parsing follows the Mod_DT setters: a culture-dependent IsDate check, then
        ' CDate, with text that does not parse ignored.
        If Not IsDate(value) Then Return
        Dim DateValue As Date = CDate(value)
        m_DataQuery.AddCriteria("Creat_DT", DateValue, "DateTime", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Defaults TruncDateField to True, matching the Mod_DT overload.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing Then Return
        If String.IsNullOrEmpty(StartValue.Trim()) Then Return

        ' As for Mod_DT, a bad start adds nothing, and a bad or missing end turns the range into
        ' an equality on the start date.
        If IsDate(StartValue) Then
            If IsDate(EndValue) Then
                Dim q As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                q.colname = "Creat_DT"
                q.value = CDate(StartValue)
                q.Endvalue = CDate(EndValue)
                q.op = DataqueryOps.Between
                q.TruncDate = TruncDateField
            Else ' Only start value
                Dim q As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                q.colname = "Creat_DT"
                q.value = CDate(StartValue)
                q.op = DataqueryOps._Equals
                q.TruncDate = TruncDateField
                q.DataType = "DateTime"
            End If
        End If
    End Sub

    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        If Not IsDate(value) Then Return
        Dim DateValue As Date = CDate(value)
        Dim q As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        q.colname = "Creat_DT"
        q.value = CDate(DateValue)
        q.op = DataqueryOps._Equals
        ' Forced truncation means SetWhere_Creat_DT_DateTrunc(x) and SetWhere_Creat_DT_Range(x,
        ' Nothing, True) fill their criteria objects the same way.
        q.TruncDate = True
        q.DataType = "DateTime"
    End Sub

    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        ' The Date is passed as given, with no guard and no truncation.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", "", "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", "", "DateTime", DataqueryOps.IsNotNull)
    End Sub

    '
    ' Filter for column Ref_Sub_Menu_Type_CD. 
    '
    Public Sub SetWhere_Ref_Sub_Menu_Type_CD_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        ' Ref_Sub_Menu_Type_CD carries the String tag, so a code is matched as text and is not
        ' required to be numeric.
        m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_CD", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Ref_Sub_Menu_Type_CD_Contains(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_CD", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Ref_Sub_Menu_Type_CD_StartsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_CD", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Ref_Sub_Menu_Type_CD_EndsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_CD", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Ref_Sub_Menu_Type_CD_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_CD", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Dispatches on the same option codes as the other text columns. An unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Sub_Menu_Type_CD(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_CD", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = "" Then
            m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_CD", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_CD", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_CD", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = "" Then
            m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Sub_Menu_Type_CD_IN_List(values As List(Of String))
        ' An empty list is skipped, and a Nothing list fails at Count.
        If values.Count > 0 Then
            Dim q As DataQueryCriteria = DataQuery.NewQueryCriteria
            q.colname = "Ref_Sub_Menu_Type_CD"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Ref_Sub_Menu_Type_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_CD", "", "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Sub_Menu_Type_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_CD", "", "String", DataqueryOps.IsNotNull)
    End Sub

    '
    ' Filter for column Sub_Menu_No_TX. 
    '
    Public Sub SetWhere_Sub_Menu_No_TX_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        ' Sub_Menu_No_TX carries the String tag, not Decimal like Sub_Menu_Header_ID. There is
        ' therefore no IsNumeric check, and "0" is a usable filter value here.
        m_DataQuery.AddCriteria("Sub_Menu_No_TX", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Sub_Menu_No_TX_Contains(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Sub_Menu_No_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Sub_Menu_No_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Sub_Menu_No_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Sub_Menu_No_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Sub_Menu_No_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Sub_Menu_No_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Sub_Menu_No_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Because the column is text, option C or SW applies to the digits as characters, for example
    ''' ("1", "SW") adds a StartsWith criterion with value "1".
    ''' </summary>
    Public Sub SetWhere_Sub_Menu_No_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Sub_Menu_No_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = "" Then
            m_DataQuery.AddCriteria("Sub_Menu_No_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Sub_Menu_No_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Sub_Menu_No_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = "" Then
            m_DataQuery.AddCriteria("Sub_Menu_No_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    Public Sub SetWhere_Sub_Menu_No_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim q As DataQueryCriteria = DataQuery.NewQueryCriteria
            q.colname = "Sub_Menu_No_TX"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Sub_Menu_No_TX_IsNull()
        m_DataQuery.AddCriteria("Sub_Menu_No_TX", "", "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Sub_Menu_No_TX_IsNotNull()
        m_DataQuery.AddCriteria("Sub_Menu_No_TX", "", "String", DataqueryOps.IsNotNull)
    End Sub

    '
    ' Filter for column SLAction_TX. 
    '
    Public Sub SetWhere_SLAction_TX_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        ' SLAction_TX follows the standard text pattern: the value passes the Nothing and blank
        ' guards, then goes to AddCriteria unchanged.
        m_DataQuery.AddCriteria("SLAction_TX", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_SLAction_TX_Contains(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("SLAction_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_SLAction_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("SLAction_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_SLAction_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("SLAction_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_SLAction_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("SLAction_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Same code table as the other dispatchers. An empty or Nothing option gives the plain Equals
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_SLAction_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("SLAction_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = "" Then
            m_DataQuery.AddCriteria("SLAction_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("SLAction_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("SLAction_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = "" Then
            m_DataQuery.AddCriteria("SLAction_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    Public Sub SetWhere_SLAction_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim q As DataQueryCriteria = DataQuery.NewQueryCriteria
            q.colname = "SLAction_TX"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_SLAction_TX_IsNull()
        m_DataQuery.AddCriteria("SLAction_TX", "", "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_SLAction_TX_IsNotNull()
        m_DataQuery.AddCriteria("SLAction_TX", "", "String", DataqueryOps.IsNotNull)
    End Sub

    '
    ' Filter for column Ref_Sub_Menu_Type_TX. 
    '
    Public Sub SetWhere_Ref_Sub_Menu_Type_TX_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        ' Ref_Sub_Menu_Type_TX is a separate text column from Ref_Sub_Menu_Type_CD. Filtering one
        ' adds no criterion on the other.
        m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_TX", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Ref_Sub_Menu_Type_TX_Contains(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Ref_Sub_Menu_Type_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Ref_Sub_Menu_Type_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Ref_Sub_Menu_Type_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Same dispatch as for Ref_Sub_Menu_Type_CD, applied to the TX column.
    ''' </summary>
    Public Sub SetWhere_Ref_Sub_Menu_Type_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = "" Then
            m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = "" Then
            m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Sub_Menu_Type_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim q As DataQueryCriteria = DataQuery.NewQueryCriteria
            q.colname = "Ref_Sub_Menu_Type_TX"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Ref_Sub_Menu_Type_TX_IsNull()
        m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_TX", "", "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Sub_Menu_Type_TX_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_TX", "", "String", DataqueryOps.IsNotNull)
    End Sub

    '
    ' Filter for column Store_ID. 
    '
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        ' Store_ID carries the String tag, so unlike Sub_Menu_Header_ID, a value such as "0" or
        ' "abc" is passed through without any numeric check.
        m_DataQuery.AddCriteria("Store_ID", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Store_ID_Contains(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Store_ID", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Store_ID_StartsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Store_ID", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Store_ID_EndsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Store_ID", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Store_ID_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Store_ID", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Same code table as the other dispatchers. A store value that is blank returns before the
    ''' option is even examined.
    ''' </summary>
    Public Sub SetWhere_Store_ID(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Store_ID", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = "" Then
            m_DataQuery.AddCriteria("Store_ID", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Store_ID", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Store_ID", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = "" Then
            m_DataQuery.AddCriteria("Store_ID", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    Public Sub SetWhere_Store_ID_IN_List(values As List(Of String))
        ' An empty list adds nothing. The list must not be Nothing.
        If values.Count > 0 Then
            Dim q As DataQueryCriteria = DataQuery.NewQueryCriteria
            q.colname = "Store_ID"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", "", "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", "", "String", DataqueryOps.IsNotNull)
    End Sub

    '
    ' Filter for column Layout_Json_TX. 
    '
    Public Sub SetWhere_Layout_Json_TX_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        ' The value is passed as raw text. Nothing here parses or normalises it as JSON.
        m_DataQuery.AddCriteria("Layout_Json_TX", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Layout_Json_TX_Contains(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Layout_Json_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Layout_Json_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Layout_Json_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Layout_Json_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Layout_Json_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Layout_Json_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Layout_Json_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Same code table as the other dispatchers, applied to Layout_Json_TX.
    ''' </summary>
    Public Sub SetWhere_Layout_Json_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Layout_Json_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = "" Then
            m_DataQuery.AddCriteria("Layout_Json_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Layout_Json_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Layout_Json_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = "" Then
            m_DataQuery.AddCriteria("Layout_Json_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    Public Sub SetWhere_Layout_Json_TX_IN_List(values As List(Of String))
        ' Same list handling as every other column: the list must not be Nothing, and an empty
        ' list is skipped.
        If values.Count > 0 Then
            Dim q As DataQueryCriteria = DataQuery.NewQueryCriteria
            q.colname = "Layout_Json_TX"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Layout_Json_TX_IsNull()
        m_DataQuery.AddCriteria("Layout_Json_TX", "", "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Like every null test in this class, it takes no input and so has no guard that could skip
    ''' it.
    ''' </summary>
    Public Sub SetWhere_Layout_Json_TX_IsNotNull()
        m_DataQuery.AddCriteria("Layout_Json_TX", "", "String", DataqueryOps.IsNotNull)
    End Sub

End Class
