' Builds Oracle commands from DataQuery objects on top of BaseQueryGenerator. The constructor sets
' colon-prefixed bind names, an OracleCommand and the || operator. GetCommand takes the base
' command and can wrap it in a row cap. The condition overrides replace the base SQL with
' whole-day date ranges when a criterion's TruncDate is set, appending text to m_QueryString and
' adding matching parameters to m_Cmd through AddParam.
Imports Devart.Data.Oracle
Imports System.Data.SqlClient
Imports System.Data.Common
Public Class OracleQueryGenerator
    Inherits BaseQueryGenerator
    Sub New()
        m_Cmd = New OracleCommand
        m_ParamPrefix = ":"
        m_Catnator = "||"
    End Sub
    ''' <summary>
    ''' With MaxRecords = 50 the base text is wrapped as a subquery filtered by rownum &lt; 51,
    ''' returning at most 50 rows. Zero or less leaves the text unchanged.
    ''' </summary>
    Public Overrides Function GetCommand(dq As DataQuery) As DbCommand
        GetCommand = Mybase.GetCommand(dq)
        If dq.MaxRecords > 0 Then
            GetCommand.CommandText = "Select * from (" & GetCommand.CommandText & ") t where rownum < " & dq.MaxRecords + 1
        End If
    End Function
    ''' <summary>
    ''' Chooses the Oracle parameter type from a type-name string; Int16 uses the same enum value as
    ''' Integer. In every branch the value is assigned afterwards.
    ''' </summary>
    Protected Overrides Sub AddParam(paramNumber As Integer, Value As Object, DataType As String)
        Dim p As OracleParameter
        Select Case DataType
            Case "String"
                p = New OracleParameter(m_ParamPrefix & paramNumber.ToString, CType(28, OracleDbType))
            Case "Integer"
                p = New OracleParameter(m_ParamPrefix & paramNumber.ToString, CType(11, OracleDbType))
            Case "Decimal"
                p = New OracleParameter(m_ParamPrefix & paramNumber.ToString, CType(19, OracleDbType))
            Case "DateTime"
                p = New OracleParameter(m_ParamPrefix & paramNumber.ToString, CType(8, OracleDbType))
            Case "Int64"
                p = New OracleParameter(m_ParamPrefix & paramNumber.ToString, CType(33, OracleDbType))
            Case "Int16"
                p = New OracleParameter(m_ParamPrefix & paramNumber.ToString, CType(11, OracleDbType))
            ' An unlisted type name gets the date type when DataUtils.IsDbDate accepts the value's
            ' string form; otherwise the parameter is built from the value alone.
            Case Else
                If DataUtils.IsDbDate(CStr(Value)) Then
                    p = New OracleParameter(m_ParamPrefix & paramNumber.ToString, CType(8, OracleDbType))
                Else
                    p = New OracleParameter(m_ParamPrefix & paramNumber.ToString, Value)
                End If
        End Select
        p.Value = Value
        m_Cmd.Parameters.Add(p)
    End Sub
    ''' <summary>
    ''' Only DateTime gets an explicit Oracle type; other types are left to the parameter built from
    ''' the value.
    ''' </summary>
    Protected Overrides Sub AddParam(paramNumber As Integer, Value As Object, t As SqlDbType)
        Dim p As OracleParameter
        If t = SqlDbType.DateTime Then
            p = New OracleParameter(m_ParamPrefix & paramNumber.ToString, CType(8, OracleDbType))
            p.Value = Value
        Else
            p = New OracleParameter(m_ParamPrefix & paramNumber.ToString, Value)
        End If
        m_Cmd.Parameters.Add(p)
    End Sub
    Protected Overrides Sub AddEqualsCondition(ByVal dq As DataQueryCriteria, paramnumber As Integer)
        ' Matches a whole day: from midnight of the value to midnight plus 0.99999 of a day, about
        ' 23:59:59. The text names placeholders paramnumber and paramnumber + 1, but the second
        ' parameter is added under m_ParamNumber after incrementing it. The two agree only when
        ' the caller passes m_ParamNumber as paramnumber.
        If dq.TruncDate Then
            m_QueryString &= " " & dq.GetFullColumnName & " between trunc(" & m_ParamPrefix & paramnumber.ToString & ") and to_date(trunc(" & m_ParamPrefix & paramnumber + 1 & ")) + .99999 "
            AddParam(paramnumber, dq.value, SqlDbType.DateTime)
            m_ParamNumber += 1
            AddParam(m_ParamNumber, dq.value, SqlDbType.DateTime)
        Else
            MyBase.AddEqualsCondition(dq, paramnumber)
        End If
    End Sub
    ''' <summary>
    ''' Compares against midnight of the value, so any time on that day qualifies.
    ''' </summary>
    Protected Overrides Sub AddGreaterThanOrEqualToCondition(ByVal dq As DataQueryCriteria, paramnumber As Integer)
        If dq.TruncDate Then
            m_QueryString &= " " & dq.GetFullColumnName & " >= trunc(" & m_ParamPrefix & paramnumber.ToString & ")"
            AddParam(paramnumber, dq.value, SqlDbType.DateTime)
        Else
            MyBase.AddGreaterThanOrEqualToCondition(dq, paramnumber)
        End If
    End Sub
    ''' <summary>
    ''' Only times after about 23:59:59 of the value's day qualify, so the whole day is excluded.
    ''' </summary>
    Protected Overrides Sub AddGreaterThanCondition(ByVal dq As DataQueryCriteria, paramnumber As Integer)
        If dq.TruncDate Then
            m_QueryString &= " " & dq.GetFullColumnName & " > to_date(trunc(" & m_ParamPrefix & paramnumber.ToString & ")) + .99999"
            AddParam(paramnumber, dq.value, SqlDbType.DateTime)
        Else
            MyBase.AddGreaterThanCondition(dq, paramnumber)
        End If
    End Sub
    ''' <summary>
    ''' Excludes the whole day, using the same two-placeholder numbering as the equals case.
    ''' </summary>
    Protected Overrides Sub AddNotEqualsCondition(ByVal dq As DataQueryCriteria, paramnumber As Integer)
        If dq.TruncDate Then
            m_QueryString &= " " & dq.GetFullColumnName & " Not between trunc(" & m_ParamPrefix & paramnumber.ToString & ") and to_date(trunc(" & m_ParamPrefix & paramnumber + 1 & ")) + .99999 "
            AddParam(paramnumber, dq.value, SqlDbType.DateTime)
            m_ParamNumber += 1
            AddParam(m_ParamNumber, dq.value, SqlDbType.DateTime)
        Else
            MyBase.AddNotEqualsCondition(dq, paramnumber)
        End If
    End Sub
    ''' <summary>
    ''' The range runs from midnight of Value to the end of Endvalue's day, so both end days are
    ''' fully included.
    ''' </summary>
    Protected Overrides Sub AddBetweenCondition(ByVal dq As DataQueryCriteria, paramnumber As Integer)
        If dq.TruncDate Then
            m_QueryString &= " " & dq.GetFullColumnName & " between trunc(" & m_ParamPrefix & paramnumber.ToString & ") and to_date(trunc(" & m_ParamPrefix & paramnumber + 1 & ")) + .99999 "
            AddParam(paramnumber, dq.value, SqlDbType.DateTime)
            m_ParamNumber += 1
            AddParam(m_ParamNumber, dq.Endvalue, SqlDbType.DateTime)
        Else
            MyBase.AddBetweenCondition(dq, paramnumber)
        End If
    End Sub
    ''' <summary>
    ''' Anything before midnight of the value's day qualifies.
    ''' </summary>
    Protected Overrides Sub AddLessThanCondition(ByVal dq As DataQueryCriteria, paramnumber As Integer)
        If dq.TruncDate Then
            m_QueryString &= " " & dq.GetFullColumnName & " < trunc(" & m_ParamPrefix & paramnumber.ToString & ")"
            AddParam(paramnumber, dq.value, SqlDbType.DateTime)
        Else
            MyBase.AddLessThanCondition(dq, paramnumber)
        End If
    End Sub
    ''' <summary>
    ''' Includes the whole day up to about 23:59:59.
    ''' </summary>
    Protected Overrides Sub AddLessThanOrEqualToCondition(ByVal dq As DataQueryCriteria, paramnumber As Integer)
        If dq.TruncDate Then
            m_QueryString &= " " & dq.GetFullColumnName & " <= to_date(trunc(" & m_ParamPrefix & paramnumber.ToString & ")) + .99999"
            AddParam(paramnumber, dq.value, SqlDbType.DateTime)
        Else
            MyBase.AddLessThanOrEqualToCondition(dq, paramnumber)
        End If
    End Sub
End Class
