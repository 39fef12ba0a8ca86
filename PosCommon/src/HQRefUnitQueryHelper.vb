' Builds the filter conditions for one table's columns, with one public method for each column and
' comparison. Each method checks its text input and then registers a criterion on the query object
' held by the base class. Null input, and text that is blank after trimming, is ignored rather
' than added, so callers can pass raw form fields without checking them first. Most methods call
' AddCriteria with a column name, a value, a type label and an operator. The date-range,
' date-truncating and IN-list methods instead take a fresh criterion from NewQueryCriteria and set
' its fields one by one. Every call only adds to the query: no method reads, replaces or removes
' earlier criteria.
Imports GalriVik

''' <summary>
''' Holds no state of its own; every method works on the query reached through the inherited
''' m_DataQuery field or the base DataQuery property.
''' </summary>
Public Class HQRefUnitQueryHelper
    Inherits BaseQueryHelper
    Public Sub SetWhere_Unit_ID_Equals(value As String)
        ' The trim is used only for the blank test. IsNumeric then decides whether the text can be
        ' converted, and the untrimmed text is what goes on to CDbl and CDec.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' Zero counts as no filter. Both "0" and "0.00" give CDbl 0 and return without adding
            ' anything, so this method can never search for an id of zero.
            If CDbl(value) = 0 Then Exit Sub
            ' CDec turns text such as "12" into the Decimal 12, so the stored value is a number
            ' that matches the "Decimal" type label.
            m_DataQuery.AddCriteria("Unit_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike Equals, this method has no zero check, so "0" adds Unit_ID greater than 0. The value
    ''' is passed on as the original string rather than converted.
    ''' </summary>
    Public Sub SetWhere_Unit_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Unit_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Unit_ID_IN_List(values As List(Of String))
        ' An empty list adds nothing. Count is read without a null check, so a Nothing list raises
        ' a NullReferenceException instead of being skipped.
        If values.Count > 0 Then
            ' An IN test needs a list of values rather than one value, so the criterion comes from
            ' NewQueryCriteria and its fields are set directly instead of going through
            ' AddCriteria.
            Dim criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Unit_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Unit_ID_IsNull()
        ' Takes no input and adds the criterion on every call, so there is no guard like the one
        ' the value-taking methods use.
        m_DataQuery.AddCriteria("Unit_ID", "", "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Unit_ID_IsNotNull()
        m_DataQuery.AddCriteria("Unit_ID", "", "Decimal", DataqueryOps.IsNotNull)
    End Sub
    'Unit_Name_TX
    Public Sub SetWhere_Unit_Name_TX_Equals(value As String)
        ' Only null or blank input is rejected. The text itself is stored untrimmed, so " abc " is
        ' matched with its surrounding spaces.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Unit_Name_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Contains, StartsWith and EndsWith each pass a trailing True to AddCriteria, which
            ' the plain Equals method leaves out.
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Unit_Name_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Unit_Name_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Unit_Name_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Differs from SetWhere_Unit_Name_TX_Equals only in the trailing True passed to
            ' AddCriteria.
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Chooses the operator from a short code. "C" gives Contains, "E" or "" gives Equals, "SW"
    ''' gives StartsWith, "EW" gives EndsWith, and "ENC" gives Equals with the True flag. Any other
    ''' code, such as "X", adds no criterion, and nothing reports that.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Unit_Name_TX_IN_List(values As List(Of String))
        ' The items are handed over as they are: there is no per-item blank check, so empty or
        ' whitespace entries stay in the IN list.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Unit_Name_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Unit_Name_TX_IsNull()
        ' Adds an IS NULL test on the name column every time it is called, with no input to
        ' validate.
        m_DataQuery.AddCriteria("Unit_Name_TX", "", "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Unit_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Unit_Name_TX", "", "String", DataqueryOps.IsNotNull)
    End Sub
    'Creat_DT
    Public Sub SetWhere_Creat_DT_Equals(value As String)
        ' IsDate guards CDate, so unparseable text such as "abc" is skipped instead of throwing.
        ' The converted DateTime, not the text, is what gets stored.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The two-argument form always passes True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
        Call SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' A null or blank start adds nothing. A start and an end that both parse add one Between
    ''' criterion. A valid start with a missing or unparseable end falls back to an equality on the
    ''' start alone. An unparseable start adds nothing, even when the end is valid.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' EndValue is not null-checked first. IsDate returns False for Nothing, so a null end
            ' takes the fallback branch and causes no error.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim r1 = m_DataQuery.NewQueryCriteria()
                r1.colname = "Creat_DT"
                r1.value = CDate(StartValue)
                r1.Endvalue = CDate(EndValue)
                ' The two dates are stored in the order given; nothing checks that the start comes
                ' before the end or swaps them.
                r1.op = DataqueryOps.Between
                r1.TruncDate = TruncDateField
            Else
                If IsDate(StartValue) Then
                    ' The fallback equality keeps the same TruncDate setting that the range would
                    ' have used, so callers get consistent truncation whichever branch runs.
                    Dim r As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                    r.colname = "Creat_DT"
                    r.value = CDate(StartValue)
                    r.op = DataqueryOps._Equals
                    r.TruncDate = TruncDateField
                    r.DataType = "DateTime"
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Always sets TruncDate to True, whatever the caller wants. It behaves the same as calling the
    ''' range method with this value as the start and a null end.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim r As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            r.colname = "Creat_DT"
            r.value = CDate(value)
            r.op = DataqueryOps._Equals
            r.TruncDate = True
            r.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Takes a DateTime rather than text, so there is no parsing or validation step, and a
    ''' criterion is added on every call.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Creat_DT_LessThan(value As DateTime)
        ' Uses the same unchecked pattern as GreaterThan. Calling both gives a pair of bounds
        ' without the TruncDate setting that the range methods apply.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNull()
        ' Adds the null test unconditionally, in the same way as the other IsNull methods in this
        ' class.
        m_DataQuery.AddCriteria("Creat_DT", "", "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", "", "DateTime", DataqueryOps.IsNotNull)
    End Sub
    'Creat_BY
    Public Sub SetWhere_Creat_BY_Equals(value As String)
        ' The Creat_BY methods repeat the Unit_Name_TX set with only the column name changed. A
        ' change to the matching rules for one text column has to be copied into each block by
        ' hand.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' As with the other text columns, Contains carries the True flag that the plain Equals
            ' method omits.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same code table as SetWhere_Unit_Name_TX. "E", "" or Nothing gives a plain
    ''' equality, and "ENC" gives the equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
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
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_IN_List(values As List(Of String))
        ' Same list pattern as the other IN methods: an empty list is skipped, and a Nothing list
        ' throws on Count.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Creat_BY"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", "", "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", "", "String", DataqueryOps.IsNotNull)
    End Sub
    'Mod_DT
    Public Sub SetWhere_Mod_DT_Equals(value As String)
        ' The Mod_DT methods mirror the Creat_DT ones with only the column name changed, including
        ' the IsDate guard before CDate.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
        Call SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' A valid start with an empty end narrows the results to an equality on the start, rather than
    ''' to an open-ended range from that start.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' Both ends must parse for the Between branch to run. A typo in the end alone quietly
            ' turns the range into a single-value match.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim r1 = m_DataQuery.NewQueryCriteria()
                r1.colname = "Mod_DT"
                r1.value = CDate(StartValue)
                r1.Endvalue = CDate(EndValue)
                r1.op = DataqueryOps.Between
                r1.TruncDate = TruncDateField
            Else
                If IsDate(StartValue) Then
                    Dim r As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                    r.colname = "Mod_DT"
                    r.value = CDate(StartValue)
                    r.op = DataqueryOps._Equals
                    r.TruncDate = TruncDateField
                    r.DataType = "DateTime"
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Passes True for TruncDate directly, so it does not depend on the default applied by the
    ''' two-argument range overload.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim r As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            r.colname = "Mod_DT"
            r.value = CDate(value)
            r.op = DataqueryOps._Equals
            r.TruncDate = True
            r.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Needs a real DateTime, so any parsing has to happen in the caller before this method is
    ''' reached.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Mod_DT_LessThan(value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNull()
        ' Adds the null test on Mod_DT on every call.
        m_DataQuery.AddCriteria("Mod_DT", "", "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", "", "DateTime", DataqueryOps.IsNotNull)
    End Sub
    'Mod_BY
    Public Sub SetWhere_Mod_BY_Equals(value As String)
        ' As with Creat_BY, the stored text is the caller's untrimmed value once it passes the
        ' blank test.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The operator codes are compared exactly as written. A code outside "C", "E", "SW", "EW",
    ''' "ENC" and "" leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_IN_List(values As List(Of String))
        ' The column name is the only part that differs from the other IN-list methods.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Mod_BY"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", "", "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", "", "String", DataqueryOps.IsNotNull)
    End Sub
    'Activ_YN
    Public Sub SetWhere_Activ_YN_Equals(value As String)
        ' Activ_YN is handled as free text like the other string columns. Nothing here limits the
        ' value to particular letters or to one character.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Contains on this column matches any value that holds the text, so a one-letter
            ' search can match more values than Equals would.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same dispatch as the other text columns. Calling it with QueryOption "" is the same
    ''' as calling SetWhere_Activ_YN_Equals.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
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
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
        ' An empty list adds nothing, so passing no allowed values leaves the column unfiltered
        ' rather than matching no rows.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Activ_YN"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", "", "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", "", "String", DataqueryOps.IsNotNull)
    End Sub
    'Invatron_Code_TX
    Public Sub SetWhere_Invatron_Code_TX_Equals(value As String)
        ' The Invatron_Code_TX block follows the same text-column pattern, rejecting only null or
        ' blank input.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Invatron_Code_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Invatron_Code_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' StartsWith, EndsWith and Contains differ only in the operator they pass; all three
            ' include the True flag.
            m_DataQuery.AddCriteria("Invatron_Code_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Invatron_Code_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Invatron_Code_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Invatron_Code_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Invatron_Code_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Invatron_Code_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Invatron_Code_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Pick this overload when the match type comes from a user setting. Pick the fixed methods
    ''' above when it is known when the code is written.
    ''' </summary>
    Public Sub SetWhere_Invatron_Code_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Invatron_Code_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Invatron_Code_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Invatron_Code_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Invatron_Code_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Invatron_Code_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Invatron_Code_TX_IN_List(values As List(Of String))
        ' The list is assigned to StaticInValues as given, after only the Count check.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Invatron_Code_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Invatron_Code_TX_IsNull()
        m_DataQuery.AddCriteria("Invatron_Code_TX", "", "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Invatron_Code_TX_IsNotNull()
        m_DataQuery.AddCriteria("Invatron_Code_TX", "", "String", DataqueryOps.IsNotNull)
    End Sub
    'EDI_Code_TX
    Public Sub SetWhere_EDI_Code_TX_Equals(value As String)
        ' The EDI_Code_TX block completes the same set of text-column methods, with the same null
        ' and blank guard.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("EDI_Code_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_EDI_Code_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("EDI_Code_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_EDI_Code_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("EDI_Code_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_EDI_Code_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("EDI_Code_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_EDI_Code_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("EDI_Code_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same code table as the other text-column dispatch methods. An unknown code falls
    ''' through without adding a criterion.
    ''' </summary>
    Public Sub SetWhere_EDI_Code_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("EDI_Code_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("EDI_Code_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("EDI_Code_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("EDI_Code_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("EDI_Code_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_EDI_Code_TX_IN_List(values As List(Of String))
        ' Same IN-list handling as the other columns: the criterion comes from the base DataQuery
        ' property.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "EDI_Code_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_EDI_Code_TX_IsNull()
        ' The IsNull and IsNotNull methods for this column take no input and add their criterion
        ' on every call.
        m_DataQuery.AddCriteria("EDI_Code_TX", "", "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_EDI_Code_TX_IsNotNull()
        m_DataQuery.AddCriteria("EDI_Code_TX", "", "String", DataqueryOps.IsNotNull)
    End Sub
End Class
