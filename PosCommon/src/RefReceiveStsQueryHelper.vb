''' <summary>
''' Builds filter criteria for a query over the columns Ref_Receive_Sts_CD, Name_TX, Creat_DT,
''' Creat_BY, Mod_DT, Mod_BY and Activ_YN by adding entries to m_DataQuery, the query object
''' inherited from GalriVik.BaseQueryHelper. Each SetWhere_ method targets one column and either
''' calls AddCriteria or fills in a criterion obtained from NewQueryCriteria. Each call adds at most
''' one criterion, and calls accumulate on the shared m_DataQuery, so calling the same method twice
''' adds two criteria; nothing here removes or replaces an earlier one. Text or date input that is
''' Nothing, blank or unparseable is skipped silently instead of raising an error.
''' </summary>
Public Class RefReceiveStsQueryHelper
    Inherits GalriVik.BaseQueryHelper
    Public Sub SetWhere_Ref_Receive_Sts_CD_Equals(ByVal value As String)
        ' A Nothing or whitespace-only value adds no criterion, so a blank search input leaves the
        ' column unfiltered. The test trims, but the untrimmed value is what gets stored, so " AB
        ' " is compared with its spaces.
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            ' Uses the three-argument AddCriteria overload with no type name and no trailing flag,
            ' unlike every other text variant in this class.
            m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Ref_Receive_Sts_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            ' Passes the "String" type and a trailing True flag; StartsWith, EndsWith and
            ' EqualsNoCase pass the same pair, and only the operator differs among them.
            m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub


    Public Sub SetWhere_Ref_Receive_Sts_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub


    Public Sub SetWhere_Ref_Receive_Sts_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub


    Public Sub SetWhere_Ref_Receive_Sts_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            ' Differs from SetWhere_Ref_Receive_Sts_CD_Equals only by the explicit "String" type
            ' and the True flag; the operator is the same _Equals.
            m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Picks the operator from a code: "C" Contains, "E" or empty Equals, "SW" StartsWith, "EW"
    ''' EndsWith, "ENC" Equals with the True flag. Any other code, such as "X", adds nothing even
    ''' when value is filled.
    ''' </summary>
    Public Sub SetWhere_Ref_Receive_Sts_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                ' Passes "String" explicitly but omits the trailing True, so it matches neither
                ' the three-argument Equals call nor the EqualsNoCase call exactly.
                m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    Public Sub SetWhere_Ref_Receive_Sts_CD_IsNull()
        ' Takes no input, so it always adds exactly one criterion; String.Empty only fills the
        ' value position.
        m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Name_TX follows the same guard and operator pattern as the Ref_Receive_Sts_CD methods above.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Name_TX", value, DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub


    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub


    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub


    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Same option codes as SetWhere_Ref_Receive_Sts_CD: ("Smi", "SW") adds a StartsWith criterion,
    ''' while ("Smi", "sw") or ("Smi", "X") fall through every branch and add none.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' IsDate gates the call so CDate cannot throw here; both parse using the current culture,
        ' so the same string can be accepted or read differently under other regional settings.
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then
            ' The criterion holds a converted Date typed "DateTime" and sets no truncation, so how
            ' time-of-day parts compare is left to m_DataQuery.
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument overload always forwards TruncDateField as True.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub


    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue gets the null and blank check; EndValue is tested only through IsDate,
        ' which returns False for Nothing or blank text and so routes the call to the single-date
        ' branch.
        If StartValue IsNot Nothing AndAlso Not (String.IsNullOrEmpty(StartValue.Trim)) Then
            ' For example, a valid start with EndValue "abc" produces an Equals criterion on the
            ' start alone, and a StartValue of "abc" matches neither branch and adds nothing.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' The object from NewQueryCriteria is configured in place and never passed to
                ' AddCriteria, so the fields set below define this criterion.
                Dim dqc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                dqc.colname = "Creat_DT"
                dqc.value = CDate(StartValue)
                dqc.Endvalue = CDate(EndValue)
                ' Start and end are stored in the order given; nothing here swaps a start that
                ' falls after the end.
                dqc.op = GalriVik.DataqueryOps.Between
                dqc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim dqc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                dqc.colname = "Creat_DT"
                dqc.value = CDate(StartValue)
                dqc.op = GalriVik.DataqueryOps._Equals
                dqc.TruncDate = TruncDateField
                dqc.DataType = "DateTime"
            End If
        End If

    End Sub

    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        ' Gives the same result as SetWhere_Creat_DT_Range with a missing end and TruncDateField
        ' True, without the range overload's branching.
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then
            Dim dqc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            dqc.colname = "Creat_DT"
            dqc.value = CDate(value)
            dqc.op = GalriVik.DataqueryOps._Equals
            dqc.TruncDate = True
            dqc.DataType = "DateTime"
        End If
    End Sub

    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        ' Takes an already-typed Date, so there is no parsing or guard and one criterion is always
        ' added; the operator is strictly greater, excluding the given instant.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNull()
        ' Same placeholder String.Empty value as the text IsNull methods, but typed "DateTime" to
        ' match the column.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Creat_BY repeats the text pattern; a blank value adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Creat_BY", value, DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub


    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub


    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub


    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Same dispatch as SetWhere_Ref_Receive_Sts_CD, including the fallthrough for unknown codes.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        ' Mod_DT methods mirror the Creat_DT ones exactly, including the culture-dependent IsDate
        ' and CDate parsing.
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Forwards TruncDateField as True, as the Creat_DT overload does.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub


    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' EndValue reaches IsDate without a null check, which is harmless because IsDate returns
        ' False for Nothing.
        If StartValue IsNot Nothing AndAlso Not (String.IsNullOrEmpty(StartValue.Trim)) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim dqc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                dqc.colname = "Mod_DT"
                dqc.value = CDate(StartValue)
                dqc.Endvalue = CDate(EndValue)
                ' Between criterion over the parsed start and end; DataType is not set in this
                ' branch.
                dqc.op = GalriVik.DataqueryOps.Between
                dqc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim dqc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                dqc.colname = "Mod_DT"
                dqc.value = CDate(StartValue)
                dqc.op = GalriVik.DataqueryOps._Equals
                dqc.TruncDate = TruncDateField
                dqc.DataType = "DateTime"
            End If
        End If

    End Sub


    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        ' Equality on the date with truncation always on, equivalent to a range call whose end is
        ' missing.
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then
            Dim dqc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            dqc.colname = "Mod_DT"
            dqc.value = CDate(value)
            dqc.op = GalriVik.DataqueryOps._Equals
            dqc.TruncDate = True
            dqc.DataType = "DateTime"
        End If
    End Sub


    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        ' No validation, so a default Date value still adds a GreaterThan criterion.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub


    Public Sub SetWhere_Mod_DT_IsNull()
        ' Always adds one criterion regardless of prior calls.
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Mod_BY repeats the text pattern used for Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Mod_BY", value, DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub


    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub


    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub


    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Codes outside "C", "E", "SW", "EW", "ENC" and empty add nothing for Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            ' Activ_YN is stored as text, and this uses the untyped three-argument overload like
            ' the other Equals methods.
            m_DataQuery.AddCriteria("Activ_YN", value, DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            ' Contains, StartsWith and EndsWith run against Activ_YN the same way as against
            ' longer text columns; nothing narrows the accepted values.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub


    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub


    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option codes and Nothing handling as the other dispatchers; an empty or Nothing
    ''' QueryOption gives plain Equals.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    Public Sub SetWhere_Activ_YN_IsNull()
        ' Unconditional, so combining it with a value filter on Activ_YN adds both criteria to
        ' m_DataQuery.
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
End Class
