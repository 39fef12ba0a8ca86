Imports System.Data.SqlClient
Imports System.Data.Common

Public Class SqlQueryGenerator
    Inherits BaseQueryGenerator
    Public Sub New()
        Dim cmd As New SqlCommand
        ' This is in seconds and applies unless the query sets Timeout, which GetCommand checks.
        cmd.CommandTimeout = 120
        m_Cmd = cmd
        m_ParamPrefix = "@P"
        m_Catnator = "+"
    End Sub

    Public Overrides Function GetCommand(dq As DataQuery) As DbCommand
        Dim ret As DbCommand
        ret = MyBase.GetCommand(dq)
        ' Unlike the Compact generator, the text is not trimmed here. Leading whitespace, or any
        ' casing other than "Select", leaves the query without Top. Length > 6 keeps Substring in
        ' range, and MaxRecords 10 gives "Select Top 10 ...".
        If dq.MaxRecords > 0 AndAlso ret.CommandText.Length > 6 _
            AndAlso ret.CommandText.Substring(0, 6) = "Select" Then
            ret.CommandText = ret.CommandText.Substring(0, 6) & " Top " & dq.MaxRecords.ToString & " " & ret.CommandText.Substring(6)
        End If
        ' A Timeout of -1 keeps the 120 second default. Zero is passed through, and ADO.NET treats
        ' that as no time limit.
        If dq.Timeout > -1 Then
            ret.CommandTimeout = dq.Timeout
        End If
        Return ret
    End Function

    ''' <summary>
    ''' "String" maps to non-Unicode VarChar, where the Compact generator uses NVarChar. "Boolean"
    ''' maps to Bit and "Byte()" to VarBinary. Unknown names take their type from the value.
    ''' </summary>
    Protected Overrides Sub AddParam(paramNumber As Integer, Value As Object, DataType As String)
        Dim p As SqlParameter
        Select Case DataType
            Case "String"
                p = New SqlParameter(m_ParamPrefix & paramNumber.ToString, SqlDbType.VarChar)
            Case "Integer"
                p = New SqlParameter(m_ParamPrefix & paramNumber.ToString, SqlDbType.Int)
            Case "Decimal"
                p = New SqlParameter(m_ParamPrefix & paramNumber.ToString, SqlDbType.Decimal)
            Case "DateTime"
                p = New SqlParameter(m_ParamPrefix & paramNumber.ToString, SqlDbType.DateTime)
            Case "Boolean"
                p = New SqlParameter(m_ParamPrefix & paramNumber.ToString, SqlDbType.Bit)
            Case "Byte()"
                p = New SqlParameter(m_ParamPrefix & paramNumber.ToString, SqlDbType.VarBinary)
            Case Else
                p = New SqlParameter(m_ParamPrefix & paramNumber.ToString, Value)
        End Select
        p.Value = Value
        m_Cmd.Parameters.Add(p)
    End Sub
    Protected Overrides Sub AddParam(paramNumber As Integer, Value As Object, t As SqlDbType)
        Dim p As SqlParameter
        p = New SqlParameter(m_ParamPrefix & paramNumber.ToString, t)
        p.Value = Value
        m_Cmd.Parameters.Add(p)
    End Sub

    Protected Overrides Sub AddParam(paramName As String, Value As Object, DataType As String)
        Dim p As SqlParameter
        Select Case DataType
            Case "String"
                p = New SqlParameter("@" & paramName, SqlDbType.VarChar)
            Case "Integer"
                p = New SqlParameter("@" & paramName, SqlDbType.Int)
            Case "Decimal"
                p = New SqlParameter("@" & paramName, SqlDbType.Decimal)
            Case "DateTime"
                p = New SqlParameter("@" & paramName, SqlDbType.DateTime)
            Case "Boolean"
                p = New SqlParameter("@" & paramName, SqlDbType.Bit)
            Case "Byte()"
                p = New SqlParameter("@" & paramName, SqlDbType.VarBinary)
            Case Else
                p = New SqlParameter("@" & paramName, Value)
        End Select
        p.Value = Value
        m_Cmd.Parameters.Add(p)
    End Sub

    Protected Overrides Sub AddEqualsCondition(dq As DataQueryCriteria, paramnumber As Integer)
        ' Casting to float gives days, with the time as a fraction. Floor drops the fraction, so
        ' 18:00 (day N.75) becomes midnight of day N. The range runs from that midnight up to, but
        ' not including, the next midnight, so it covers the whole day. The value is bound twice, as @Pn
        ' and @Pn+1.
        If dq.TruncDate Then
            ' use a half-open range to allow us to get rid of time
            m_QueryString &= " (" & dq.GetFullColumnName & " >= cast(floor(cast(" & m_ParamPrefix & paramnumber.ToString & " as float)) as datetime) and " & dq.GetFullColumnName & " < cast(floor(cast(" & m_ParamPrefix & (paramnumber + 1).ToString & " as float)) as datetime) + 1) "
            AddParam(paramnumber, dq.value, SqlDbType.DateTime)
            ' This assumes m_ParamNumber equals paramnumber on entry. After the increment it names
            ' @Pn+1, and the next criterion starts past it.
            m_ParamNumber += 1
            AddParam(m_ParamNumber, dq.value, SqlDbType.DateTime)
        Else
            MyBase.AddEqualsCondition(dq, paramnumber)
        End If
    End Sub

    Protected Overrides Sub AddGreaterThanOrEqualToCondition(dq As DataQueryCriteria, paramnumber As Integer)
        ' Midnight of the value's day, so any time on that day qualifies.
        If dq.TruncDate Then
            ' use between clause to allow us to get rid of time
            m_QueryString &= " " & dq.GetFullColumnName & " >= cast(floor(cast(" & m_ParamPrefix & paramnumber.ToString & " as float)) as datetime)"
            AddParam(paramnumber, dq.value, SqlDbType.DateTime)
        Else
            MyBase.AddGreaterThanOrEqualToCondition(dq, paramnumber)
        End If
    End Sub

    Protected Overrides Sub AddGreaterThanCondition(dq As DataQueryCriteria, paramnumber As Integer)
        ' This means from the next midnight on, after the whole of the value's day.
        If dq.TruncDate Then
            ' use between clause to allow us to get rid of time
            m_QueryString &= " " & dq.GetFullColumnName & " >= cast(floor(cast(" & m_ParamPrefix & paramnumber.ToString & " as float)) as datetime) + 1"
            AddParam(paramnumber, dq.value, SqlDbType.DateTime)
        Else
            MyBase.AddGreaterThanCondition(dq, paramnumber)
        End If
    End Sub
    ''' <summary>
    ''' Adds in a not equals call to the querystring and adds the params to 
    ''' the command
    ''' </summary>
    ''' <param name="dq">The current criteria</param>
    ''' <param name="paramnumber">The current paramnumber</param>
    ''' <remarks>Added for ssql port</remarks>
    Protected Overrides Sub AddNotEqualsCondition(dq As DataQueryCriteria, paramnumber As Integer)
        ' Excludes the value's whole day. It binds two parameters, as the equals case does.
        If dq.TruncDate Then
            ' use between clause to allow us to get rid of time
            m_QueryString &= " (" & dq.GetFullColumnName & " < cast(floor(cast(" & m_ParamPrefix & paramnumber.ToString & " as float)) as datetime) or " & dq.GetFullColumnName & " >= cast(floor(cast(" & m_ParamPrefix & (paramnumber + 1).ToString & " as float)) as datetime) + 1) "
            AddParam(paramnumber, dq.value, SqlDbType.DateTime)
            m_ParamNumber += 1
            AddParam(m_ParamNumber, dq.value, SqlDbType.DateTime)
        Else
            MyBase.AddNotEqualsCondition(dq, paramnumber)
        End If
    End Sub


    ''' <summary>
    ''' Generically handles between clauses, adds parameters with paramnumber and paramnumber + 1
    ''' </summary>
    ''' <param name="dq">The current DataQueryCriteria object</param>
    ''' <param name="paramnumber">The current ParamNumber</param>
    Protected Overrides Sub AddBetweenCondition(dq As DataQueryCriteria, paramnumber As Integer)
        ' Value binds @Pn and Endvalue binds @Pn+1. The range runs from midnight of the first day
        ' up to, but not including, the midnight after Endvalue's day.
        If dq.TruncDate Then
            ' use a half-open range to allow us to get rid of time
            m_QueryString &= " (" & dq.GetFullColumnName & " >= cast(floor(cast(" & m_ParamPrefix & paramnumber.ToString & " as float)) as datetime) and " & dq.GetFullColumnName & " < cast(floor(cast(" & m_ParamPrefix & (paramnumber + 1).ToString & " as float)) as datetime) + 1) "
            AddParam(paramnumber, dq.value, SqlDbType.DateTime)
            m_ParamNumber += 1
            AddParam(m_ParamNumber, dq.Endvalue, SqlDbType.DateTime)
        Else
            MyBase.AddBetweenCondition(dq, paramnumber)
        End If
    End Sub

    Protected Overrides Sub AddLessThanCondition(dq As DataQueryCriteria, paramnumber As Integer)
        ' This means strictly before midnight of the value's day.
        If dq.TruncDate Then
            ' use between clause to allow us to get rid of time
            m_QueryString &= " " & dq.GetFullColumnName & " < cast(floor(cast(" & m_ParamPrefix & paramnumber.ToString & " as float)) as datetime)"
            AddParam(paramnumber, dq.value, SqlDbType.DateTime)
        Else
            MyBase.AddLessThanCondition(dq, paramnumber)
        End If
    End Sub

    Protected Overrides Sub AddLessThanOrEqualToCondition(dq As DataQueryCriteria, paramnumber As Integer)
        ' Matches up to, but not including, the midnight after the value's day.
        If dq.TruncDate Then
            ' use between clause to allow us to get rid of time
            m_QueryString &= " " & dq.GetFullColumnName & " < cast(floor(cast(" & m_ParamPrefix & paramnumber.ToString & " as float)) as datetime) + 1"
            AddParam(paramnumber, dq.value, SqlDbType.DateTime)
        Else
            MyBase.AddLessThanOrEqualToCondition(dq, paramnumber)
        End If
    End Sub


End Class
