Imports GalriVik

''' <summary>
''' Builds search criteria on m_DataQuery for the stock adjustment status list. Every column region
''' repeats the same set of setters with the same blank-value rule, so a change to one region's
''' rules usually belongs in all of them.
''' </summary>
Public Class RefAdjustStsQueryHelper
    Inherits BaseQueryHelper

#Region "Ref_Adjust_Sts_CD"

    ''' <summary>
    ''' Null, empty or whitespace-only values add no criterion, so callers can pass unfilled search
    ''' fields straight through. A value that passes the check is sent untrimmed, so " A " is not
    ''' the same search as "A".
    ''' </summary>
    Public Sub SetWhere_Ref_Adjust_Sts_CD_Equals(ByVal value As String)
        'Null check
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            'Create Criteria for Ref_Adjust_Sts_CD = value
            m_DataQuery.AddCriteria("Ref_Adjust_Sts_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Ref_Adjust_Sts_CD_Contains(ByVal value As String)
        'Null check
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            'Create Criteria for Ref_Adjust_Sts_CD like %value% (use contains to allow for full text index search)
            m_DataQuery.AddCriteria("Ref_Adjust_Sts_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Adjust_Sts_CD_StartsWith(ByVal value As String)
        'Null check
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            'Create Criteria for Ref_Adjust_Sts_CD like value% (use this version as it allows for full text index search)
            m_DataQuery.AddCriteria("Ref_Adjust_Sts_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Adjust_Sts_CD_EndsWith(ByVal value As String)
        'Null check
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            'Create Criteria for Ref_Adjust_Sts_CD like %value (wild card on the begining of string will have performance problems)
            m_DataQuery.AddCriteria("Ref_Adjust_Sts_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from the Equals setter only by the trailing True argument to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Ref_Adjust_Sts_CD_EqualsNoCase(ByVal value As String)
        'Null check
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ''Create Criteria for lower(Ref_Adjust_Sts_CD) = lower(value)
            m_DataQuery.AddCriteria("Ref_Adjust_Sts_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' QueryOption picks the match: "C" contains, "E" or empty exact, "SW" starts with, "EW" ends
    ''' with, "ENC" exact with the trailing True argument. Any other code adds nothing. Under VB
    ''' string rules a QueryOption of Nothing compares equal to String.Empty, so it gives an exact
    ''' match.
    ''' </summary>
    Public Sub SetWhere_Ref_Adjust_Sts_CD(ByVal value As String, ByVal QueryOption As String)
        'Null check
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                'Create Criteria for Ref_Adjust_Sts_CD like %value% 
                m_DataQuery.AddCriteria("Ref_Adjust_Sts_CD", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                'Create Criteria for Ref_Adjust_Sts_CD = value
                m_DataQuery.AddCriteria("Ref_Adjust_Sts_CD", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                'Create Criteria for Ref_Adjust_Sts_CD like value%
                m_DataQuery.AddCriteria("Ref_Adjust_Sts_CD", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then
                'Create Criteria for Ref_Adjust_Sts_CD like %value (wild card on the begining of string will have performance problems)
                m_DataQuery.AddCriteria("Ref_Adjust_Sts_CD", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                'Create Criteria for lower(Ref_Adjust_Sts_CD) = lower(value)
                m_DataQuery.AddCriteria("Ref_Adjust_Sts_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes no input and always adds a criterion, unlike the setters that skip blank values.
    ''' </summary>
    Public Sub SetWhere_Ref_Adjust_Sts_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Adjust_Sts_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Name_TX"

    ''' <summary>
    ''' Same blank-value rule as the Ref_Adjust_Sts_CD setters; whitespace-only text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        'Null check
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            'Create Criteria for Name_TX = value
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        'Null check
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            'Create Criteria for Name_TX like %value% (use contains to allow for full text index search)
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        'Null check
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            'Create Criteria for Name_TX like value% (use this version as it allows for full text index search)
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        'Null check
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            'Create Criteria for Name_TX like %value (wild card on the begining of string will have performance problems)
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        'Null check
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ''Create Criteria for lower(Name_TX) = lower(value)
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option codes as SetWhere_Ref_Adjust_Sts_CD. An unknown code adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        'Null check
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                'Create Criteria for Name_TX like %value% 
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                'Create Criteria for Name_TX = value
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                'Create Criteria for Name_TX like value%
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then
                'Create Criteria for Name_TX like %value (wild card on the begining of string will have performance problems)
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                'Create Criteria for lower(Name_TX) = lower(value)
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Creat_DT"

    ''' <summary>
    ''' A value that is blank or does not parse as a date adds no criterion rather than raising an
    ''' error.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        'Null check
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            ' IsDate and CDate both read the string using the current culture, so text that passes
            ' the check converts without error. The same text can mean a different day under
            ' another culture.
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument form always truncates the column to its date part (TruncDateField =
        ' True).
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Both ends must parse as dates to get a Between filter. If only the start parses, the filter
    ''' falls back to an equality test on the start date alone. That includes an end of Nothing,
    ''' since IsDate returns False for Nothing. A blank or missing start adds nothing, even when the
    ''' end is a valid date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        'Null check
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            'Making Sure of no syntax error
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Filled field by field so that Endvalue and TruncDate can be set on the criteria.
                Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                criteria.colname = "Creat_DT"
                criteria.value = CDate(StartValue)
                criteria.Endvalue = CDate(EndValue)
                criteria.op = DataqueryOps.Between
                criteria.TruncDate = TruncDateField
            Else
                ' Reached when the end value is blank, Nothing or not a date. The start date alone
                ' is then matched, with the same truncation flag as the range.
                If IsDate(StartValue) Then
                    Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    criteria.colname = "Creat_DT"
                    criteria.value = CDate(StartValue)
                    criteria.op = DataqueryOps._Equals
                    criteria.TruncDate = TruncDateField
                    criteria.DataType = "DateTime"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Matches on the date part only, because TruncDate is always True here. Equals instead
    ''' compares against the full value from CDate, time included.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        'Null check
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            criteria.colname = "Creat_DT"
            criteria.value = CDate(value)
            criteria.op = DataqueryOps._Equals
            criteria.TruncDate = True
            criteria.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' The operator is GreaterOrEqual, so a row stamped exactly at value is included. The parameter
    ''' is a Date rather than text, so there is no parse check and every call adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Takes no input and always adds a criterion, unlike the setters that skip blank values.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Creat_BY"

    ''' <summary>
    ''' Same blank-value rule as the other text setters; the user value is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        'Null check
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            'Create Criteria for Creat_BY = value
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        'Null check
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            'Create Criteria for Creat_BY like %value% (use contains to allow for full text index search)
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        'Null check
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            'Create Criteria for Creat_BY like value% (use this version as it allows for full text index search)
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        'Null check
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            'Create Criteria for Creat_BY like %value (wild card on the begining of string will have performance problems)
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        'Null check
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ''Create Criteria for lower(Creat_BY) = lower(value)
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option codes as SetWhere_Ref_Adjust_Sts_CD. An unknown code adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        'Null check
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                'Create Criteria for Creat_BY like %value% 
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                'Create Criteria for Creat_BY = value
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                'Create Criteria for Creat_BY like value%
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then
                'Create Criteria for Creat_BY like %value (wild card on the begining of string will have performance problems)
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                'Create Criteria for lower(Creat_BY) = lower(value)
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Mod_DT"

    ''' <summary>
    ''' A value that is blank or does not parse as a date adds no criterion. The comparison uses the
    ''' full value from CDate, time included.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        'Null check
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument form always truncates the column to its date part (TruncDateField =
        ' True).
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same rules as SetWhere_Creat_DT_Range. Both ends must parse for a Between filter; otherwise
    ''' a valid start alone gives an equality test, and a blank start adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        'Null check
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            'Making Sure of no syntax error
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Filled field by field so that Endvalue and TruncDate can be set on the criteria.
                Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                criteria.colname = "Mod_DT"
                criteria.value = CDate(StartValue)
                criteria.Endvalue = CDate(EndValue)
                criteria.op = DataqueryOps.Between
                criteria.TruncDate = TruncDateField
            Else
                ' Reached when the end value is blank, Nothing or not a date. The start date alone
                ' is then matched, with the same truncation flag as the range.
                If IsDate(StartValue) Then
                    Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    criteria.colname = "Mod_DT"
                    criteria.value = CDate(StartValue)
                    criteria.op = DataqueryOps._Equals
                    criteria.TruncDate = TruncDateField
                    criteria.DataType = "DateTime"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Matches on the date part only, because TruncDate is always True here.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        'Null check
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            criteria.colname = "Mod_DT"
            criteria.value = CDate(value)
            criteria.op = DataqueryOps._Equals
            criteria.TruncDate = True
            criteria.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' The operator is GreaterOrEqual, so a row stamped exactly at value is included. There is no
    ''' parse check, so every call adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Always adds a criterion; there is no input to skip on.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Mod_BY"

    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        'Null check
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            'Create Criteria for Mod_BY = value
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        'Null check
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            'Create Criteria for Mod_BY like %value% (use contains to allow for full text index search)
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        'Null check
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            'Create Criteria for Mod_BY like value% (use this version as it allows for full text index search)
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        'Null check
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            'Create Criteria for Mod_BY like %value (wild card on the begining of string will have performance problems)
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        'Null check
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ''Create Criteria for lower(Mod_BY) = lower(value)
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option codes as SetWhere_Ref_Adjust_Sts_CD. An unknown code adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        'Null check
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                'Create Criteria for Mod_BY like %value% 
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                'Create Criteria for Mod_BY = value
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                'Create Criteria for Mod_BY like value%
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then
                'Create Criteria for Mod_BY like %value (wild card on the begining of string will have performance problems)
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                'Create Criteria for lower(Mod_BY) = lower(value)
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Activ_YN"

    ''' <summary>
    ''' Activ_YN is handled as free text like the other string columns; the value is compared as
    ''' given, with no check on what text it holds.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        'Null check
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            'Create Criteria for Activ_YN = value
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        'Null check
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            'Create Criteria for Activ_YN like %value% (use contains to allow for full text index search)
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        'Null check
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            'Create Criteria for Activ_YN like value% (use this version as it allows for full text index search)
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        'Null check
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            'Create Criteria for Activ_YN like %value (wild card on the begining of string will have performance problems)
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        'Null check
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ''Create Criteria for lower(Activ_YN) = lower(value)
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option codes as SetWhere_Ref_Adjust_Sts_CD. An unknown code adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        'Null check
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                'Create Criteria for Activ_YN like %value% 
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                'Create Criteria for Activ_YN = value
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                'Create Criteria for Activ_YN like value%
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then
                'Create Criteria for Activ_YN like %value (wild card on the begining of string will have performance problems)
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                'Create Criteria for lower(Activ_YN) = lower(value)
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Always adds a criterion; there is no input to skip on.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

#End Region

End Class
