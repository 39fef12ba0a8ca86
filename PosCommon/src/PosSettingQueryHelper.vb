' Builds filter criteria and ordering for a query over setting rows with the columns SETTING_ID,
' NAME, VALUE, STORE_ID, CHANGE_DT, REG_NO_NR and ENCRYPT_YN. The constructor sets the default
' order, and then each SetWhere call a caller makes adds a criterion to the m_DataQuery object
' inherited from BaseQueryHelper. Text, number and date inputs arrive as strings. Blank,
' non-numeric or non-date input makes the call add nothing, so a caller can pass raw form fields
' without checking them first. How the added criteria combine, and when the query runs, is left to
' the base class.
Imports GalriVik

Public Class PosSettingQueryHelper
    Inherits BaseQueryHelper

    Public Sub New()
        MyBase.New()

        ' Sets the ordering before any criteria exist, so every query built through this helper is
        ' sorted by SETTING_ID unless OrderBy is changed later.
        MyBase.OrderBy = "SETTING_ID"

    End Sub

    Public Sub SetWhere_SETTING_ID_Equals(ByVal value As String)

        ' Guard used by most methods here: a string that is Nothing, empty or only whitespace adds
        ' no criterion. Nothing is tested first so that Trim is never called on it.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If IsNumeric(value) Then
                ' With the string compared to a number, VB converts "0" or "0.00" to zero and
                ' skips it, so a zero id never filters. For example, "12" passes and becomes 12D
                ' below.
                If value <> 0 Then
                    ' Converting with CDec stores a Decimal, so "12" and "12.0" give the same
                    ' criterion value.
                    m_DataQuery.AddCriteria("SETTING_ID", CDec(value), DataqueryOps._Equals)
                End If
            End If

        End If

    End Sub

    Public Sub SetWhere_SETTING_ID_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If IsNumeric(value) Then
                ' Unlike the Equals method, this passes the numeric string as given rather than
                ' converting it. Zero is not skipped here.
                m_DataQuery.AddCriteria("SETTING_ID", value, DataqueryOps.GreaterThan)
            End If

        End If

    End Sub

    Public Sub SetWhere_SETTING_ID_IsNull()

        ' Takes no input and does no check, so each call adds an IsNull test on SETTING_ID with an
        ' empty value argument.
        m_DataQuery.AddCriteria("SETTING_ID", String.Empty, DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_NAME_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' Calls AddCriteria without the fourth argument, unlike the Contains, StartsWith,
            ' EndsWith and EqualsNoCase methods below.
            m_DataQuery.AddCriteria("NAME", value, DataqueryOps._Equals)

        End If

    End Sub

    Public Sub SetWhere_NAME_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' The trailing True is the same flag that the StartsWith, EndsWith and EqualsNoCase
            ' methods pass.
            m_DataQuery.AddCriteria("NAME", value, DataqueryOps.Contains, True)

        End If

    End Sub

    Public Sub SetWhere_NAME_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            m_DataQuery.AddCriteria("NAME", value, DataqueryOps.StartsWith, True)

        End If

    End Sub

    Public Sub SetWhere_NAME_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            m_DataQuery.AddCriteria("NAME", value, DataqueryOps.EndsWith, True)

        End If

    End Sub

    Public Sub SetWhere_NAME_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' Uses the same _Equals operator as SetWhere_NAME_Equals; the only difference is the
            ' extra True argument.
            m_DataQuery.AddCriteria("NAME", value, DataqueryOps._Equals, True)

        End If

    End Sub

    ''' <summary>
    ''' Chooses the operator from a code: "C" contains, "E" exact, "SW" starts with, "EW" ends with,
    ''' and "ENC" equals with the True flag. Any other code adds nothing. For example, ("Tax", "SW")
    ''' adds StartsWith on NAME.
    ''' </summary>
    Public Sub SetWhere_NAME(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' In VB string comparison, Nothing equals "", so a missing or empty QueryOption is
            ' handled by the "E" branch below.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("NAME", value, DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = Nothing) Then
                m_DataQuery.AddCriteria("NAME", value, DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("NAME", value, DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("NAME", value, DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = Nothing) Then
                m_DataQuery.AddCriteria("NAME", value, DataqueryOps._Equals, True)
            End If

        End If

    End Sub

    Public Sub SetWhere_NAME_IsNull()

        m_DataQuery.AddCriteria("NAME", String.Empty, DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' The VALUE methods repeat the NAME pattern on the VALUE column, so each input check and
    ''' operator matches its NAME counterpart.
    ''' </summary>
    Public Sub SetWhere_VALUE_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            m_DataQuery.AddCriteria("VALUE", value, DataqueryOps._Equals)

        End If

    End Sub

    Public Sub SetWhere_VALUE_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            m_DataQuery.AddCriteria("VALUE", value, DataqueryOps.Contains, True)

        End If

    End Sub

    Public Sub SetWhere_VALUE_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            m_DataQuery.AddCriteria("VALUE", value, DataqueryOps.StartsWith, True)

        End If

    End Sub

    Public Sub SetWhere_VALUE_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            m_DataQuery.AddCriteria("VALUE", value, DataqueryOps.EndsWith, True)

        End If

    End Sub

    Public Sub SetWhere_VALUE_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            m_DataQuery.AddCriteria("VALUE", value, DataqueryOps._Equals, True)

        End If

    End Sub

    ''' <summary>
    ''' Uses the same code mapping as SetWhere_NAME. An empty or Nothing code gives a plain _Equals
    ''' on VALUE, and an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_VALUE(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("VALUE", value, DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = Nothing) Then
                m_DataQuery.AddCriteria("VALUE", value, DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("VALUE", value, DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("VALUE", value, DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = Nothing) Then
                m_DataQuery.AddCriteria("VALUE", value, DataqueryOps._Equals, True)
            End If

        End If

    End Sub

    Public Sub SetWhere_VALUE_IsNull()

        m_DataQuery.AddCriteria("VALUE", String.Empty, DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Uses the same rules as SETTING_ID: the value must be numeric, a zero value is skipped, and
    ''' the stored value is a Decimal.
    ''' </summary>
    Public Sub SetWhere_STORE_ID_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If IsNumeric(value) Then
                If value <> 0 Then
                    m_DataQuery.AddCriteria("STORE_ID", CDec(value), DataqueryOps._Equals)
                End If
            End If

        End If

    End Sub

    Public Sub SetWhere_STORE_ID_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("STORE_ID", value, DataqueryOps.GreaterThan)
            End If

        End If

    End Sub

    Public Sub SetWhere_STORE_ID_IsNull()

        m_DataQuery.AddCriteria("STORE_ID", String.Empty, DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_CHANGE_DT_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' IsDate and CDate read the string with the current culture, so the same text can
            ' parse as a different day on another locale. Text that is not a date adds nothing.
            If IsDate(value) Then
                m_DataQuery.AddCriteria("CHANGE_DT", CDate(value), DataqueryOps._Equals)
            End If

        End If

    End Sub

    ''' <summary>
    ''' This overload calls the three-argument one with TruncDateField set to True.
    ''' </summary>
    Public Sub SetWhere_CHANGE_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_CHANGE_DT_Range(StartValue, EndValue, True)
    End Sub

    Public Sub SetWhere_CHANGE_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' Only StartValue is checked for blank. A blank start adds nothing, even when EndValue is
        ' a valid date.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then

            ' Both ends must parse as dates to make a Between criterion. IsDate returns False for
            ' Nothing or "", so a missing end falls through to the single-date branch.
            If (IsDate(StartValue)) AndAlso (IsDate(EndValue)) Then
                ' The criterion is built through NewQueryCriteria rather than AddCriteria so that
                ' Endvalue and TruncDate can be set. AddCriteria takes neither in this file.
                With m_DataQuery.NewQueryCriteria
                    .colname = "CHANGE_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "CHANGE_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                End With
            End If

        End If

    End Sub

    ''' <summary>
    ''' Gives the same result as the range method with only a start date. The difference is that
    ''' TruncDate is always True here.
    ''' </summary>
    Public Sub SetWhere_CHANGE_DT_DateTrunc(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If IsDate(value) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "CHANGE_DT"
                    .value = CDate(value)
                    .op = DataqueryOps._Equals
                    .TruncDate = True
                End With
            End If

        End If

    End Sub

    ''' <summary>
    ''' Takes a Date rather than a string, so no parsing or blank check happens, and the value goes
    ''' straight to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_CHANGE_DT_GreaterThan(ByVal value As Date)

        m_DataQuery.AddCriteria("CHANGE_DT", value, DataqueryOps.GreaterThan)

    End Sub

    Public Sub SetWhere_CHANGE_DT_IsNull()

        m_DataQuery.AddCriteria("CHANGE_DT", String.Empty, DataqueryOps.IsNull)

    End Sub


    ''' <summary>
    ''' REG_NO_NR follows the numeric pattern: the value must be numeric, a zero value is skipped
    ''' for Equals, and it is converted with CDec.
    ''' </summary>
    Public Sub SetWhere_REG_NO_NR_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If IsNumeric(value) Then
                If value <> 0 Then
                    m_DataQuery.AddCriteria("REG_NO_NR", CDec(value), DataqueryOps._Equals)
                End If
            End If

        End If

    End Sub

    Public Sub SetWhere_REG_NO_NR_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("REG_NO_NR", value, DataqueryOps.GreaterThan)
            End If

        End If

    End Sub

    Public Sub SetWhere_REG_NO_NR_IsNull()

        m_DataQuery.AddCriteria("REG_NO_NR", String.Empty, DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_ENCRYPT_YN_Equals(ByVal value As String)

        ' ENCRYPT_YN is filtered as text with no check of its content, so any non-blank string is
        ' used as given.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            m_DataQuery.AddCriteria("ENCRYPT_YN", value, DataqueryOps._Equals)

        End If

    End Sub

    Public Sub SetWhere_ENCRYPT_YN_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            m_DataQuery.AddCriteria("ENCRYPT_YN", value, DataqueryOps.Contains, True)

        End If

    End Sub

    Public Sub SetWhere_ENCRYPT_YN_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            m_DataQuery.AddCriteria("ENCRYPT_YN", value, DataqueryOps.StartsWith, True)

        End If

    End Sub

    Public Sub SetWhere_ENCRYPT_YN_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            m_DataQuery.AddCriteria("ENCRYPT_YN", value, DataqueryOps.EndsWith, True)

        End If

    End Sub

    Public Sub SetWhere_ENCRYPT_YN_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            m_DataQuery.AddCriteria("ENCRYPT_YN", value, DataqueryOps._Equals, True)

        End If

    End Sub

    ''' <summary>
    ''' Uses the same option codes as SetWhere_NAME, applied to ENCRYPT_YN.
    ''' </summary>
    Public Sub SetWhere_ENCRYPT_YN(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("ENCRYPT_YN", value, DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = Nothing) Then
                m_DataQuery.AddCriteria("ENCRYPT_YN", value, DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("ENCRYPT_YN", value, DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("ENCRYPT_YN", value, DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = Nothing) Then
                m_DataQuery.AddCriteria("ENCRYPT_YN", value, DataqueryOps._Equals, True)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Like the other IsNull methods, this adds its criterion on every call without any input.
    ''' </summary>
    Public Sub SetWhere_ENCRYPT_YN_IsNull()

        m_DataQuery.AddCriteria("ENCRYPT_YN", String.Empty, DataqueryOps.IsNull)

    End Sub

End Class
