Imports GalriVik

''' <summary>
''' Search-filter helper for cashier shift rows. Each SetWhere method adds at most one condition for
''' its column, and input that fails its checks is dropped without an error.
''' </summary>
Public Class PosCshrTimeQueryHelper
    Inherits BaseQueryHelper

    Public Sub New()
        MyBase.New()
        ' This is set after MyBase.New, so it replaces any sort order the base constructor set.
        ' Results come back ordered by shift record.
        Me.OrderBy = "CSHR_TIME_ID"

    End Sub

#Region "Column Setup: CSHR_TIME_ID"

    '<summary>
    '(Optional) Generated Where clause for comparing CSHR_TIME_ID
    '</summary>
    Public Sub SetWhere_CSHR_TIME_ID_Equals(ByVal value As String)

        ' Nothing, blank or non-numeric input adds no condition and raises no error, so callers
        ' can pass empty form fields straight through.
        If Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim())) _
           AndAlso IsNumeric(value) Then
            ' Zero means "no filter". For example, "0" or "0.00" adds nothing, while "12" adds
            ' CSHR_TIME_ID = 12.
            If CDbl(value) <> 0 Then
                ' A numeric string beyond Decimal range, such as "1E30", passes IsNumeric and CDbl
                ' but makes CDec throw OverflowException.
                m_DataQuery.AddCriteria("CSHR_TIME_ID", CDec(value), DataqueryOps._Equals)
            End If

        End If

    End Sub

    '<summary>
    '(Optional) Generated Where clause for greater than CSHR_TIME_ID
    '</summary>
    Public Sub SetWhere_CSHR_TIME_ID_GreaterThan(ByVal value As String)

        ' Unlike the Equals method, zero is not skipped here, so "0" adds a greater-than-0
        ' condition.
        If Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim())) _
           AndAlso IsNumeric(value) Then

            m_DataQuery.AddCriteria("CSHR_TIME_ID", value, DataqueryOps.GreaterThan)

        End If

    End Sub

    '<summary>
    '(Optional) Generated Where clause for finding null values in the CSHR_TIME_ID column
    '</summary>
    Public Sub SetWhere_CSHR_TIME_ID_IsNull()

        m_DataQuery.AddCriteria("CSHR_TIME_ID", String.Empty, DataqueryOps.IsNull)

    End Sub

#End Region ' Column Setup: CSHR_TIME_ID

#Region "Column Setup: STORE_ID"

    '<summary>
    '(Optional) Generated Where clause for comparing STORE_ID
    '</summary>
    Public Sub SetWhere_STORE_ID_Equals(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim())) _
           AndAlso IsNumeric(value) Then
            ' Zero is treated as "no store filter", the same as a blank value.
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("STORE_ID", CDec(value), DataqueryOps._Equals)
            End If

        End If

    End Sub

    '<summary>
    '(Optional) Generated Where clause for greater than STORE_ID
    '</summary>
    Public Sub SetWhere_STORE_ID_GreaterThan(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim())) _
           AndAlso IsNumeric(value) Then

            m_DataQuery.AddCriteria("STORE_ID", value, DataqueryOps.GreaterThan)

        End If

    End Sub

    '<summary>
    '(Optional) Generated Where clause for finding null values in the STORE_ID column
    '</summary>
    Public Sub SetWhere_STORE_ID_IsNull()

        m_DataQuery.AddCriteria("STORE_ID", String.Empty, DataqueryOps.IsNull)

    End Sub

#End Region ' Column Setup: STORE_ID

#Region "Column Setup: EMP_ID"

    '<summary>
    '(Optional) Generated Where clause for comparing EMP_ID
    '</summary>
    Public Sub SetWhere_EMP_ID_Equals(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim())) _
           AndAlso IsNumeric(value) Then
            ' Zero is treated as "no employee filter", the same as a blank value.
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("EMP_ID", CDec(value), DataqueryOps._Equals)
            End If

        End If

    End Sub

    '<summary>
    '(Optional) Generated Where clause for greater than EMP_ID
    '</summary>
    Public Sub SetWhere_EMP_ID_GreaterThan(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim())) _
           AndAlso IsNumeric(value) Then

            m_DataQuery.AddCriteria("EMP_ID", value, DataqueryOps.GreaterThan)

        End If

    End Sub

    '<summary>
    '(Optional) Generated Where clause for finding null values in the EMP_ID column
    '</summary>
    Public Sub SetWhere_EMP_ID_IsNull()

        m_DataQuery.AddCriteria("EMP_ID", String.Empty, DataqueryOps.IsNull)

    End Sub

#End Region ' Column Setup: EMP_ID

#Region "Column Setup: LOGIN_DT"

    '<summary>
    '(Optional) Generated Where clause for comparing LOGIN_DT
    '</summary>
    Public Sub SetWhere_LOGIN_DT_Equals(ByVal value As String)

        ' IsDate runs first so that CDate cannot throw on text that is not a date. Both use the
        ' current culture to parse, so "03/04" depends on the locale.
        If Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim())) _
           AndAlso IsDate(value) Then

            m_DataQuery.AddCriteria("LOGIN_DT", CDate(value), DataqueryOps._Equals)
        End If

    End Sub

    '<summary>
    '(Optional) Generated Where clause for Range LOGIN_DT
    '</summary>
    Public Sub SetWhere_LOGIN_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' This overload sets TruncDateField to True.
        SetWhere_LOGIN_DT_Range(StartValue, EndValue, True)
    End Sub
    Public Sub SetWhere_LOGIN_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' A blank StartValue adds nothing, even when EndValue holds a valid date.
        If Not (StartValue Is Nothing) AndAlso Not (String.IsNullOrEmpty(StartValue.Trim())) Then
            ' IsDate returns False for Nothing or text that is not a date. In either case EndValue
            ' is ignored and the Equals branch below runs on StartValue alone.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim nCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                nCriteria.colname = "LOGIN_DT"
                nCriteria.value = CDate(StartValue)
                nCriteria.Endvalue = CDate(EndValue)
                nCriteria.op = DataqueryOps.Between
                nCriteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim nCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                nCriteria.colname = "LOGIN_DT"
                nCriteria.value = CDate(StartValue)
                nCriteria.op = DataqueryOps._Equals
                nCriteria.TruncDate = TruncDateField
            End If
        End If

    End Sub

    '<summary>
    '(Optional) Generated Where clause for comparing LOGIN_DT
    '</summary>
    Public Sub SetWhere_LOGIN_DT_DateTrunc(ByVal value As String)

        ' This is like the Equals method, but TruncDate is always True and cannot be chosen by the
        ' caller.
        If Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim())) _
           AndAlso IsDate(value) Then

            Dim nCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            nCriteria.colname = "LOGIN_DT"
            nCriteria.value = CDate(value)
            nCriteria.op = DataqueryOps._Equals
            nCriteria.TruncDate = True
        End If

    End Sub

    '<summary>
    '(Optional) Generated Where clause for greater than LOGIN_DT
    '</summary>
    Public Sub SetWhere_LOGIN_DT_GreaterThan(ByVal value As DateTime)

        ' The parameter is a non-nullable DateTime, so no input check is done and every call adds
        ' the condition.
        If (True) Then

            m_DataQuery.AddCriteria("LOGIN_DT", value, DataqueryOps.GreaterThan)

        End If

    End Sub

    '<summary>
    '(Optional) Generated Where clause for finding null values in the LOGIN_DT column
    '</summary>
    Public Sub SetWhere_LOGIN_DT_IsNull()

        m_DataQuery.AddCriteria("LOGIN_DT", String.Empty, DataqueryOps.IsNull)

    End Sub

#End Region ' Column Setup: LOGIN_DT

#Region "Column Setup: LOGOUT_DT"

    '<summary>
    '(Optional) Generated Where clause for comparing LOGOUT_DT
    '</summary>
    Public Sub SetWhere_LOGOUT_DT_Equals(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim())) _
           AndAlso IsDate(value) Then

            m_DataQuery.AddCriteria("LOGOUT_DT", CDate(value), DataqueryOps._Equals)
        End If

    End Sub

    '<summary>
    '(Optional) Generated Where clause for Range LOGOUT_DT
    '</summary>
    Public Sub SetWhere_LOGOUT_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' This overload sets TruncDateField to True.
        SetWhere_LOGOUT_DT_Range(StartValue, EndValue, True)
    End Sub
    Public Sub SetWhere_LOGOUT_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If Not (StartValue Is Nothing) AndAlso Not (String.IsNullOrEmpty(StartValue.Trim())) Then
            ' When EndValue is Nothing or not a date, only StartValue is used, as an Equals
            ' condition.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim nCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                nCriteria.colname = "LOGOUT_DT"
                nCriteria.value = CDate(StartValue)
                nCriteria.Endvalue = CDate(EndValue)
                nCriteria.op = DataqueryOps.Between
                nCriteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim nCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                nCriteria.colname = "LOGOUT_DT"
                nCriteria.value = CDate(StartValue)
                nCriteria.op = DataqueryOps._Equals
                nCriteria.TruncDate = TruncDateField
            End If
        End If

    End Sub

    '<summary>
    '(Optional) Generated Where clause for comparing LOGOUT_DT
    '</summary>
    Public Sub SetWhere_LOGOUT_DT_DateTrunc(ByVal value As String)

        ' TruncDate is always True here and cannot be chosen by the caller.
        If Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim())) _
           AndAlso IsDate(value) Then

            Dim nCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            nCriteria.colname = "LOGOUT_DT"
            nCriteria.value = CDate(value)
            nCriteria.op = DataqueryOps._Equals
            nCriteria.TruncDate = True
        End If

    End Sub

    '<summary>
    '(Optional) Generated Where clause for greater than LOGOUT_DT
    '</summary>
    Public Sub SetWhere_LOGOUT_DT_GreaterThan(ByVal value As DateTime)

        ' The parameter is a non-nullable DateTime, so every call adds the condition.
        If (True) Then

            m_DataQuery.AddCriteria("LOGOUT_DT", value, DataqueryOps.GreaterThan)

        End If

    End Sub

    '<summary>
    '(Optional) Generated Where clause for finding null values in the LOGOUT_DT column
    '</summary>
    Public Sub SetWhere_LOGOUT_DT_IsNull()

        m_DataQuery.AddCriteria("LOGOUT_DT", String.Empty, DataqueryOps.IsNull)

    End Sub

#End Region ' Column Setup: LOGOUT_DT

#Region "Column Setup: REG_NO_NR"

    '<summary>
    '(Optional) Generated Where clause for comparing REG_NO_NR
    '</summary>
    Public Sub SetWhere_REG_NO_NR_Equals(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim())) _
           AndAlso IsNumeric(value) Then
            ' Zero is treated as "no register filter", the same as a blank value.
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("REG_NO_NR", CDec(value), DataqueryOps._Equals)
            End If

        End If

    End Sub

    '<summary>
    '(Optional) Generated Where clause for greater than REG_NO_NR
    '</summary>
    Public Sub SetWhere_REG_NO_NR_GreaterThan(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim())) _
           AndAlso IsNumeric(value) Then

            m_DataQuery.AddCriteria("REG_NO_NR", value, DataqueryOps.GreaterThan)

        End If

    End Sub

    '<summary>
    '(Optional) Generated Where clause for finding null values in the REG_NO_NR column
    '</summary>
    Public Sub SetWhere_REG_NO_NR_IsNull()

        m_DataQuery.AddCriteria("REG_NO_NR", String.Empty, DataqueryOps.IsNull)

    End Sub

#End Region ' Column Setup: REG_NO_NR

#Region "Column Setup: CHANGE_DT"

    '<summary>
    '(Optional) Generated Where clause for comparing CHANGE_DT
    '</summary>
    Public Sub SetWhere_CHANGE_DT_Equals(ByVal value As String)

        If Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim())) _
           AndAlso IsDate(value) Then

            m_DataQuery.AddCriteria("CHANGE_DT", CDate(value), DataqueryOps._Equals)
        End If

    End Sub

    '<summary>
    '(Optional) Generated Where clause for Range CHANGE_DT
    '</summary>
    Public Sub SetWhere_CHANGE_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' This overload sets TruncDateField to True.
        SetWhere_CHANGE_DT_Range(StartValue, EndValue, True)
    End Sub
    Public Sub SetWhere_CHANGE_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If Not (StartValue Is Nothing) AndAlso Not (String.IsNullOrEmpty(StartValue.Trim())) Then
            ' When EndValue is Nothing or not a date, only StartValue is used, as an Equals
            ' condition.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim nCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                nCriteria.colname = "CHANGE_DT"
                nCriteria.value = CDate(StartValue)
                nCriteria.Endvalue = CDate(EndValue)
                nCriteria.op = DataqueryOps.Between
                nCriteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim nCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                nCriteria.colname = "CHANGE_DT"
                nCriteria.value = CDate(StartValue)
                nCriteria.op = DataqueryOps._Equals
                nCriteria.TruncDate = TruncDateField
            End If
        End If

    End Sub

    '<summary>
    '(Optional) Generated Where clause for comparing CHANGE_DT
    '</summary>
    Public Sub SetWhere_CHANGE_DT_DateTrunc(ByVal value As String)

        ' TruncDate is always True here and cannot be chosen by the caller.
        If Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim())) _
           AndAlso IsDate(value) Then

            Dim nCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            nCriteria.colname = "CHANGE_DT"
            nCriteria.value = CDate(value)
            nCriteria.op = DataqueryOps._Equals
            nCriteria.TruncDate = True
        End If

    End Sub

    '<summary>
    '(Optional) Generated Where clause for greater than CHANGE_DT
    '</summary>
    Public Sub SetWhere_CHANGE_DT_GreaterThan(ByVal value As DateTime)

        ' The parameter is a non-nullable DateTime, so every call adds the condition.
        If (True) Then

            m_DataQuery.AddCriteria("CHANGE_DT", value, DataqueryOps.GreaterThan)

        End If

    End Sub

    '<summary>
    '(Optional) Generated Where clause for finding null values in the CHANGE_DT column
    '</summary>
    Public Sub SetWhere_CHANGE_DT_IsNull()

        m_DataQuery.AddCriteria("CHANGE_DT", String.Empty, DataqueryOps.IsNull)

    End Sub

#End Region ' Column Setup: CHANGE_DT

End Class
