Imports Npgsql
Imports NpgsqlTypes
Imports System.Data.Common

''' <summary>
''' Builds PostgreSQL commands through Npgsql. Parameters are written as ":" plus a number, and
''' strings are joined with "||".
''' </summary>
Public Class NpgsqlQueryGenerator
    Inherits BaseQueryGenerator
    Public Sub New()
        m_Cmd = New NpgsqlCommand
        m_ParamPrefix = ":"
        m_Catnator = "||"
    End Sub

    Public Overrides Function GetCommand(dq As DataQuery) As DbCommand
        Dim ret As DbCommand
        ret = MyBase.GetCommand(dq)
        ' Zero or a negative MaxRecords leaves the query unlimited. Otherwise the query ends in
        ' a limit, so 50 gives "limit 50".
        If dq.MaxRecords > 0 Then
            ret.CommandText = ret.CommandText & " limit " & CStr(dq.MaxRecords)
        End If
        Return ret
    End Function

    ''' <summary>
    ''' DataType is a .NET type name such as "String" or "DateTime", and it picks the Npgsql type.
    ''' Every branch has its value set afterwards.
    ''' </summary>
    Protected Overrides Sub AddParam(paramNumber As Integer, Value As Object, DataType As String)
        Dim p As NpgsqlParameter
        Select Case DataType
            Case "String"
                p = New NpgsqlParameter(m_ParamPrefix & paramNumber.ToString, NpgsqlTypes.NpgsqlDbType.Varchar)
                Value = CStr(Value)
            Case "Integer" ' likely not used, not a base .Net type
                p = New NpgsqlParameter(m_ParamPrefix & paramNumber.ToString, NpgsqlTypes.NpgsqlDbType.Integer)
                Value = CInt(Value)
            Case "Decimal" ' likely not used, not a base .Net type
                p = New NpgsqlParameter(m_ParamPrefix & paramNumber.ToString, NpgsqlTypes.NpgsqlDbType.Numeric)
                Value = CDec(Value)
            Case "DateTime"
                p = New NpgsqlParameter(m_ParamPrefix & paramNumber.ToString, NpgsqlTypes.NpgsqlDbType.Timestamp)
                Value = CDate(Value)
            Case "Int64"
                p = New NpgsqlParameter(m_ParamPrefix & paramNumber.ToString, NpgsqlTypes.NpgsqlDbType.Bigint)
                Value = CLng(Value)
            Case "Int16"
                p = New NpgsqlParameter(m_ParamPrefix & paramNumber.ToString, NpgsqlTypes.NpgsqlDbType.Integer)
                Value = CInt(Value)
            Case Else
                ' this is only potentially used in testing right now
                If DataUtils.IsDbDate(Value) Then
                    p = New NpgsqlParameter(m_ParamPrefix & paramNumber.ToString, NpgsqlTypes.NpgsqlDbType.Date)
                    Value = CDate(Value)
                ElseIf TypeOf Value Is String Then
                    ' Sent untyped, so PostgreSQL reads the text as the type of the column it meets.
                    p = New NpgsqlParameter(m_ParamPrefix & paramNumber.ToString, NpgsqlTypes.NpgsqlDbType.Unknown)
                Else
                    p = New NpgsqlParameter(m_ParamPrefix & paramNumber.ToString, Value)
                End If

        End Select
        p.Value = Value
        m_Cmd.Parameters.Add(p)
    End Sub
    ''' <summary>
    ''' Only DateTime is honoured, and it is sent as Date rather than Timestamp. Every other
    ''' SqlDbType is ignored, and the type comes from the value.
    ''' </summary>
    Protected Overrides Sub AddParam(paramNumber As Integer, Value As Object, t As SqlDbType)
        Dim p As NpgsqlParameter
        If t = SqlDbType.DateTime Then
            p = New NpgsqlParameter(m_ParamPrefix & paramNumber.ToString, NpgsqlTypes.NpgsqlDbType.Date)
            p.Value = Value
        Else
            p = New NpgsqlParameter(m_ParamPrefix & paramNumber.ToString, Value)
        End If
        m_Cmd.Parameters.Add(p)
    End Sub

    Protected Overrides Sub AddEqualsCondition(dq As DataQueryCriteria, paramnumber As Integer)
        ' The value is bound twice, as :n and :n+1, because each placeholder needs its own
        ' parameter.
        If dq.TruncDate Then
            ' use between clause to allow us to get rid of time
            m_QueryString &= " cast(" & dq.GetFullColumnName & " as date) between " & m_ParamPrefix & paramnumber.ToString & " and " & m_ParamPrefix & CStr(paramnumber + 1) & " "
            AddParam(paramnumber, dq.value, SqlDbType.DateTime)
            ' This assumes m_ParamNumber equals paramnumber on entry. After the increment it names
            ' the :n+1 placeholder, and the next criterion starts past it.
            m_ParamNumber += 1
            AddParam(m_ParamNumber, dq.value, SqlDbType.DateTime)
        Else
            MyBase.AddEqualsCondition(dq, paramnumber)
        End If
    End Sub

    ''' <summary>
    ''' Both sides are compared by day, so any time on that day qualifies.
    ''' </summary>
    Protected Overrides Sub AddGreaterThanOrEqualToCondition(dq As DataQueryCriteria, paramnumber As Integer)
        If dq.TruncDate Then
            ' use between clause to allow us to get rid of time
            m_QueryString &= " cast(" & dq.GetFullColumnName & " as date) >= " & m_ParamPrefix & paramnumber.ToString
            AddParam(paramnumber, dq.value, SqlDbType.DateTime)
        Else
            MyBase.AddGreaterThanOrEqualToCondition(dq, paramnumber)
        End If
    End Sub

    ''' <summary>
    ''' This means strictly after the parameter's day, so later times on that same day do not
    ''' qualify.
    ''' </summary>
    Protected Overrides Sub AddGreaterThanCondition(dq As DataQueryCriteria, paramnumber As Integer)
        If dq.TruncDate Then
            ' use between clause to allow us to get rid of time
            m_QueryString &= " cast(" & dq.GetFullColumnName & " as date) > " & m_ParamPrefix & paramnumber.ToString
            AddParam(paramnumber, dq.value, SqlDbType.DateTime)
        Else
            MyBase.AddGreaterThanCondition(dq, paramnumber)
        End If
    End Sub
    ''' <summary>
    ''' The default method of adding a 'not equals' condition to 
    ''' the query object. Can be overridden by the subclass
    ''' </summary>
    ''' <param name="dq">The current datequerycriteria</param>
    ''' <param name="paramnumber">The parameter number, it is expected that 
    ''' any parameter values will be added with the number of 
    ''' paramnumber + paramtype</param>
    ''' <remarks>Implemented for SQL Port</remarks>
    Protected Overrides Sub AddNotEqualsCondition(dq As DataQueryCriteria, paramnumber As Integer)
        ' Excludes the value's whole day. It uses two parameters like the equals case, so
        ' m_ParamNumber advances by one.
        If dq.TruncDate Then
            ' use between clause to allow us to get rid of time
            m_QueryString &= " cast(" & dq.GetFullColumnName & " as date) Not between " & m_ParamPrefix & paramnumber.ToString & " and " & m_ParamPrefix & CStr(paramnumber + 1) & " "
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
        ' Value binds :n and Endvalue binds :n+1. The range runs from the start of the first day
        ' to the end of Endvalue's day.
        If dq.TruncDate Then
            ' use between clause to allow us to get rid of time
            m_QueryString &= " cast(" & dq.GetFullColumnName & " as date) between " & m_ParamPrefix & paramnumber.ToString & " and " & m_ParamPrefix & CStr(paramnumber + 1) & " "
            AddParam(paramnumber, dq.value, SqlDbType.DateTime)
            m_ParamNumber += 1
            AddParam(m_ParamNumber, dq.Endvalue, SqlDbType.DateTime)
        Else
            MyBase.AddBetweenCondition(dq, paramnumber)
        End If
    End Sub

    ''' <summary>
    ''' This means strictly before the parameter's day, so every time on that day is excluded.
    ''' </summary>
    Protected Overrides Sub AddLessThanCondition(dq As DataQueryCriteria, paramnumber As Integer)
        If dq.TruncDate Then
            ' use between clause to allow us to get rid of time
            m_QueryString &= " cast(" & dq.GetFullColumnName & " as date) < " & m_ParamPrefix & paramnumber.ToString
            AddParam(paramnumber, dq.value, SqlDbType.DateTime)
        Else
            MyBase.AddLessThanCondition(dq, paramnumber)
        End If
    End Sub

    ''' <summary>
    ''' Every time on the parameter's day qualifies, as does anything earlier.
    ''' </summary>
    Protected Overrides Sub AddLessThanOrEqualToCondition(dq As DataQueryCriteria, paramnumber As Integer)
        If dq.TruncDate Then
            ' use between clause to allow us to get rid of time
            m_QueryString &= " cast(" & dq.GetFullColumnName & " as date) <= " & m_ParamPrefix & paramnumber.ToString
            AddParam(paramnumber, dq.value, SqlDbType.DateTime)
        Else
            MyBase.AddLessThanOrEqualToCondition(dq, paramnumber)
        End If
    End Sub


End Class
