' Builds filter criteria for the columns Ref_Scale_CD, Name_TX, Default_Port_TX, Creat_DT, Mod_DT,
' Creat_BY, Mod_BY, Activ_YN and Description_Char_Length_NR on a query object inherited from
' BaseQueryHelper. Each public method adds at most one criterion, so a caller builds a filter by
' calling several of them in any order before the inherited query is run elsewhere. Most methods
' first check their text input and do nothing on a blank or unparsable value, so raw form fields
' can be passed straight in. Text columns get matching operators and a dispatcher keyed by a short
' option code. Date columns get range and truncated-date forms, and the numeric column gets
' equality and greater-than.
Imports System.ServiceModel
Imports System.Xml.Serialization
Imports System.IO.StringReader
Imports GalriVik

''' <summary>
''' Holds no state of its own. The list methods reach the query through MyBase.DataQuery, and all
''' the other methods use m_DataQuery, and both come from BaseQueryHelper.
''' </summary>
Public Class RefScaleQueryHelper
    Inherits BaseQueryHelper


    ''' <summary>
    ''' The guard skips Nothing, "" and whitespace-only input such as "   ". A value that passes is
    ''' sent untrimmed, so " A1 " is matched with its spaces.
    ''' </summary>
    Public Sub SetWhere_Ref_Scale_CD_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Passes no fifth argument, which is the only difference between this call and the one
            ' in SetWhere_Ref_Scale_CD_EqualsNoCase.
            m_DataQuery.AddCriteria("Ref_Scale_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Ref_Scale_CD_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Contains, StartsWith and EndsWith all pass True as the fifth AddCriteria argument.
            ' SetWhere_Ref_Scale_CD_EqualsNoCase passes it too.
            m_DataQuery.AddCriteria("Ref_Scale_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Scale_CD_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Ref_Scale_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Scale_CD_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Ref_Scale_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Identical to SetWhere_Ref_Scale_CD_Equals except for the trailing True passed to
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Ref_Scale_CD_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Ref_Scale_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Picks the operator from a code: "C" gives Contains, "E" or empty gives plain Equals, "SW"
    ''' gives StartsWith, "EW" gives EndsWith, and "ENC" gives Equals with the True flag. For
    ''' example, ("AB", "SW") adds a StartsWith criterion on "AB". Any other code falls through
    ''' every branch and adds nothing, without an error.
    ''' </summary>
    Public Sub SetWhere_Ref_Scale_CD(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Scale_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Scale_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Scale_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Scale_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Scale_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' values must not be Nothing, because Count is read before any check. An empty list adds no
    ''' criterion at all, rather than one that matches nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Scale_CD_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            ' The criterion is made by NewQueryCriteria and then filled in field by field instead
            ' of going through AddCriteria. That is how the list is attached through
            ' StaticInValues.
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            c.colname = "Ref_Scale_CD"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input, so there is no guard. String.Empty fills the value slot, because the IsNull
    ''' operator compares against no value.
    ''' </summary>
    Public Sub SetWhere_Ref_Scale_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Scale_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Scale_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Scale_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' The Name_TX methods follow the same guard-then-add pattern as the Ref_Scale_CD ones. Blank
    ''' input is ignored and non-blank input is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same as SetWhere_Name_TX_Equals apart from the True flag at the end of the call.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same option codes as SetWhere_Ref_Scale_CD. ("Smith", "C") adds Contains, ("Smith",
    ''' Nothing) adds plain Equals, and ("Smith", "X") adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Throws if values is Nothing and does nothing for an empty list. Otherwise each string in the
    ''' list becomes one of the IN values for Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            c.colname = "Name_TX"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Default_Port_TX is filtered as text ("String") here and in every method below, so port
    ''' values are compared as strings, not numbers.
    ''' </summary>
    Public Sub SetWhere_Default_Port_TX_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Default_Port_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Default_Port_TX_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Default_Port_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Default_Port_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Default_Port_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Default_Port_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Default_Port_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Default_Port_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Default_Port_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same dispatch as the other text columns, with an empty or Nothing option falling into the
    ''' case-sensitive Equals branch.
    ''' </summary>
    Public Sub SetWhere_Default_Port_TX(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Default_Port_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Default_Port_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Default_Port_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Default_Port_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Default_Port_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same list handling as the other IN_List methods: a Nothing list throws and an empty list
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Default_Port_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            c.colname = "Default_Port_TX"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Matches rows where Default_Port_TX has no value at all. That is not the same as an empty
    ''' string, which the guarded methods never accept as a filter value.
    ''' </summary>
    Public Sub SetWhere_Default_Port_TX_IsNull()
        m_DataQuery.AddCriteria("Default_Port_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Default_Port_TX_IsNotNull()
        m_DataQuery.AddCriteria("Default_Port_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' A value must be non-blank and accepted by IsDate. CDate then parses it using the current
    ''' culture, so the same text can mean different dates on machines with different regional
    ''' settings. Unparsable text is ignored silently.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The two-argument overload always asks for truncated date comparison by passing True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' The start date is required. If it is blank, nothing is added even when the end date is
    ''' valid.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' Both dates valid gives a Between criterion. If only the start is a date (end blank,
            ' Nothing or unparsable), the branch below adds an equality on the start date alone.
            ' If the start is not a date, nothing is added.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                c.colname = "Creat_DT"
                c.value = CDate(StartValue)
                c.Endvalue = CDate(EndValue)
                c.op = DataqueryOps.Between
                ' Between keeps whatever truncation the caller chose, so passing False compares
                ' the full time of day against both bounds.
                c.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                c.colname = "Creat_DT"
                c.value = CDate(StartValue)
                c.op = DataqueryOps._Equals
                c.TruncDate = TruncDateField
                c.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gives the same result as the start-only branch of SetWhere_Creat_DT_Range, except that
    ''' truncation is always on.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            c.colname = "Creat_DT"
            c.value = CDate(value)
            c.op = DataqueryOps._Equals
            c.TruncDate = True
            c.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Takes a typed Date, so there is no text check. An uninitialised Date argument is still added
    ''' as a criterion with its default value.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' The empty value is passed along with the "DateTime" type so the null test is tied to a date
    ''' column.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Mod_DT methods mirror the Creat_DT ones, with the same IsDate gate and culture-dependent
    ''' CDate parsing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Defaults TruncDateField to True, like the Creat_DT overload.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Start required. Both dates valid gives Between. A valid start with a missing or bad end
    ''' gives equality on the start. A bad start adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                c.colname = "Mod_DT"
                c.value = CDate(StartValue)
                c.Endvalue = CDate(EndValue)
                c.op = DataqueryOps.Between
                c.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                c.colname = "Mod_DT"
                c.value = CDate(StartValue)
                c.op = DataqueryOps._Equals
                c.TruncDate = TruncDateField
                c.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Always truncates, whatever the Range overloads would choose.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            c.colname = "Mod_DT"
            c.value = CDate(value)
            c.op = DataqueryOps._Equals
            c.TruncDate = True
            c.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' No validation: the Date argument goes to the query as given.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Uses the LessThan operator. A caller who wants an open interval between two dates can
    ''' combine this with SetWhere_Mod_DT_GreaterThan instead of using Between.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Creat_BY is filtered like the other text columns: whitespace-only input is skipped and other
    ''' input is kept exactly as given.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatch by code. An unknown code is ignored silently, so a typo such as "sw" in lower case
    ''' adds no filter instead of raising an error.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list and does nothing when it is empty.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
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
    ''' Mod_BY uses the same guard and operators as Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option codes as the other dispatchers, with empty or Nothing meaning plain Equals.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The IN criterion is built with NewQueryCriteria and field assignment, like every list method
    ''' in this class.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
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
    ''' Activ_YN is treated as free text, so any non-blank string is accepted here. Nothing limits
    ''' the value to a particular set of codes.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same dispatch as the other text columns. ("Y", "E") adds plain Equals and ("Y", "ENC") adds
    ''' Equals with the True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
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
    ''' Accepts only numeric text that is not zero. "5" adds an Equals on 5 as a Decimal, while "0"
    ''' and "abc" add nothing, so this method cannot filter for a length of zero.
    ''' </summary>
    Public Sub SetWhere_Description_Char_Length_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The text is converted with CDec before it is added, so the criterion carries a
            ' Decimal value and not the original string.
            m_DataQuery.AddCriteria("Description_Char_Length_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals method, zero is allowed here, so "0" adds a criterion of "greater than 0".
    ''' </summary>
    Public Sub SetWhere_Description_Char_Length_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' The value is passed as the original string, not converted with CDec, together with
            ' the "Decimal" type name.
            m_DataQuery.AddCriteria("Description_Char_Length_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The IN values stay as strings even though the column's other methods use the "Decimal" type.
    ''' A Nothing list throws and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Description_Char_Length_NR_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            c.colname = "Description_Char_Length_NR"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' No input. The "Decimal" type goes with the null test for this column.
    ''' </summary>
    Public Sub SetWhere_Description_Char_Length_NR_IsNull()
        m_DataQuery.AddCriteria("Description_Char_Length_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Description_Char_Length_NR_IsNotNull()
        m_DataQuery.AddCriteria("Description_Char_Length_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

End Class
