' Builds search filters for a table with the columns Terms_ID, Name_TX, Creat_DT, Creat_BY,
' Mod_DT, Mod_BY, Activ_YN, Accounting_Link_ID, Term_Days_NR and Default_YN, by turning loosely
' typed caller input into criteria on the query object inherited from BaseQueryHelper. Each column
' gets its own region of setters, and each setter does one of two things: it calls
' m_DataQuery.AddCriteria with a column name, a value, a type string and a DataqueryOps operator,
' or it fills in the fields of an object returned by NewQueryCriteria. Most text-taking setters
' check their input first and silently add nothing when it is blank, not numeric or not a date, so
' unfilled inputs can be passed straight in. Callers combine filters by calling several setters on
' one instance. The class keeps no state of its own beyond the OrderBy value set in the
' constructor.
Imports GalriVik

''' <summary>
''' Setters reach the query through m_DataQuery, except the IN-list setters, which go through the
''' DataQuery property; both members come from the base class.
''' </summary>
Public Class RefTermQueryHelper
    Inherits GalriVik.BaseQueryHelper

    Sub New()
        MyBase.New()
        ' Runs after MyBase.New, so this ordering replaces whatever OrderBy the base constructor
        ' set; results sort by Name_TX unless a caller changes OrderBy afterwards.
        Me.OrderBy = "Name_TX"
    End Sub


    '**** Query script generator - Where clauses for each column 
#Region "Get Where clauses - Terms_ID"

    ''' <summary>
    ''' Adds an equality filter only for non-blank numeric text that is not zero, so "0", "0.00" or
    ''' " " add nothing, while "-3" or "12" pass.
    ''' </summary>
    Public Sub SetWhere_Terms_ID_Equals(value As String)
        ' The Trim is used only for the blank test; CDbl does the zero test, and the untrimmed
        ' text is what gets converted below.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The value is converted with CDec, so "12" arrives as the Decimal 12 rather than as
            ' text, matching the "Decimal" type string.
            m_DataQuery.AddCriteria("Terms_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        Else
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals setter, zero is accepted here, so "0" adds Terms_ID &gt; 0, and the raw
    ''' string is passed unconverted with the "Decimal" type string.
    ''' </summary>
    Public Sub SetWhere_Terms_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Terms_ID", value, "Decimal", DataqueryOps.GreaterThan)
        Else
        End If
    End Sub

    ''' <summary>
    ''' A null list throws at values.Count; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Terms_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "Terms_ID"
            criteria.op = DataqueryOps.InQuery
            ' Only the column, operator and value list are set on the new criteria object; no
            ' DataType is assigned here.
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' String.Empty stands in as the value because IsNull compares against nothing; the "Decimal"
    ''' type string is still passed.
    ''' </summary>
    Public Sub SetWhere_Terms_ID_IsNull()
        m_DataQuery.AddCriteria("Terms_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Terms_ID_IsNotNull()
        m_DataQuery.AddCriteria("Terms_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Get Where clauses - Name_TX"

    ''' <summary>
    ''' Exact-match filter with no fifth argument; the case-insensitive variant below differs only
    ''' by passing True there.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(value As String)
        ' A value of spaces only is ignored, but a value such as " abc " passes the test and is
        ' sent with its spaces intact.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        Else
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the fifth AddCriteria
    ''' argument; only the plain Equals setter omits it.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        Else
        End If
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.startswith, True)
        Else
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        Else
        End If
    End Sub

    ''' <summary>
    ''' Same operator as SetWhere_Name_TX_Equals; the trailing True is the only difference between
    ''' the two calls.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        Else
        End If
    End Sub

    ''' <summary>
    ''' Picks the match style from a short option code: "C", "E", "SW", "EW" or "ENC". Any other
    ''' code, including lowercase "c", adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' VB string equality treats Nothing as an empty string, so a Nothing QueryOption takes
            ' the exact-match branch below. An empty option is also caught there first, so it
            ' yields the call without the True flag.
            If QueryOption = "C" Then
                'Contains
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                'Exact Match
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                'Starts with
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                'Ends with
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                'Exact Match no case
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same behaviour as the Terms_ID list setter: a null list throws, an empty list is skipped,
    ''' and the strings go in as given without any type string.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "Name_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Matches rows whose Name_TX is null; String.Empty is only a placeholder value for the call.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Get Where clauses - Creat_DT"

    ''' <summary>
    ''' Adds an exact date-time match only when IsDate accepts the text. CDate then parses it with
    ''' the current culture, so the same text can give different dates on differently configured
    ''' machines.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(value As String)
        ' Blank or unparseable text such as "abc" adds nothing rather than raising a conversion
        ' error.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        Else
        End If
    End Sub

    ''' <summary>
    ''' Convenience overload that always asks for date truncation by passing True to the
    ''' three-argument version.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' A blank or null StartValue adds nothing even when EndValue is a valid date; the filter is
    ''' keyed on the start.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' Both dates valid produces one Between criterion carrying start in value and end in
            ' Endvalue. The two are not swapped, so a start later than the end is passed through
            ' as given.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                'Both Start date and end date are valid dates, do date range query
                Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                criteria.colname = "Creat_DT"
                criteria.value = CDate(StartValue)
                criteria.Endvalue = CDate(EndValue)
                criteria.op = DataqueryOps.Between
                criteria.TruncDate = TruncDateField
            Else
                ' A valid start with a blank or invalid end falls back to a single-day equality on
                ' the start date. A start that is not itself a date adds nothing at all.
                If IsDate(StartValue) Then
                    'Start date is valid, end date is not
                    Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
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
    ''' Always truncates, unlike SetWhere_Creat_DT_Equals, which sends the full date-time through
    ''' AddCriteria without touching TruncDate.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            criteria.colname = "Creat_DT"
            criteria.value = CDate(value)
            criteria.op = DataqueryOps._Equals
            ' Forces TruncDate on, regardless of any flag, for this equality criterion.
            criteria.TruncDate = True
            criteria.DataType = "DateTime"
        Else
        End If
    End Sub

    ''' <summary>
    ''' Takes a DateTime, so there is no parsing or blank check; a caller passing Nothing gets
    ''' DateTime.MinValue as the bound.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Same as GreaterThan but with LessThan; pairing the two gives an open-ended range without the
    ''' Between operator or truncation.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Matches rows with no Creat_DT; String.Empty is passed as the placeholder value with the
    ''' "DateTime" type string.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Get Where clauses - Creat_BY"

    ''' <summary>
    ''' Plain case-sensitive-flagless equality on Creat_BY; a blank value adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        Else
        End If
    End Sub

    ''' <summary>
    ''' Substring filter on Creat_BY, passing True as the fifth AddCriteria argument like the other
    ''' partial-match setters.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        Else
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.startswith, True)
        Else
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        Else
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Creat_BY_Equals only by the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        Else
        End If
    End Sub

    ''' <summary>
    ''' Same option-code dispatch as SetWhere_Name_TX: "C", "E", "SW", "EW" or "ENC". A Nothing or
    ''' empty option gives the exact match without the True flag, and unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                'Contains
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                'Exact Match
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                'Starts with
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                'Ends with
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                'Exact Match no case
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A null list throws at Count; an empty list is skipped; no DataType is set on the criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "Creat_BY"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Creat_BY using the "String" type string.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Get Where clauses - Mod_DT"

    ''' <summary>
    ''' Exact date-time match on Mod_DT after IsDate succeeds; CDate parses with the current
    ''' culture, and text that is not a date adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        Else
        End If
    End Sub

    ''' <summary>
    ''' Defaults truncation to True by delegating to the three-argument overload.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Mirrors SetWhere_Creat_DT_Range for Mod_DT: both dates valid gives Between, a valid start
    ''' only gives equality, and a blank or invalid start gives nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        ' The end date alone never creates a filter, because everything is nested under this start
        ' check.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                'Both Start date and end date are valid dates, do date range query
                Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                criteria.colname = "Mod_DT"
                criteria.value = CDate(StartValue)
                criteria.Endvalue = CDate(EndValue)
                criteria.op = DataqueryOps.Between
                criteria.TruncDate = TruncDateField
            Else
                ' Reached when EndValue is blank, Nothing (IsDate returns False) or unparseable;
                ' the start date alone becomes an equality filter.
                If IsDate(StartValue) Then
                    'Start date is valid, end date is not
                    Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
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
    ''' Equality on Mod_DT with TruncDate forced True, unlike SetWhere_Mod_DT_Equals, which leaves
    ''' TruncDate untouched.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            criteria.colname = "Mod_DT"
            criteria.value = CDate(value)
            criteria.op = DataqueryOps._Equals
            criteria.TruncDate = True
            criteria.DataType = "DateTime"
        Else
        End If
    End Sub

    ''' <summary>
    ''' No validation: the DateTime goes straight to AddCriteria, with DateTime.MinValue if Nothing
    ''' was passed.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Upper bound counterpart of SetWhere_Mod_DT_GreaterThan, using the same unvalidated DateTime.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Placeholder String.Empty value with the "DateTime" type for a null test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Get Where clauses - Mod_BY"

    ''' <summary>
    ''' Exact match on Mod_BY without the fifth argument; whitespace-only input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        Else
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Mod_BY with the True flag; the untrimmed value is sent.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        Else
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.startswith, True)
        Else
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        Else
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        Else
        End If
    End Sub

    ''' <summary>
    ''' Option codes behave as in SetWhere_Name_TX. Because the "E" branch also catches an empty or
    ''' Nothing option, the "ENC" branch is only reached with the literal "ENC".
    ''' </summary>
    Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                'Contains
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                'Exact Match
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                'Starts with
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                'Ends with
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                'Exact Match no case
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an InQuery criterion only for a non-empty list; a null list throws at Count.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "Mod_BY"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Mod_BY; the value argument is a placeholder.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Get Where clauses - Activ_YN"

    ''' <summary>
    ''' Activ_YN is filtered as text, so "Y" and "y" are different values here; use the NoCase
    ''' setter to pass the True flag instead.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        Else
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Activ_YN; the partial-match setters accept any non-blank text, not just
    ''' single letters.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        Else
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.startswith, True)
        Else
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        Else
        End If
    End Sub

    ''' <summary>
    ''' Same operator as SetWhere_Activ_YN_Equals, plus the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        Else
        End If
    End Sub

    ''' <summary>
    ''' Dispatch by option code as in the other string columns; a Nothing, empty or "E" option gives
    ''' the flagless exact match.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                'Contains
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                'Exact Match
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                'Starts with
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                'Ends with
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                'Exact Match no case
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Passes the caller's list of strings for an InQuery filter on Activ_YN; empty lists are
    ''' skipped.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "Activ_YN"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Activ_YN with the "String" type string.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Get Where clauses - Accounting_Link_ID"

    ''' <summary>
    ''' Accounting_Link_ID is filtered with the "String" type string, so numeric-looking text is not
    ''' converted.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals)
        Else
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Accounting_Link_ID with the True flag.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.Contains, True)
        Else
        End If
    End Sub

    Public Sub SetWhere_Accounting_Link_ID_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.startswith, True)
        Else
        End If
    End Sub

    Public Sub SetWhere_Accounting_Link_ID_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.EndsWith, True)
        Else
        End If
    End Sub

    ''' <summary>
    ''' Equality with the trailing True flag; otherwise identical to
    ''' SetWhere_Accounting_Link_ID_Equals.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals, True)
        Else
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatch for Accounting_Link_ID; unknown codes such as "X" leave the query
    ''' unchanged.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                'Contains
                m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                'Exact Match
                m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                'Starts with
                m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                'Ends with
                m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                'Exact Match no case
                m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' InQuery filter from the caller's list; no type string is set, and a null list throws at
    ''' Count.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "Accounting_Link_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test; String.Empty is only the placeholder value.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_IsNull()
        m_DataQuery.AddCriteria("Accounting_Link_ID", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Accounting_Link_ID_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_Link_ID", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Get Where clauses - Term_Days_NR"

    ''' <summary>
    ''' Same numeric rules as the Terms_ID equality setter, so a filter for exactly zero days cannot
    ''' be made here; "0" or "0.0" add nothing.
    ''' </summary>
    Public Sub SetWhere_Term_Days_NR_Equals(value As String)
        ' IsNumeric must pass before CDbl runs, so text such as "abc" is rejected instead of
        ' raising a conversion error.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Term_Days_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        Else
        End If
    End Sub

    ''' <summary>
    ''' Accepts zero and negative numbers; "0" adds Term_Days_NR &gt; 0, and the original string is
    ''' passed rather than a converted Decimal.
    ''' </summary>
    Public Sub SetWhere_Term_Days_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Term_Days_NR", value, "Decimal", DataqueryOps.GreaterThan)
        Else
        End If
    End Sub

    ''' <summary>
    ''' Values are strings even though the column is filtered as "Decimal" elsewhere; no type string
    ''' is attached to this criterion.
    ''' </summary>
    Public Sub SetWhere_Term_Days_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "Term_Days_NR"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Term_Days_NR with the "Decimal" type string.
    ''' </summary>
    Public Sub SetWhere_Term_Days_NR_IsNull()
        m_DataQuery.AddCriteria("Term_Days_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Term_Days_NR_IsNotNull()
        m_DataQuery.AddCriteria("Term_Days_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Get Where clauses - Default_YN"

    ''' <summary>
    ''' Exact text match on Default_YN with no fifth argument; a blank value adds nothing.
    ''' </summary>
    Public Sub SetWhere_Default_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps._Equals)
        Else
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Default_YN, passing True as the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Default_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.Contains, True)
        Else
        End If
    End Sub

    Public Sub SetWhere_Default_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.startswith, True)
        Else
        End If
    End Sub

    Public Sub SetWhere_Default_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.EndsWith, True)
        Else
        End If
    End Sub

    ''' <summary>
    ''' Adds the True flag to an otherwise plain equality on Default_YN.
    ''' </summary>
    Public Sub SetWhere_Default_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps._Equals, True)
        Else
        End If
    End Sub

    ''' <summary>
    ''' Same option-code handling as the other string columns; a Nothing or empty option gives the
    ''' flagless exact match.
    ''' </summary>
    Public Sub SetWhere_Default_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                'Contains
                m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                'Exact Match
                m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                'Starts with
                m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                'Ends with
                m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                'Exact Match no case
                m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an InQuery criterion for a non-empty list of Default_YN values; a null list throws at
    ''' Count.
    ''' </summary>
    Public Sub SetWhere_Default_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria.colname = "Default_YN"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Default_YN; the String.Empty value is a placeholder.
    ''' </summary>
    Public Sub SetWhere_Default_YN_IsNull()
        m_DataQuery.AddCriteria("Default_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Default_YN_IsNotNull()
        m_DataQuery.AddCriteria("Default_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

End Class
