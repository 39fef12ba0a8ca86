' Builds filter criteria for a query over register balance summary rows: one column per region
' (IDs, store, dates, status code and audit fields), with each method adding one criterion to the
' m_DataQuery object inherited from BaseQueryHelper. Most methods take raw text, check it, and on
' blank or unparseable input return without adding anything, so callers can forward form fields
' unchecked. Every call that passes its checks appends to the same m_DataQuery, and nothing here
' removes or replaces a criterion, so calling two methods for one column adds both. Date ranges
' and truncated-date matches fill in the object returned by NewQueryCriteria instead of calling
' AddCriteria, because that is where the TruncDate setting lives.
Imports GalriVik
''' <summary>
''' Holds no state of its own; each method only picks the column name, the data type tag ("Decimal",
''' "DateTime" or "String") and the operator for the shared m_DataQuery.
''' </summary>
Public Class RegBalSummaryQueryHelper
    Inherits BaseQueryHelper


#Region "Reg_Bal_Summary_ID"
    Public Sub SetWhere_Reg_Bal_Summary_ID_Equals(ByVal value As String)
        ' Zero counts as "no filter": "12" adds Reg_Bal_Summary_ID = 12 as a Decimal, while "0",
        ' "0.0", "abc" or "   " add nothing. Negative numbers such as "-5" pass the check.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Reg_Bal_Summary_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Reg_Bal_Summary_ID_GreaterThan(ByVal value As String)
        ' Unlike the Equals method there is no zero check, so "0" adds a "greater than 0"
        ' criterion, and the text is passed on as given rather than converted with CDec.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Bal_Summary_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Reg_Bal_Summary_ID_IsNull()
        ' Needs no input, so the criterion is always added.
        m_DataQuery.AddCriteria("Reg_Bal_Summary_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Store_ID"
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        ' Same rule as the ID column: non-numeric, blank or zero input leaves the query unchanged.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Trans_DT"
    Public Sub SetWhere_Trans_DT_Equals(ByVal value As String)
        ' Compares the full date and time as parsed by CDate, so a value with no time part matches
        ' only rows at exactly midnight; SetWhere_Trans_DT_DateTrunc sets the truncation flag
        ' instead.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Trans_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Defaults to truncating, so a range between two date strings covers whole days unless the
        ' three-argument overload is called with False.
        SetWhere_Trans_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Picks Between when both ends parse as dates; if only the start parses, it falls back to an
    ''' equality match on the start date. If the start parses and the end is blank or invalid, one
    ''' day is matched, not an open range.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A blank or missing start adds nothing, even when EndValue holds a valid date.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' IsDate returns False for Nothing, so a missing EndValue fails this test and goes to
            ' the ElseIf branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Trans_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Trans_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality with TruncDate forced on, for matching a calendar day rather than an exact
    ''' timestamp.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Trans_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Takes a Date, so nothing is checked; passing Nothing gives Date's default value, which is
    ''' still added.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Trans_DT_IsNull()
        m_DataQuery.AddCriteria("Trans_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Ref_Reg_Bal_Sts_CD"
    Public Sub SetWhere_Ref_Reg_Bal_Sts_CD_Equals(ByVal value As String)
        ' Whitespace-only text is rejected, but accepted text is passed untrimmed, so " OPEN " is
        ' compared with its spaces.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Reg_Bal_Sts_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Ref_Reg_Bal_Sts_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The trailing True here, and in the StartsWith, EndsWith and EqualsNoCase methods, is
            ' the only argument not shared with the plain Equals call.
            m_DataQuery.AddCriteria("Ref_Reg_Bal_Sts_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Reg_Bal_Sts_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Reg_Bal_Sts_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Reg_Bal_Sts_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Reg_Bal_Sts_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Reg_Bal_Sts_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Differs from SetWhere_Ref_Reg_Bal_Sts_CD_Equals only by the trailing True flag.
            m_DataQuery.AddCriteria("Ref_Reg_Bal_Sts_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Maps an option code to an operator: "C" adds Contains, "E" or an empty option adds the plain
    ''' Equals, "SW" adds StartsWith, "EW" adds EndsWith, and "ENC" adds Equals with the True flag.
    ''' Under VB string comparison a Nothing option equals String.Empty, so it also takes the "E"
    ''' branch. Any other code, such as "X", adds nothing. Comparison is case-sensitive, so "c" also
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Reg_Bal_Sts_CD(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Reg_Bal_Sts_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Reg_Bal_Sts_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Reg_Bal_Sts_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Reg_Bal_Sts_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Reg_Bal_Sts_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Ref_Reg_Bal_Sts_CD_IsNull()
        ' Always added; no input to check.
        m_DataQuery.AddCriteria("Ref_Reg_Bal_Sts_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Completed_BY"
    Public Sub SetWhere_Completed_BY_Equals(ByVal value As String)
        ' Numeric column with the same zero-means-no-filter rule as the ID column; "0" adds
        ' nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Completed_BY", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Completed_BY_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' No zero check here, and the raw text is passed on rather than a converted Decimal.
            m_DataQuery.AddCriteria("Completed_BY", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Completed_BY_IsNull()
        ' Always added.
        m_DataQuery.AddCriteria("Completed_BY", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Creat_DT"
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' Exact date and time match; a bare date matches only midnight values.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Truncation defaults to True, as for the Trans_DT range.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same branching as the Trans_DT range: both dates valid gives Between, only the start valid
    ''' gives equality on the start, and a blank start gives nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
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
    ''' Matches a whole calendar day by forcing TruncDate on.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' No validation, because the parameter is already a Date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNull()
        ' Always added.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Creat_BY"
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        ' Accepted text keeps any surrounding spaces, because only the check uses Trim.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Passes the same trailing True flag as the other pattern-match methods.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Plain equality plus the trailing True flag.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option codes as the status code dispatcher: "C", "E" or empty or Nothing, "SW", "EW"
    ''' and "ENC". Unrecognised codes add no criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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

    Public Sub SetWhere_Creat_BY_IsNull()
        ' Always added.
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Mod_DT"
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        ' Exact timestamp match, without truncation.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Delegates with truncation on.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Both dates valid gives Between with the chosen truncation, only the start valid gives
    ''' equality on the start, and a blank start gives nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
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
    ''' Whole-day match, with TruncDate always True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds the Date unchecked, including Date's default value.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNull()
        ' Always added.
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Mod_BY"
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        ' Blank input is skipped, but non-blank text is passed through untrimmed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Uses the same trailing True flag as the other Mod_BY pattern methods.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Plain equality plus the trailing True flag.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' "C" gives Contains, "E" or empty or Nothing gives the plain Equals, "SW" gives StartsWith,
    ''' "EW" gives EndsWith, and "ENC" gives flagged Equals. Any other code leaves the query
    ''' unchanged.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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

    Public Sub SetWhere_Mod_BY_IsNull()
        ' Always added, whatever state the query is in.
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

#End Region


End Class
