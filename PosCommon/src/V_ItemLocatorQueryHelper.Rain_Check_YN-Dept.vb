' Adds filter criteria to the inherited m_DataQuery for ten columns: Rain_Check_YN, Creat_BY,
' Creat_DT, Mod_BY, Mod_DT, Activ_YN, UPC_TX, Color, ItemType and Dept. Each column gets a family
' of SetWhere_ methods, and every call that passes its guards adds one more criterion to the same
' shared query object. Text columns share one shape: equality, contains, starts-with, ends-with, a
' no-case equality, a dispatcher driven by a short option code, an IN list, and null checks. Date
' columns add range, truncated-date and comparison forms that parse their input as text. Blank or
' unparsable input returns without adding anything, so callers can pass empty filter fields
' straight through.
Option Explicit On 
Option Strict On
Imports GalriVik



Partial Public Class V_ItemLocatorQueryHelper
    Inherits BaseQueryHelper
    ''' <summary>
    ''' Builds an IN criterion from the caller's list through the DataQuery.NewQueryCriteria
    ''' factory, setting only the column, the operator and the static values. A Nothing list throws
    ''' on values.Count rather than being skipped.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' An empty list adds no criterion, so an empty selection leaves the column unfiltered
        ' instead of matching no rows.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria
            c.colname = "Rain_Check_YN"
            c.op = DataqueryOps.InQuery
            ' The caller's List object itself is assigned, so later changes the caller makes to
            ' that list are seen through c.StaticInValues.
            c.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' IsNull and IsNotNull take no input; String.Empty only fills the value slot that AddCriteria
    ''' requires, and the "String" type tag matches the other Rain_Check_YN criteria.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_IsNull()
        m_DataQuery.AddCriteria("Rain_Check_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Rain_Check_YN_IsNotNull()
        m_DataQuery.AddCriteria("Rain_Check_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        ' Nothing, "" and whitespace-only input such as "   " all return without a criterion. The
        ' Trim is used only for this test, so a value like " abc " is passed on with its spaces.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' The trailing True is passed by the Contains, StartsWith, EndsWith and NoCase setters,
        ' but not by the plain Equals setter.
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Uses the same operator as SetWhere_Creat_BY_Equals. The trailing True argument is the only
    ''' difference between the two calls.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Maps a short option code to one of the single-purpose setters' AddCriteria calls: "C"
    ''' contains, "E" or "" equals, "SW" starts with, "EW" ends with, "ENC" no-case equals. Any
    ''' other code, such as "X", adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then '- “Starts with”
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then ' - “Ends with”
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' Same IN-list shape as the Rain_Check_YN version, applied to Creat_BY; an empty list is
    ''' skipped.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria
            c.colname = "Creat_BY"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The text is parsed with IsDate and CDate, which follow the current culture's date formats.
    ''' Text that is blank or does not parse returns without adding a criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsDate(value) Then Exit Sub
        m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' The two-argument form always truncates; it forwards with TruncDateField set to True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Chooses the operator from which inputs parse. Both dates valid gives Between from start to
    ''' end; only the start valid (e.g. EndValue "abc", "" or Nothing) gives an equality on the
    ''' start date. A start that does not parse adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue is checked for blank here; EndValue is judged solely by IsDate below,
        ' which returns False for Nothing.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            c.colname = "Creat_DT"
            c.value = CDate(StartValue)
            c.Endvalue = CDate(EndValue)
            c.op = GalriVik.DataqueryOps.Between
            ' The caller's TruncDateField flag is applied as given in both branches.
            c.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            c.colname = "Creat_DT"
            c.value = CDate(StartValue)
            c.op = GalriVik.DataqueryOps._Equals
            c.TruncDate = TruncDateField
            c.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Same as the single-date fallback of the range method, except that TruncDate is fixed to True
    ''' and there is no end value.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsDate(value) Then Exit Sub
        Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        c.colname = "Creat_DT"
        c.value = CDate(value)
        c.op = GalriVik.DataqueryOps._Equals
        c.TruncDate = True
        c.DataType = "DateTime"
    End Sub

    ''' <summary>
    ''' Takes a DateTime directly, so there is no parsing or blank check, and a default DateTime
    ''' value is added as it is.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' The DateTime tag keeps the null test consistent with the other Creat_DT criteria, while
    ''' String.Empty only fills the value slot.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Mod_BY repeats the Creat_BY text family column for column, with the same blank guard and
    ''' untrimmed value.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Uses the same option codes as SetWhere_Creat_BY. "" or Nothing resolves to a plain equality,
    ''' and an unknown code adds no Mod_BY criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then '- “Starts with”
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then ' - “Ends with”
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' For an empty list no criterion is built; a Nothing list raises an exception on the Count
    ''' check.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria
            c.colname = "Mod_BY"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The equality compares against the parsed DateTime. Text that IsDate rejects, for example
    ''' "abc", returns silently.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsDate(value) Then Exit Sub
        m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Follows the same decision table as the Creat_DT range. Two parsable values give Between, a
    ''' parsable start alone gives equality, and anything else adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            c.colname = "Mod_DT"
            c.value = CDate(StartValue)
            c.Endvalue = CDate(EndValue)
            c.op = GalriVik.DataqueryOps.Between
            c.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            c.colname = "Mod_DT"
            c.value = CDate(StartValue)
            c.op = GalriVik.DataqueryOps._Equals
            c.TruncDate = TruncDateField
            c.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' The truncated-date form for Mod_DT sets TruncDate to True regardless of any caller
    ''' preference.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsDate(value) Then Exit Sub
        Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        c.colname = "Mod_DT"
        c.value = CDate(value)
        c.op = GalriVik.DataqueryOps._Equals
        c.TruncDate = True
        c.DataType = "DateTime"
    End Sub

    ''' <summary>
    ''' The GreaterThan and LessThan setters take typed DateTime values, so they can be combined for
    ''' an open range without the string parsing used by the range method.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Activ_YN gets the full text family even though its name suggests a flag; each setter adds
    ''' one criterion when the value is not blank.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Dispatches on the option code exactly as the other text dispatchers do; "C", "E"/"", "SW",
    ''' "EW" and "ENC" are the only codes that add a criterion.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then '- “Starts with”
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then ' - “Ends with”
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' Builds an IN criterion for Activ_YN from a non-empty list, keeping a reference to the
    ''' caller's list.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria
            c.colname = "Activ_YN"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' UPC_TX is matched as text, so any leading zeros or padding in the value are kept exactly as
    ''' given.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_UPC_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_UPC_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_UPC_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_UPC_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' As with the other dispatchers, a blank value exits before the option is examined, so no
    ''' option code can filter on an empty UPC.
    ''' </summary>
    Public Sub SetWhere_UPC_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then '- “Starts with”
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then ' - “Ends with”
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    Public Sub SetWhere_UPC_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria
            c.colname = "UPC_TX"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_UPC_TX_IsNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_UPC_TX_IsNotNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Color uses the same five text operators, each skipping Nothing, empty and whitespace-only
    ''' values.
    ''' </summary>
    Public Sub SetWhere_Color_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Color_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Color_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_Color_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Color_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Each recognised code adds exactly one Color criterion; repeated calls add more criteria
    ''' rather than replacing earlier ones through this method.
    ''' </summary>
    Public Sub SetWhere_Color(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then '- “Starts with”
            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then ' - “Ends with”
            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' An empty list is ignored so that no Color values selected means no Color filter.
    ''' </summary>
    Public Sub SetWhere_Color_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria
            c.colname = "Color"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Color_IsNull()
        m_DataQuery.AddCriteria("Color", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Color_IsNotNull()
        m_DataQuery.AddCriteria("Color", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' ItemType follows the same guarded text pattern; only non-blank values produce a criterion.
    ''' </summary>
    Public Sub SetWhere_ItemType_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_ItemType_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_ItemType_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_ItemType_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_ItemType_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Unknown or misspelled codes such as "c" or "sw" match no branch, because the comparisons are
    ''' case-sensitive literals, and so add nothing.
    ''' </summary>
    Public Sub SetWhere_ItemType(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then '- “Starts with”
            m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then ' - “Ends with”
            m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' The list form for ItemType checks only the count, so duplicates or blank entries inside the
    ''' list are passed through unchanged.
    ''' </summary>
    Public Sub SetWhere_ItemType_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria
            c.colname = "ItemType"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_ItemType_IsNull()
        m_DataQuery.AddCriteria("ItemType", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_ItemType_IsNotNull()
        m_DataQuery.AddCriteria("ItemType", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' For Dept this file provides equality, contains, starts-with, ends-with and no-case equality.
    ''' </summary>
    Public Sub SetWhere_Dept_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Dept_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Dept_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_Dept_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Same operator as SetWhere_Dept_Equals, with the trailing True that marks the NoCase variants
    ''' in every column family above.
    ''' </summary>
    Public Sub SetWhere_Dept_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals, True)
    End Sub



End Class
