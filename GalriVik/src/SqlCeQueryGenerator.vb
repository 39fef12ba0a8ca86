Imports System.Data.SqlServerCe
Imports System.Data.Common

Public Class SqlCeQueryGenerator : Inherits BaseQueryGenerator

    Public Sub New()
        m_Cmd = New SqlCeCommand
        m_ParamPrefix = "@P"
        m_Catnator = "+"
    End Sub

    Public Overrides Function GetCommand(dq As DataQuery) As DbCommand
        Dim ret As DbCommand
        ret = MyBase.GetCommand(dq)
        ' The text is trimmed before the check, and Length > 6 keeps Substring(0, 6) in range. The
        ' match is case-sensitive, so only a leading "Select" gets Top. For example, MaxRecords 10
        ' turns "Select a from b" into "Select Top 10 a from b". Zero or less leaves the query
        ' unlimited.
        If dq.MaxRecords > 0 AndAlso ret.CommandText.Trim.Length > 6 _
            AndAlso ret.CommandText.Trim.Substring(0, 6) = "Select" Then
            ret.CommandText = ret.CommandText.Trim.Substring(0, 6) & " Top " & dq.MaxRecords.ToString & " " & ret.CommandText.Trim.Substring(6)
        End If
        Return ret
    End Function

    Protected Overrides Sub AddParam(paramNumber As Integer, Value As Object, DataType As String)
        Dim p As SqlCeParameter
        Select Case DataType
            Case "String"
                p = New SqlCeParameter(m_ParamPrefix & paramNumber.ToString, SqlDbType.NVarChar)
            Case "Integer"
                p = New SqlCeParameter(m_ParamPrefix & paramNumber.ToString, SqlDbType.Int)
            Case "Decimal"
                p = New SqlCeParameter(m_ParamPrefix & paramNumber.ToString, SqlDbType.Decimal)
            Case "DateTime"
                p = New SqlCeParameter(m_ParamPrefix & paramNumber.ToString, SqlDbType.DateTime)
            ' Names not listed above, "Boolean" and "Byte()" included, take their type from the
            ' value.
            Case Else
                p = New SqlCeParameter(m_ParamPrefix & paramNumber.ToString, Value)
        End Select
        p.Value = Value
        m_Cmd.Parameters.Add(p)
    End Sub
    ''' <summary>
    ''' Unlike the Npgsql generator, t is always used as given.
    ''' </summary>
    Protected Overrides Sub AddParam(paramNumber As Integer, Value As Object, t As SqlDbType)
        Dim p As SqlCeParameter
        p = New SqlCeParameter(m_ParamPrefix & paramNumber.ToString, t)
        p.Value = Value
        m_Cmd.Parameters.Add(p)
    End Sub

    Protected Overrides Sub AddEqualsCondition(dq As DataQueryCriteria, paramnumber As Integer)
        ' Casting to float gives days, with the time as a fraction. Floor drops the fraction, so
        ' 18:00 (day N.75) becomes midnight of day N. The range runs from that midnight up to, but
        ' not including, the next midnight, so it covers the whole day.
        If dq.TruncDate Then
            ' use a half-open range to allow us to get rid of time
            m_QueryString &= " (" & dq.GetFullColumnName & " >= cast(floor(cast(" & m_ParamPrefix & paramnumber.ToString & " as float)) as datetime) and " & dq.GetFullColumnName & " < cast(floor(cast(" & m_ParamPrefix & (paramnumber + 1).ToString & " as float)) as datetime) + 1) "
            AddParam(paramnumber, dq.value, SqlDbType.DateTime)
            ' This assumes m_ParamNumber equals paramnumber on entry. After the increment it names
            ' the @Pn+1 placeholder, and the next criterion starts past it.
            m_ParamNumber += 1
            AddParam(m_ParamNumber, dq.value, SqlDbType.DateTime)
        Else
            MyBase.AddEqualsCondition(dq, paramnumber)
        End If
    End Sub

    Protected Overrides Sub AddGreaterThanOrEqualToCondition(dq As DataQueryCriteria, paramnumber As Integer)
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
    ''' Adds a Not Equals condition to the query
    ''' </summary>
    ''' <param name="dq">The criteria that we are dealing with</param>
    ''' <param name="paramnumber">The number that this parameter has</param>
    ''' <remarks>added for mssql port</remarks>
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
