' Builds filter conditions on the User_Object_ID, Name_TX, Creat_DT, Creat_BY, Mod_DT, Mod_BY,
' Activ_YN and Dept_ID columns by adding criteria to the query object inherited from
' BaseQueryHelper. Most methods check their string input first and add nothing when it is blank or
' will not parse, so callers can pass raw form values without pre-checking. A criterion is added
' either through m_DataQuery.AddCriteria or by filling the DataQueryCriteria that NewQueryCriteria
' returns. The methods share no state beyond that inherited query, so callers make one call per
' condition before the query runs. Option Strict Off is what lets the ID filters compare the
' string argument directly with 0.
Option Strict Off
Imports GalriVik

Public Class UserObjectQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Adds an exact match only when the text is non-blank, numeric and not zero. AndAlso evaluates
    ''' left to right, so IsNumeric runs before the late-bound value &lt;&gt; 0 comparison that
    ''' Option Strict Off allows. For example, "abc" stops at IsNumeric without any conversion, "0"
    ''' and "0.00" both compare equal to 0 and add nothing, and "42" becomes the Decimal 42 through
    ''' CDec.
    ''' </summary>
    Public Sub SetWhere_User_Object_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            Me.m_DataQuery.AddCriteria("User_Object_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals variant, zero is accepted, so "0" adds a filter for IDs above zero. The
    ''' checked text itself, not a converted Decimal, is handed to AddCriteria with the "Decimal"
    ''' type tag.
    ''' </summary>
    Public Sub SetWhere_User_Object_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("User_Object_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Builds an InQuery criterion from the given strings. An empty list adds nothing. A Nothing
    ''' list throws a NullReferenceException at values.Count, because nothing checks for it. The
    ''' strings are not tested as numbers and no DataType is set on the criterion.
    ''' </summary>
    Public Sub SetWhere_User_Object_ID_IN_List(ByVal values As List(Of String))
        'If we have some values then we can proceed
        If values.Count > 0 Then
            Dim DC As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            DC.colname = "User_Object_ID"
            DC.op = DataQueryOps.InQuery
            DC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input and has no guard, so each call adds the condition.
    ''' </summary>
    Public Sub SetWhere_User_Object_ID_IsNull()
        Me.m_DataQuery.AddCriteria("User_Object_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_User_Object_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("User_Object_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Whitespace-only text adds nothing. Text that passes is sent untrimmed, so " Bob" is compared
    ''' with its leading space. Unlike the Contains, StartsWith, EndsWith and EqualsNoCase filters,
    ''' no trailing True argument is passed.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The trailing True passed here is shared by the StartsWith, EndsWith and EqualsNoCase
    ''' variants but not by plain Equals.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same _Equals operator as SetWhere_Name_TX_Equals. The only difference in the call
    ''' is the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on an option code: "C" gives contains, "E" gives equals, "SW" gives starts with,
    ''' "EW" gives ends with, and "ENC" gives equals with the trailing True. Any other code adds
    ''' nothing, and so does blank text whatever the code.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same shape as the User_Object_ID list filter. An empty list adds nothing and a Nothing list
    ''' throws at values.Count.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        'If we have some values then we can proceed
        If values.Count > 0 Then
            Dim DC As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            DC.colname = "Name_TX"
            DC.op = DataQueryOps.InQuery
            DC.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' IsDate is checked before CDate, so unparsable text is skipped instead of throwing. Both
    ''' functions parse with the current culture. The full DateTime, including any time of day, goes
    ''' to AddCriteria with no truncation flag, unlike the DateTrunc variant.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Defaults TruncDateField to True, so the two-argument form always builds a truncating
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' A blank or Nothing start adds nothing, even when the end is a valid date. A non-blank start
    ''' that is not a date also adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' When both ends parse, a Between criterion from start to end is built. Their order is
            ' not checked, so a start later than the end is passed on as given.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim DC As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                DC.colname = "Creat_DT"
                DC.value = CDate(StartValue)
                DC.Endvalue = CDate(EndValue)
                DC.op = DataQueryOps.Between
                DC.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim DC As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                DC.colname = "Creat_DT"
                DC.value = CDate(StartValue)
                DC.op = DataQueryOps._Equals
                DC.TruncDate = TruncDateField
                DC.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the criterion directly so that TruncDate can be forced to True.
    ''' SetWhere_Creat_DT_Equals goes through AddCriteria and sets no such flag.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim DC As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            DC.colname = "Creat_DT"
            DC.value = CDate(value)
            DC.op = DataQueryOps._Equals
            DC.TruncDate = True
            DC.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Takes a DateTime, so there is no parsing or blank check. Any value passed, including the
    ''' default DateTime, is added.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Calling both GreaterThan and LessThan gives two separate AddCriteria calls, not one Between
    ''' criterion. Use the Range method for that.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' No guard, so each call adds the condition. The "DateTime" tag is kept to match the column's
    ''' other filters.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Follows the same rules as the Name_TX filters: whitespace-only text is skipped and accepted
    ''' text is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option codes and branch order as SetWhere_Name_TX. An empty or Nothing option gives a
    ''' plain equals, and an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing and a Nothing list throws at values.Count.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        'If we have some values then we can proceed
        If values.Count > 0 Then
            Dim DC As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            DC.colname = "Creat_BY"
            DC.op = DataQueryOps.InQuery
            DC.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Culture-dependent parse as in the Creat_DT equality. Unparsable text is ignored rather than
    ''' raising an error.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Defaults truncation to True, as the Creat_DT two-argument range does.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same rules as the Creat_DT range. A valid start with a valid end gives Between. A valid
    ''' start with any other end falls back to equality on the start. A blank or unparsable start
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim DC As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                DC.colname = "Mod_DT"
                DC.value = CDate(StartValue)
                DC.Endvalue = CDate(EndValue)
                DC.op = DataQueryOps.Between
                DC.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim DC As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                DC.colname = "Mod_DT"
                DC.value = CDate(StartValue)
                DC.op = DataQueryOps._Equals
                DC.TruncDate = TruncDateField
                DC.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' TruncDate is always True here, whereas SetWhere_Mod_DT_Equals adds the full DateTime through
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim DC As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            DC.colname = "Mod_DT"
            DC.value = CDate(value)
            DC.op = DataQueryOps._Equals
            DC.TruncDate = True
            DC.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' No validation, because the argument is already a DateTime.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Combining this with GreaterThan adds two independent criteria.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Whitespace-only text is skipped and accepted text is passed untrimmed, as for the other text
    ''' columns.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same code dispatch as SetWhere_Name_TX, including the empty or Nothing option falling into
    ''' the plain-equals branch.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing and a Nothing list throws at values.Count.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        'If we have some values then we can proceed
        If values.Count > 0 Then
            Dim DC As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            DC.colname = "Mod_BY"
            DC.op = DataQueryOps.InQuery
            DC.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' The column is filtered as free text. Nothing limits the value to particular letters, so any
    ''' non-blank string, such as "yes", is passed on unchanged.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same dispatch rules as the other text columns. An unknown code or blank value adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The list entries go in as they are, with no check of their content.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        'If we have some values then we can proceed
        If values.Count > 0 Then
            Dim DC As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            DC.colname = "Activ_YN"
            DC.op = DataQueryOps.InQuery
            DC.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Same numeric guard as the User_Object_ID equality. "0" adds nothing, non-numeric text is
    ''' skipped before any conversion, and any other number is converted with CDec.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            Me.m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero is allowed here, and the checked string rather than a Decimal is passed with the
    ''' "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The entries are not checked as numbers, even though the other Dept_ID filters tag the column
    ''' as "Decimal". An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String))
        'If we have some values then we can proceed
        If values.Count > 0 Then
            Dim DC As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            DC.colname = "Dept_ID"
            DC.op = DataQueryOps.InQuery
            DC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' No guard, so each call adds the condition.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' No guard either, so calling this together with IsNull adds both conditions.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


End Class
