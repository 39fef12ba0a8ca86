' Builds filter conditions for a query sorted by mix_match_dtl_id, using the m_DataQuery object
' inherited from BaseQueryHelper. After construction, each SetWhere_ call that accepts its input
' adds one condition, so filters combine in call order. The ID columns are treated as numbers,
' CHANGE_DT as a date and ACTIV_YN as text, each with its own input checks, while the IsNull
' filters are added without any check.
Imports GalriVik

Public Class PosMixMatchCriteriaDtlQueryHelper
    Inherits BaseQueryHelper

    Public Sub New()
        MyBase.New()
        ' The sort column is written in lower case, unlike the upper-case column names given to
        ' AddCriteria below.
        Me.OrderBy = "mix_match_dtl_id"
    End Sub

    Public Overloads Sub SetWhere_MIX_MATCH_DTL_ID_Equals(ByVal value As String)
        ' Numeric equality: the input must be non-blank, numeric and nonzero, and is then
        ' converted with CDec. For example, "7" adds MIX_MATCH_DTL_ID = 7, while "0" adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("MIX_MATCH_DTL_ID", CDec(value), DataqueryOps._Equals)
        End If
    End Sub
    Public Overloads Sub SetWhere_MIX_MATCH_DTL_ID_GreaterThan(ByVal value As String)
        ' Zero is accepted here, and the original string is passed through.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("MIX_MATCH_DTL_ID", value, DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Adds the IsNull test on every call.
    ''' </summary>
    Public Overloads Sub SetWhere_MIX_MATCH_DTL_ID_IsNull()
        m_DataQuery.AddCriteria("MIX_MATCH_DTL_ID", String.Empty, DataqueryOps.IsNull)
    End Sub
    Public Overloads Sub SetWhere_MIX_MATCH_GROUP_ID_Equals(ByVal value As String)
        ' The group ID uses the same rules: Equals ignores zero and non-numeric text.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("MIX_MATCH_GROUP_ID", CDec(value), DataqueryOps._Equals)
        End If
    End Sub
    Public Overloads Sub SetWhere_MIX_MATCH_GROUP_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("MIX_MATCH_GROUP_ID", value, DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Overloads Sub SetWhere_MIX_MATCH_GROUP_ID_IsNull()
        m_DataQuery.AddCriteria("MIX_MATCH_GROUP_ID", String.Empty, DataqueryOps.IsNull)
    End Sub
    Public Overloads Sub SetWhere_STUFF_WE_SELL_ID_Equals(ByVal value As String)
        ' STUFF_WE_SELL_ID applies the same nonzero numeric check before converting.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("STUFF_WE_SELL_ID", CDec(value), DataqueryOps._Equals)
        End If
    End Sub
    Public Overloads Sub SetWhere_STUFF_WE_SELL_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("STUFF_WE_SELL_ID", value, DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Overloads Sub SetWhere_STUFF_WE_SELL_ID_IsNull()
        m_DataQuery.AddCriteria("STUFF_WE_SELL_ID", String.Empty, DataqueryOps.IsNull)
    End Sub
    Public Overloads Sub SetWhere_CHANGE_DT_Equals(ByVal value As String)
        ' Adds an equality only when IsDate accepts the text; CDate parses it using the current
        ' culture.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("CHANGE_DT", CDate(value), DataqueryOps._Equals)
        End If
    End Sub
    Public Overloads Sub SetWhere_CHANGE_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Defaults TruncDateField to True.
        SetWhere_CHANGE_DT_Range(StartValue, EndValue, True)
    End Sub
    Public Overloads Sub SetWhere_CHANGE_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' The range depends on the start: a blank or null start adds nothing, whatever the end
        ' holds.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' When both texts parse, a Between condition is built from start to end, as given.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' The condition is filled in on the object returned by NewQueryCriteria; no
                ' AddCriteria call follows.
                Dim NewCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                NewCriteria.colname = "CHANGE_DT"
                NewCriteria.value = CDate(StartValue)
                NewCriteria.Endvalue = CDate(EndValue)
                NewCriteria.op = DataqueryOps.Between
                NewCriteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim NewCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                NewCriteria.colname = "CHANGE_DT"
                NewCriteria.value = CDate(StartValue)
                NewCriteria.op = DataqueryOps._Equals
                NewCriteria.TruncDate = TruncDateField
            End If
        End If
    End Sub
    Public Sub SetWhere_CHANGE_DT_DateTrunc(ByVal value As String)
        ' Always sets TruncDate to True, which the Equals filter above does not set.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim NewCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            NewCriteria.colname = "CHANGE_DT"
            NewCriteria.value = CDate(value)
            NewCriteria.op = DataqueryOps._Equals
            NewCriteria.TruncDate = True
        End If
    End Sub
    Public Sub SetWhere_CHANGE_DT_GreaterThan(ByVal value As DateTime)
        ' Takes a DateTime, so there is no validation and each call adds a condition.
        m_DataQuery.AddCriteria("CHANGE_DT", value, DataqueryOps.GreaterThan)
    End Sub
    Public Overloads Sub SetWhere_CHANGE_DT_IsNull()
        m_DataQuery.AddCriteria("CHANGE_DT", String.Empty, DataqueryOps.IsNull)
    End Sub
    Public Overloads Sub SetWhere_ACTIV_YN_Equals(ByVal value As String)
        ' Whitespace-only input is skipped, but the untrimmed value is what gets compared.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ACTIV_YN", value, DataqueryOps._Equals)
        End If
    End Sub
    Public Overloads Sub SetWhere_ACTIV_YN_Contains(ByVal value As String)
        ' Passes the trailing True flag, which also separates EqualsNoCase from Equals.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ACTIV_YN", value, DataqueryOps.Contains, True)
        End If
    End Sub
    Public Overloads Sub SetWhere_ACTIV_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ACTIV_YN", value, DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Overloads Sub SetWhere_ACTIV_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ACTIV_YN", value, DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Overloads Sub SetWhere_ACTIV_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ACTIV_YN", value, DataqueryOps._Equals, True)
        End If
    End Sub
    Public Overloads Sub SetWhere_ACTIV_YN(ByVal value As String, ByVal QueryOption As String)
        ' Recognizes "C", "E" or empty, "SW", "EW" and "ENC"; an empty code takes the first
        ' equality branch, and an unknown code adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("ACTIV_YN", value, DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("ACTIV_YN", value, DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("ACTIV_YN", value, DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("ACTIV_YN", value, DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("ACTIV_YN", value, DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Overloads Sub SetWhere_ACTIV_YN_IsNull()
        ' Adds the IsNull test without an input check.
        m_DataQuery.AddCriteria("ACTIV_YN", String.Empty, DataqueryOps.IsNull)
    End Sub

End Class
