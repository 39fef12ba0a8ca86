' Builds filter conditions for a query over the columns named in each method, using the
' m_DataQuery object inherited from BaseQueryHelper. A caller creates the helper, which sets the
' default sort column, and then calls any number of SetWhere_ methods. Each method that accepts
' its input adds one condition to m_DataQuery, so conditions build up in call order, and calling
' the same method twice adds two conditions. Text filters skip null or blank input, numeric and
' date filters also skip input that does not parse, and the IsNull filters are added without any
' input check.
Imports GalriVik
Public Class PosKeyMapQueryHelper
    Inherits BaseQueryHelper

    Public Sub New()
        MyBase.New()
        ' Sets the default sort column for results; OrderBy is assignable, so a caller can replace
        ' it after construction.
        Me.OrderBy = "KEY_ID"
    End Sub

    ''' <summary>
    ''' Blank guard: a value that is null, empty or only whitespace adds no ACTION condition. The
    ''' check trims the value, but the untrimmed value is what gets passed on, so " A1 " is compared
    ''' with its spaces.
    ''' </summary>
    Public Overloads Sub SetWhere_ACTION_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ACTION", value, DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains, StartsWith and EndsWith all pass the trailing True flag. That flag is also the
    ''' only thing separating EqualsNoCase from the plain Equals filter.
    ''' </summary>
    Public Overloads Sub SetWhere_ACTION_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ACTION", value, DataqueryOps.Contains, True)
        End If
    End Sub
    Public Overloads Sub SetWhere_ACTION_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ACTION", value, DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Overloads Sub SetWhere_ACTION_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ACTION", value, DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Overloads Sub SetWhere_ACTION_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ACTION", value, DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Chooses the operation from a short option code: "C" is contains, "E" or empty is plain
    ''' equals, "SW" is starts with, "EW" is ends with, and "ENC" is equals with the True flag. An
    ''' empty code is taken by the "E" branch because it is tested first, and a Nothing code
    ''' compares equal to String.Empty in VB. An unknown code such as "X" adds nothing.
    ''' </summary>
    Public Overloads Sub SetWhere_ACTION(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("ACTION", value, DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("ACTION", value, DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("ACTION", value, DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("ACTION", value, DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("ACTION", value, DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds an IsNull test on ACTION with no input at all. The empty string only fills the value
    ''' argument of AddCriteria.
    ''' </summary>
    Public Overloads Sub SetWhere_ACTION_IsNull()
        m_DataQuery.AddCriteria("ACTION", String.Empty, DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The SCANCODE filters follow the ACTION pattern exactly, with the same blank guard and flags;
    ''' only the column name differs.
    ''' </summary>
    Public Overloads Sub SetWhere_SCANCODE_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SCANCODE", value, DataqueryOps._Equals)
        End If
    End Sub
    Public Overloads Sub SetWhere_SCANCODE_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SCANCODE", value, DataqueryOps.Contains, True)
        End If
    End Sub
    Public Overloads Sub SetWhere_SCANCODE_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SCANCODE", value, DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Overloads Sub SetWhere_SCANCODE_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SCANCODE", value, DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Overloads Sub SetWhere_SCANCODE_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SCANCODE", value, DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same option codes and fall-through as the ACTION dispatcher, so an unknown code
    ''' adds no SCANCODE condition.
    ''' </summary>
    Public Overloads Sub SetWhere_SCANCODE(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("SCANCODE", value, DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("SCANCODE", value, DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("SCANCODE", value, DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("SCANCODE", value, DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("SCANCODE", value, DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Overloads Sub SetWhere_SCANCODE_IsNull()
        m_DataQuery.AddCriteria("SCANCODE", String.Empty, DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' FLAG is filtered as text with the same blank guard as ACTION, so a value such as " Y" is
    ''' compared as given.
    ''' </summary>
    Public Overloads Sub SetWhere_FLAG_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("FLAG", value, DataqueryOps._Equals)
        End If
    End Sub
    Public Overloads Sub SetWhere_FLAG_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("FLAG", value, DataqueryOps.Contains, True)
        End If
    End Sub
    Public Overloads Sub SetWhere_FLAG_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("FLAG", value, DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Overloads Sub SetWhere_FLAG_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("FLAG", value, DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Overloads Sub SetWhere_FLAG_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("FLAG", value, DataqueryOps._Equals, True)
        End If
    End Sub
    Public Overloads Sub SetWhere_FLAG(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("FLAG", value, DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("FLAG", value, DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("FLAG", value, DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("FLAG", value, DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("FLAG", value, DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Overloads Sub SetWhere_FLAG_IsNull()
        m_DataQuery.AddCriteria("FLAG", String.Empty, DataqueryOps.IsNull)
    End Sub
    Public Overloads Sub SetWhere_SECURITYID_Equals(ByVal value As String)
        ' Numeric equality: the input must be non-blank, pass IsNumeric and be nonzero before it
        ' is converted with CDec. For example, "42" adds SECURITYID = 42, while "0" or "abc" adds
        ' nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("SECURITYID", CDec(value), DataqueryOps._Equals)
        End If
    End Sub
    Public Overloads Sub SetWhere_SECURITYID_GreaterThan(ByVal value As String)
        ' Unlike Equals, zero is accepted here, so "0" adds SECURITYID > 0. The value is handed to
        ' AddCriteria as the original string, not as a converted number.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("SECURITYID", value, DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Adds the IsNull test unconditionally, so every call adds another condition.
    ''' </summary>
    Public Overloads Sub SetWhere_SECURITYID_IsNull()
        m_DataQuery.AddCriteria("SECURITYID", String.Empty, DataqueryOps.IsNull)
    End Sub
    Public Overloads Sub SetWhere_CHANGE_DT_Equals(ByVal value As String)
        ' Adds an equality only when IsDate accepts the text; CDate then parses it using the
        ' current culture's date rules. This path sets no TruncDate, unlike the DateTrunc filter.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("CHANGE_DT", CDate(value), DataqueryOps._Equals)
        End If
    End Sub
    Public Overloads Sub SetWhere_CHANGE_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument form forwards TruncDateField = True, so TruncDate is on unless a caller
        ' uses the three-argument overload with False.
        SetWhere_CHANGE_DT_Range(StartValue, EndValue, True)
    End Sub
    Public Overloads Sub SetWhere_CHANGE_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A null or blank start adds nothing, even when EndValue is a valid date.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' When both texts parse, a Between condition is built. Start and end are stored as
            ' given, without reordering.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' The condition object comes from m_DataQuery.NewQueryCriteria and is filled in
                ' field by field; no AddCriteria call is made for it here.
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
    ''' <summary>
    ''' Works like the Equals filter, but it is built through NewQueryCriteria so that TruncDate can
    ''' be forced to True.
    ''' </summary>
    Public Sub SetWhere_CHANGE_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim NewCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            NewCriteria.colname = "CHANGE_DT"
            NewCriteria.value = CDate(value)
            NewCriteria.op = DataqueryOps._Equals
            NewCriteria.TruncDate = True
        End If
    End Sub
    ''' <summary>
    ''' Takes a DateTime rather than text, so there is no parse or blank check and every call adds a
    ''' condition.
    ''' </summary>
    Public Sub SetWhere_CHANGE_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("CHANGE_DT", value, DataqueryOps.GreaterThan)
    End Sub
    Public Overloads Sub SetWhere_CHANGE_DT_IsNull()
        m_DataQuery.AddCriteria("CHANGE_DT", String.Empty, DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' KEY_ID, which is also the default sort column, follows the SECURITYID rules: it must be
    ''' numeric and nonzero for Equals.
    ''' </summary>
    Public Overloads Sub SetWhere_KEY_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("KEY_ID", CDec(value), DataqueryOps._Equals)
        End If
    End Sub
    Public Overloads Sub SetWhere_KEY_ID_GreaterThan(ByVal value As String)
        ' Any numeric text is accepted, including "0", and it is passed on as text.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("KEY_ID", value, DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Overloads Sub SetWhere_KEY_ID_IsNull()
        m_DataQuery.AddCriteria("KEY_ID", String.Empty, DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' STUFF_WE_SELL_ID uses the same numeric checks: "15" adds an equality on 15, while "0" is
    ''' ignored.
    ''' </summary>
    Public Overloads Sub SetWhere_STUFF_WE_SELL_ID_Equals(ByVal value As String)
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
    ''' <summary>
    ''' ACTIV_YN is filtered as text, not as a boolean, with the same blank guard as ACTION.
    ''' </summary>
    Public Overloads Sub SetWhere_ACTIV_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ACTIV_YN", value, DataqueryOps._Equals)
        End If
    End Sub
    Public Overloads Sub SetWhere_ACTIV_YN_Contains(ByVal value As String)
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
    ''' <summary>
    ''' Uses the same option codes as the ACTION dispatcher; an empty code gives plain equality and
    ''' "ENC" adds the True flag.
    ''' </summary>
    Public Overloads Sub SetWhere_ACTIV_YN(ByVal value As String, ByVal QueryOption As String)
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
    ''' <summary>
    ''' Adds the IsNull test without an input check.
    ''' </summary>
    Public Overloads Sub SetWhere_ACTIV_YN_IsNull()
        m_DataQuery.AddCriteria("ACTIV_YN", String.Empty, DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' REG_NO_NR follows the numeric ID rules: a nonzero numeric value is converted with CDec, and
    ''' anything else is skipped.
    ''' </summary>
    Public Overloads Sub SetWhere_REG_NO_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("REG_NO_NR", CDec(value), DataqueryOps._Equals)
        End If
    End Sub
    Public Overloads Sub SetWhere_REG_NO_NR_GreaterThan(ByVal value As String)
        ' Zero passes here, unlike Equals, and the value stays a string.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("REG_NO_NR", value, DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Adds the IsNull test unconditionally.
    ''' </summary>
    Public Overloads Sub SetWhere_REG_NO_NR_IsNull()
        m_DataQuery.AddCriteria("REG_NO_NR", String.Empty, DataqueryOps.IsNull)
    End Sub

End Class
