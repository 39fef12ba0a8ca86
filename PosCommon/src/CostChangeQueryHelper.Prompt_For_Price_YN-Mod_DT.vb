' Builds WHERE-clause criteria for a query held by the base query helper, with one region of
' public methods per column. Text columns get single-operator helpers (Equals, Contains,
' StartsWith, EndsWith, EqualsNoCase), a dispatcher that picks among those operators by a short
' QueryOption code, an IN-list helper and null tests. Date columns get equality, range,
' truncated-date, greater-than, less-than and null helpers. Every method only adds to the shared
' query criteria and returns nothing, so a caller composes a filter by calling several of them in
' turn. Blank or unparsable input returns quietly, and that filter is simply not applied.
Partial Public Class CostChangeQueryHelper
    Inherits GalriVik.BaseQueryHelper

#Region " Where field criteria helpers "


#Region " Prompt_For_Price_YN Where helpers "


    ''' <summary>
    ''' Maps a short option code to an operator: "C" is contains, "E" or an empty code is exact
    ''' equals, "SW" is starts-with, "EW" is ends-with, and "ENC" is equals with the extra True
    ''' argument that the EqualsNoCase helpers also pass. Any other code matches no branch and adds
    ''' no criterion.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN(ByVal value As String, ByVal QueryOption As String)

        ' Blank guard: Nothing, "" and whitespace-only text such as "   " add nothing. The trim is
        ' only used for the test, so " Y " is passed on with its spaces. OrElse short-circuits,
        ' which keeps value.Trim() from running on Nothing.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If


        ' The If chain stops at its first match, so an empty QueryOption always lands in the "E"
        ' branch. VB string equality treats Nothing as equal to "", so a Nothing QueryOption also
        ' resolves to exact equals.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = "" Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = "" Then
            ' Reached for "ENC" and differs from the "E" branch only by the trailing True
            ' argument.
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If


    End Sub

    ''' <summary>
    ''' Builds an IN criterion from the caller's list. An empty list adds nothing. values must not
    ''' be Nothing, because Count is read without a check.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_IN_List(ByVal values As List(Of String))


        '**** Check if list contains values
        If values.Count > 0 Then

            '**** Create Query Option
            Dim qc As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            ' The criterion is configured through the properties of the object returned by
            ' MyBase.DataQuery.NewQueryCriteria, not through AddCriteria, because the IN operator
            ' carries its operands in StaticInValues rather than in a single value.
            qc.colname = "Prompt_For_Price_YN"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values

        End If


    End Sub

    ''' <summary>
    ''' A null test takes no input, so there is no blank guard and each call adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_IsNull()


        m_DataQuery.AddCriteria("Prompt_For_Price_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)


    End Sub

    ''' <summary>
    ''' Same call as the IsNull helper above, with only the operator changed.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_IsNotNull()


        m_DataQuery.AddCriteria("Prompt_For_Price_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)


    End Sub

#End Region

#Region " POS_Discountable_YN Where helpers "


    ''' <summary>
    ''' Single-operator helpers for POS_Discountable_YN. Each repeats the blank guard and then makes
    ''' one AddCriteria call with a fixed operator, matching one branch of the QueryOption
    ''' dispatcher below.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        ' Exact equality without the trailing flag. This is the same call the dispatcher makes for
        ' "E" or an empty code.
        m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub
    Public Sub SetWhere_POS_Discountable_YN_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        ' Contains, StartsWith, EndsWith and EqualsNoCase all pass the trailing True. Only the
        ' plain Equals helper omits it.
        m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub
    Public Sub SetWhere_POS_Discountable_YN_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub
    Public Sub SetWhere_POS_Discountable_YN_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub
    ''' <summary>
    ''' Uses the same operator as the Equals helper. The only difference in the call is the trailing
    ''' True.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Same codes and branch order as the Prompt_For_Price_YN dispatcher. For example, ("N", "SW")
    ''' adds a StartsWith criterion on "N", while ("N", "X") adds nothing because no branch matches.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If


        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = "" Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = "" Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If


    End Sub

    ''' <summary>
    ''' An empty list adds no criterion. A non-empty list configures a criteria object with the
    ''' InQuery operator and uses the list itself as the static values.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_IN_List(ByVal values As List(Of String))


        '**** Check if list contains values
        If values.Count > 0 Then

            '**** Create Query Option
            Dim qc As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            qc.colname = "POS_Discountable_YN"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values

        End If


    End Sub

    ''' <summary>
    ''' Adds the IsNull test on POS_Discountable_YN unconditionally.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_IsNull()


        m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)


    End Sub

    ''' <summary>
    ''' Adds the IsNotNull test on POS_Discountable_YN unconditionally.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_IsNotNull()


        m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)


    End Sub

#End Region

#Region " Variable_Weight_YN Where helpers "


    ''' <summary>
    ''' Variable_Weight_YN helpers follow the same pattern: the blank guard, then one AddCriteria
    ''' call with the "String" data type.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub
    Public Sub SetWhere_Variable_Weight_YN_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        ' Contains passes the trailing True, like the other partial-match helpers.
        m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub
    Public Sub SetWhere_Variable_Weight_YN_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub
    Public Sub SetWhere_Variable_Weight_YN_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub
    Public Sub SetWhere_Variable_Weight_YN_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        ' EqualsNoCase differs from the Equals helper only by the trailing True.
        m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Example: ("Y", Nothing) resolves to exact equals, because Nothing compares equal to "" and
    ''' the "E" test comes before the others.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If


        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = "" Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = "" Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If


    End Sub

    ''' <summary>
    ''' values must be non-Nothing. With zero entries nothing is added.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_IN_List(ByVal values As List(Of String))


        '**** Check if list contains values
        If values.Count > 0 Then

            '**** Create Query Option
            Dim qc As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            ' The column name is set on the criteria object directly, so it must match the
            ' spelling used by the AddCriteria helpers in this region.
            qc.colname = "Variable_Weight_YN"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values

        End If


    End Sub

    Public Sub SetWhere_Variable_Weight_YN_IsNull()


        m_DataQuery.AddCriteria("Variable_Weight_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)


    End Sub

    Public Sub SetWhere_Variable_Weight_YN_IsNotNull()


        m_DataQuery.AddCriteria("Variable_Weight_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)


    End Sub

#End Region

#Region " Food_Stamps_YN Where helpers "


    ''' <summary>
    ''' Food_Stamps_YN helpers use the same guard-then-add shape as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub
    Public Sub SetWhere_Food_Stamps_YN_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        ' Partial match. A value such as "Y" matches any stored text containing it, not only an
        ' exact "Y".
        m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub
    Public Sub SetWhere_Food_Stamps_YN_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub
    Public Sub SetWhere_Food_Stamps_YN_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub
    Public Sub SetWhere_Food_Stamps_YN_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Example: ("y", "ENC") passes the first four tests, then adds an _Equals criterion on "y"
    ''' with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If


        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = "" Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = "" Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If


    End Sub

    ''' <summary>
    ''' Same IN-list construction as the other columns, keyed to Food_Stamps_YN.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_IN_List(ByVal values As List(Of String))


        '**** Check if list contains values
        If values.Count > 0 Then

            '**** Create Query Option
            Dim qc As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            qc.colname = "Food_Stamps_YN"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values

        End If


    End Sub

    Public Sub SetWhere_Food_Stamps_YN_IsNull()


        m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)


    End Sub

    Public Sub SetWhere_Food_Stamps_YN_IsNotNull()


        m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)


    End Sub

#End Region

#Region " Rain_Check_YN Where helpers "


    ''' <summary>
    ''' Rain_Check_YN helpers use the same guard-then-add shape.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub
    Public Sub SetWhere_Rain_Check_YN_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub
    Public Sub SetWhere_Rain_Check_YN_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub
    Public Sub SetWhere_Rain_Check_YN_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub
    Public Sub SetWhere_Rain_Check_YN_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Dispatcher for Rain_Check_YN. A blank value returns before QueryOption is examined, so ("",
    ''' "C") adds nothing.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If


        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = "" Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = "" Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If


    End Sub

    ''' <summary>
    ''' Non-empty lists only. Nothing for values is not guarded.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_IN_List(ByVal values As List(Of String))


        '**** Check if list contains values
        If values.Count > 0 Then

            '**** Create Query Option
            Dim qc As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            qc.colname = "Rain_Check_YN"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values

        End If


    End Sub

    ''' <summary>
    ''' The null tests have no input and are never skipped.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_IsNull()


        m_DataQuery.AddCriteria("Rain_Check_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)


    End Sub

    Public Sub SetWhere_Rain_Check_YN_IsNotNull()


        m_DataQuery.AddCriteria("Rain_Check_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)


    End Sub

#End Region

#Region " Creat_BY Where helpers "


    ''' <summary>
    ''' Creat_BY is a free-text column handled with the same text helpers. The Contains and
    ''' StartsWith forms are the partial-match options here.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        ' Contains with a fragment such as "ad" matches any Creat_BY value containing that text.
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Example: ("ad", "SW") adds a StartsWith criterion. ("ad", "") adds exact equals on "ad"
    ''' without the trailing True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If


        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = "" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = "" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If


    End Sub

    ''' <summary>
    ''' Builds an InQuery criterion on Creat_BY from a non-empty list.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))


        '**** Check if list contains values
        If values.Count > 0 Then

            '**** Create Query Option
            Dim qc As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            qc.colname = "Creat_BY"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values

        End If


    End Sub

    Public Sub SetWhere_Creat_BY_IsNull()


        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)


    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()


        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)


    End Sub

#End Region

#Region " Creat_DT Where helpers "


    ''' <summary>
    ''' Date equality takes a string, checks it for blank and then with IsDate, and converts it with
    ''' CDate, which parses according to the current culture settings.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        ' A non-date string such as "abc" returns here without adding anything. As a result, CDate
        ' on the following line only ever sees text that IsDate accepted.
        If (Not IsDate(value)) Then
            Return
        End If

        ' Passes the parsed Date with the "DateTime" data type and sets no truncation, unlike
        ' SetWhere_Creat_DT_DateTrunc.
        m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' The two-argument overload forwards with TruncDateField set to True, so by default the range
    ''' is applied with date truncation.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)

        SetWhere_Creat_DT_Range(StartValue, EndValue, True)

    End Sub
    ''' <summary>
    ''' The outcome depends on which inputs parse. If both are dates, it adds Between. If only
    ''' StartValue is a date, it adds an equality test on StartValue. If StartValue is blank or not
    ''' a date, it adds nothing, whatever EndValue holds.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' Only StartValue is checked for blank. A Nothing or blank EndValue fails IsDate and drops
        ' to the single-date branch.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then
            Return
        End If

        ' Because of AndAlso, EndValue is tested only after StartValue has parsed.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            ' For the Between criterion, value holds StartValue and Endvalue holds EndValue, in
            ' the order given. The code does not reorder them.
            With m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = GalriVik.DataqueryOps.Between
                .TruncDate = TruncDateField
            End With

        ElseIf IsDate(StartValue) Then
            ' Fallback when the end bound is missing or unparsable. A one-sided input becomes a
            ' single-date match rather than an open-ended range.
            With m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(StartValue)
                .op = GalriVik.DataqueryOps._Equals
                ' The caller's TruncDateField also applies to this fallback equality, not only to
                ' Between.
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Equality on Creat_DT with TruncDate forced to True. This is the fixed-truncation form of
    ''' SetWhere_Creat_DT_Equals and has the same blank and IsDate guards.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        If (Not IsDate(value)) Then
            Return
        End If

        ' Configured through the object from NewQueryCriteria, because TruncDate is set as a
        ' property there rather than passed to AddCriteria.
        With m_DataQuery.NewQueryCriteria
            .colname = "Creat_DT"
            .value = CDate(value)
            .op = GalriVik.DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With
    End Sub

    ''' <summary>
    ''' Takes a Date directly, so there is no parsing and no blank guard. Each call adds a
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Mirror of the GreaterThan helper with the LessThan operator. Calling both gives an upper and
    ''' a lower bound as two separate criteria.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)

    End Sub


    ''' <summary>
    ''' Null test on Creat_DT using the "DateTime" data type rather than "String".
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()


        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)


    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()


        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)


    End Sub

#End Region

#Region " Mod_BY Where helpers "


    ''' <summary>
    ''' Mod_BY helpers repeat the Creat_BY text pattern with the column name changed.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Same dispatch as the other text columns. An unrecognised code such as "X" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If


        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = "" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = "" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If


    End Sub

    ''' <summary>
    ''' Builds an IN criterion on Mod_BY from a non-empty list.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))


        '**** Check if list contains values
        If values.Count > 0 Then

            '**** Create Query Option
            Dim qc As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            qc.colname = "Mod_BY"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values

        End If


    End Sub

    ''' <summary>
    ''' Unconditional null test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()


        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)


    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()


        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)


    End Sub

#End Region

#Region " Mod_DT Where helpers "


    ''' <summary>
    ''' Same steps as SetWhere_Creat_DT_Equals on the Mod_DT column: blank guard, IsDate guard, then
    ''' CDate and add.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        ' Unparsable text returns here, so CDate below never sees it.
        If (Not IsDate(value)) Then
            Return
        End If

        m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Forwards to the three-argument Mod_DT range overload with True as the truncation flag, in
    ''' the same way as the Creat_DT version.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)

        SetWhere_Mod_DT_Range(StartValue, EndValue, True)

    End Sub
#End Region


#End Region

End Class
