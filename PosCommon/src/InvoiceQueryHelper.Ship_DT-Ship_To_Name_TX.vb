' Adds filter criteria on invoice columns to the query object held in m_DataQuery, with one public
' method per column and comparison. Calls accumulate: each successful call appends another
' criterion, and nothing here clears or replaces earlier ones, so repeating a call adds a second
' criterion for the same column. String inputs are screened before use, and a value that is
' Nothing or blank is silently skipped, as is one that is not a date for date columns or not
' numeric for the ID column, leaving the query unchanged. Most methods pass a column name, a
' value, a type label and an operator to AddCriteria. Date truncation, ranges and IN lists instead
' fill the object returned by NewQueryCriteria field by field.
Imports GalriVik

Partial Public Class InvoiceQueryHelper
    Inherits BaseQueryHelper
#Region "Where: Ship_DT"

    Public Sub SetWhere_Ship_DT_DateTrunc(ByVal value As String)
        ' AndAlso short-circuits from left to right, so value.Trim runs only when value is not
        ' Nothing and IsDate runs only on non-blank text; input that fails any test adds nothing
        ' and raises no error.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' Building the criterion through NewQueryCriteria rather than AddCriteria lets
            ' TruncDate be set, which none of the AddCriteria calls in this class set by name.
            With m_DataQuery.NewQueryCriteria
                .colname = "Ship_DT"
                ' IsDate and CDate both read the text under the current culture, so a string that
                ' passed the check above converts here without throwing.
                .value = CDate(value)
                .op = DataqueryOps._Equals
                ' TruncDate is fixed at True here, whereas the Range methods take it from their
                ' caller.
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Taking a DateTime instead of a string means there is no blank or IsDate screen. Every call
    ''' adds a criterion, including one built from a DateTime left at its default value.
    ''' </summary>
    Public Sub SetWhere_Ship_DT_GreaterThan(ByVal value As DateTime)

        m_DataQuery.AddCriteria("Ship_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub
    Public Sub SetWhere_Ship_DT_LessThan(ByVal value As DateTime)

        m_DataQuery.AddCriteria("Ship_DT", value, "DateTime", DataqueryOps.LessThan)

    End Sub
    Public Sub SetWhere_Ship_DT_IsNull()

        ' The caller supplies no comparison value, so String.Empty fills the value argument; the
        ' "DateTime" label stays the same as on the other Ship_DT criteria.
        m_DataQuery.AddCriteria("Ship_DT", String.Empty, "DateTime", DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_Ship_DT_IsNotNull()

        m_DataQuery.AddCriteria("Ship_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "Where: Due_DT"

    Public Sub SetWhere_Due_DT_Equals(ByVal value As String)

        ' Screening matches the DateTrunc methods, but the criterion goes through AddCriteria with
        ' no TruncDate flag. The parsed value therefore keeps whatever time of day CDate gives it,
        ' which is midnight when the text holds only a date.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Due_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If

    End Sub
    Public Sub SetWhere_Due_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument form passes True for TruncDateField, so ranges truncate unless the
        ' caller asks otherwise.
        SetWhere_Due_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Only StartValue is screened for Nothing and blank; EndValue is only ever tested with IsDate.
    ''' There are three outcomes: both values parse and a Between criterion from StartValue to
    ''' EndValue is added; only the start parses and an Equals criterion on the start is added; or
    ''' the start is blank or not a date and nothing is added, even when EndValue is a valid date.
    ''' For example, a valid start with an empty end gives Equals on the start, while an empty start
    ''' with a valid end adds nothing. Start and end are never compared or swapped.
    ''' </summary>
    Public Sub SetWhere_Due_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' IsDate returns False for Nothing, so an EndValue of Nothing falls through to the
            ' single-date branch rather than failing.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Due_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    ' The one criterion carries StartValue in value and EndValue in Endvalue,
                    ' under a single TruncDate flag taken from TruncDateField.
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Due_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If

        End If
    End Sub
    ''' <summary>
    ''' The same rules as SetWhere_Ship_DT_DateTrunc, applied to Due_DT.
    ''' </summary>
    Public Sub SetWhere_Due_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Due_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Like the Ship_DT comparison methods, the DateTime overloads skip all screening and add a
    ''' criterion on every call.
    ''' </summary>
    Public Sub SetWhere_Due_DT_GreaterThan(ByVal value As DateTime)

        m_DataQuery.AddCriteria("Due_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub
    Public Sub SetWhere_Due_DT_LessThan(ByVal value As DateTime)

        m_DataQuery.AddCriteria("Due_DT", value, "DateTime", DataqueryOps.LessThan)

    End Sub
    Public Sub SetWhere_Due_DT_IsNull()

        m_DataQuery.AddCriteria("Due_DT", String.Empty, "DateTime", DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_Due_DT_IsNotNull()

        m_DataQuery.AddCriteria("Due_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "Where: Creat_DT"

    ''' <summary>
    ''' Mirrors SetWhere_Due_DT_Equals for Creat_DT: blank or unparseable text adds nothing, and no
    ''' TruncDate flag is set.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If

    End Sub
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' As with Due_DT, the short overload passes True, so the range truncates by default.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Follows the three outcomes of SetWhere_Due_DT_Range: Between when both values parse, Equals
    ''' on the start when only it parses, and nothing when the start is blank or not a date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If

        End If
    End Sub
    ''' <summary>
    ''' Forces TruncDate to True for a date-only criterion on Creat_DT; input that is Nothing, blank
    ''' or not a date is ignored.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)

        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)

        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)

    End Sub
    Public Sub SetWhere_Creat_DT_IsNull()

        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()

        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "Where: Creat_BY"


    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)

        ' Trim is used only for the blank test. The untrimmed value is what goes into the
        ' criterion, so surrounding spaces are kept.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Unlike the Contains, StartsWith, EndsWith and EqualsNoCase methods, this call leaves
            ' out the trailing True argument to AddCriteria.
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

    ''' <summary>
    ''' Uses the same operator as SetWhere_Creat_BY_Equals; the only difference is the trailing True
    ''' passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If


    End Sub

    ''' <summary>
    ''' QueryOption selects the operator by its code: "C", "E", "SW", "EW" or "ENC". Any other code
    ''' adds nothing. Branches are tried in order, so an empty option takes the first Equals branch.
    ''' Because VB string equality treats Nothing as empty, a QueryOption of Nothing takes that
    ''' branch too. For example, ("abc", "SW") adds StartsWith with the True flag, while ("abc",
    ''' "X") leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'Contains
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'Starts With
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'Ends With
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub
    ''' <summary>
    ''' values must not be Nothing, since Count is read without a check; an empty list adds nothing.
    ''' The list is handed over as StaticInValues unfiltered, so blank or duplicate entries are not
    ''' removed here.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))

        If (values.Count > 0) Then
            With DataQuery.NewQueryCriteria
                .colname = "Creat_BY"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If

    End Sub


    Public Sub SetWhere_Creat_BY_IsNull()

        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_Creat_BY_IsNotNull()

        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub
#End Region

#Region "Where: Mod_DT"

    ''' <summary>
    ''' Equality on Mod_DT with the same Nothing, blank and IsDate screening as the other date
    ''' Equals methods, and no TruncDate flag.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If

    End Sub
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' The same three-way rule as the other Range methods, here on Mod_DT: Between, Equals on the
    ''' start alone, or nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If

        End If
    End Sub
    ''' <summary>
    ''' Forces TruncDate to True for a date-only criterion on Mod_DT; input that is Nothing, blank
    ''' or not a date is ignored.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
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

#End Region

#Region "Where: Mod_BY"


    ''' <summary>
    ''' Exact match on Mod_BY using the untrimmed value and without the trailing True argument.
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
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If


    End Sub

    ''' <summary>
    ''' Uses the same option codes and branch order as SetWhere_Creat_BY; an unrecognised code such
    ''' as "X" adds nothing for Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'Contains
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'Starts With
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'Ends With
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Carries the same rule against a Nothing list and the same skip on an empty list as
    ''' SetWhere_Creat_BY_IN_List.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))

        If (values.Count > 0) Then
            With DataQuery.NewQueryCriteria
                .colname = "Mod_BY"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If

    End Sub


    Public Sub SetWhere_Mod_BY_IsNull()

        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_Mod_BY_IsNotNull()

        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub
#End Region

#Region "Where: Activ_YN"


    ''' <summary>
    ''' Activ_YN is filtered as free text: the value is not checked against any set of codes, so any
    ''' non-blank string is accepted.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If


    End Sub

    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If


    End Sub

    ''' <summary>
    ''' Dispatch matches SetWhere_Creat_BY. With an empty or Nothing QueryOption, the criterion is a
    ''' plain Equals without the trailing True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'Contains
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'Starts With
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'Ends With
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))

        If (values.Count > 0) Then
            With DataQuery.NewQueryCriteria
                .colname = "Activ_YN"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If

    End Sub


    Public Sub SetWhere_Activ_YN_IsNull()

        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_Activ_YN_IsNotNull()

        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub
#End Region

#Region "Where: Bill_To_Name_TX"


    Public Sub SetWhere_Bill_To_Name_TX_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps._Equals)
        End If


    End Sub

    ''' <summary>
    ''' Like every partial-match method here, Contains passes True as the fifth AddCriteria
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Name_TX_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If


    End Sub

    Public Sub SetWhere_Bill_To_Name_TX_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If


    End Sub

    Public Sub SetWhere_Bill_To_Name_TX_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If


    End Sub

    Public Sub SetWhere_Bill_To_Name_TX_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If


    End Sub

    ''' <summary>
    ''' For example, (" abc ", "C") adds a Contains criterion on " abc " with its spaces intact,
    ''' because only the blank test trims.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'Contains
                m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'Starts With
                m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'Ends With
                m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Entries go into StaticInValues as given; an empty list adds nothing, and a Nothing list
    ''' fails when Count is read.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Name_TX_IN_List(ByVal values As List(Of String))

        If (values.Count > 0) Then
            With DataQuery.NewQueryCriteria
                .colname = "Bill_To_Name_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If

    End Sub


    Public Sub SetWhere_Bill_To_Name_TX_IsNull()

        m_DataQuery.AddCriteria("Bill_To_Name_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_Bill_To_Name_TX_IsNotNull()

        m_DataQuery.AddCriteria("Bill_To_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub
#End Region

#Region "Where: Bill_To_Address_ID"


    Public Sub SetWhere_Bill_To_Address_ID_Equals(ByVal value As String)

        ' Zero is excluded: after IsNumeric accepts the text, CDbl(value) = 0 rejects it, so "0"
        ' or "0.00" adds nothing and a zero ID cannot be matched through this method. For "12",
        ' the test passes and CDec turns it into the Decimal 12 for the criterion.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso Not CDbl(value) = 0 Then

            m_DataQuery.AddCriteria("Bill_To_Address_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If


    End Sub

    Public Sub SetWhere_Bill_To_Address_ID_GreaterThan(ByVal value As String)

        ' Unlike Equals, there is no zero exclusion, so "0" adds a GreaterThan criterion. The
        ' value reaches AddCriteria as the original string, with "Decimal" only as its type label.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then

            m_DataQuery.AddCriteria("Bill_To_Address_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If


    End Sub

    ''' <summary>
    ''' The ID list holds strings, and its entries are not checked with IsNumeric here.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Address_ID_IN_List(ByVal values As List(Of String))

        If (values.Count > 0) Then
            With DataQuery.NewQueryCriteria
                .colname = "Bill_To_Address_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If

    End Sub


    ''' <summary>
    ''' Null tests on the ID use the "Decimal" label, the same as the Equals and GreaterThan
    ''' criteria for this column.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Address_ID_IsNull()

        m_DataQuery.AddCriteria("Bill_To_Address_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_Bill_To_Address_ID_IsNotNull()

        m_DataQuery.AddCriteria("Bill_To_Address_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub
#End Region

#Region "Where: Ship_To_Name_TX"


    ''' <summary>
    ''' Exact match on Ship_To_Name_TX with the same screening as SetWhere_Bill_To_Name_TX_Equals
    ''' and no trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Name_TX_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps._Equals)
        End If


    End Sub

    ''' <summary>
    ''' Partial match on Ship_To_Name_TX. The value is passed as given, untrimmed, once it has been
    ''' found to be non-blank.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Name_TX_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If


    End Sub

    Public Sub SetWhere_Ship_To_Name_TX_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If


    End Sub

    Public Sub SetWhere_Ship_To_Name_TX_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If


    End Sub

    ''' <summary>
    ''' Uses the same Equals operator as SetWhere_Ship_To_Name_TX_Equals, differing only by the
    ''' trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Name_TX_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If


    End Sub

#End Region

End Class
