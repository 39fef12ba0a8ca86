' Adapts BaseQueryGenerator to SQLite. The constructor fills the inherited fields with a
' SQLiteCommand, the "@P" parameter prefix and the "||" concatenation operator. GetCommand builds
' the command in the base class and then appends a SQLite "limit" clause. Each condition override
' handles only criteria with TruncDate set. It writes date(column) and date(parameter) into
' m_QueryString and adds the matching numbered parameters to m_Cmd, so the names in the text must
' equal the names AddParam creates. Every other case goes to the base class. The two enums give
' the ways criteria are joined and the operators a criterion can use.
Imports System.Data.Common
Imports System.Data.SQLite

Public Class SqliteQueryGenerator
    Inherits BaseQueryGenerator

    Public Sub New()
        Dim cmd As New SQLiteCommand
        ' CommandTimeout is in seconds, so a query may run for two minutes before it is abandoned.
        cmd.CommandTimeout = 120
        m_Cmd = cmd
        m_ParamPrefix = "@P"
        ' "||" is SQLite's string concatenation operator; it is stored for the base class to use
        ' when it joins text.
        m_Catnator = "||"
    End Sub

    Public Overrides Function GetCommand(ByVal dq As DataQuery) As DbCommand
        Dim result = MyBase.GetCommand(dq)

        ' The row limit is added only when the text begins with exactly "Select", case
        ' included. For example, "Select a from t" with MaxRecords 10 becomes "Select a from t
        ' limit 10". Otherwise the text is left unchanged.
        If dq.MaxRecords > 0 Then
            ' The Length > 6 test means a text that is only "Select" gets no limit. The ordinal
            ' Substring comparison skips "SELECT" and any text with leading spaces.
            If result.CommandText.Length > 6 AndAlso result.CommandText.Substring(0, 6) = "Select" Then
                result.CommandText = result.CommandText + " limit " + dq.MaxRecords.ToString
            End If

        End If

        Return result
    End Function

    Protected Overrides Sub AddParam(paramNumber As Integer, Value As Object, DataType As String)
        Dim param As SQLiteParameter
        ' Only Case Else exists, so DataType never changes the parameter. For example, paramNumber
        ' 3 always yields "@P3".
        Select Case DataType
            Case Else
                param = New SQLiteParameter(m_ParamPrefix + paramNumber.ToString, Value)
        End Select
        param.Value = Value
        m_Cmd.Parameters.Add(param)

    End Sub

    Protected Overrides Sub AddParam(paramNumber As Integer, Value As Object, t As SqlDbType)
        ' The SqlDbType argument is not used; only the name and the value reach the command.
        Dim param = New SQLiteParameter(m_ParamPrefix + paramNumber.ToString)
        param.Value = Value
        m_Cmd.Parameters.Add(param)
    End Sub

    Protected Overrides Sub AddParam(paramName As String, Value As Object, DataType As String)
        Dim param As SQLiteParameter
        Select Case DataType
            Case Else
                ' Named parameters use a plain "@" rather than m_ParamPrefix. For example, "from"
                ' becomes "@from".
                param = New SQLiteParameter("@" + paramName, Value)
        End Select
        param.Value = Value
        m_Cmd.Parameters.Add(param)
    End Sub

    Protected Overrides Sub AddEqualsCondition(dq As DataQueryCriteria, paramnumber As Integer)
        ' Both bounds come from the same value, so the range spans one day: date() drops the
        ' time of day. The SQL names paramnumber+1 while the second parameter is named from
        ' m_ParamNumber after the increment. The two match only if m_ParamNumber equals
        ' paramnumber on entry.
        If dq.TruncDate Then
            m_QueryString += " date(" + dq.GetFullColumnName + ") between date(" + m_ParamPrefix + paramnumber.ToString + ") and date(" + _
               m_ParamPrefix + CStr(paramnumber + 1) + ") "
            AddParam(paramnumber, dq.value, SqlDbType.DateTime)
            ' This advances the shared counter past the extra parameter so later conditions do not
            ' reuse its name. For example, paramnumber 2 with a counter of 2 adds @P2 and @P3 and
            ' leaves the counter at 3.
            m_ParamNumber += 1
            AddParam(m_ParamNumber, dq.value, SqlDbType.DateTime)
        Else : MyBase.AddEqualsCondition(dq, paramnumber)
        End If
    End Sub

    Protected Overrides Sub AddGreaterThanOrEqualToCondition(dq As DataQueryCriteria, paramnumber As Integer)
        If dq.TruncDate Then
            ' A single bound needs one parameter, so the counter is not advanced here or in the
            ' other one-sided comparisons.
            m_QueryString += " date(" + dq.GetFullColumnName + ") >= date(" + m_ParamPrefix + paramnumber.ToString + ")"
            AddParam(paramnumber, dq.value, SqlDbType.DateTime)
        Else : MyBase.AddGreaterThanOrEqualToCondition(dq, paramnumber)
        End If
    End Sub

    Protected Overrides Sub AddGreaterThanCondition(dq As DataQueryCriteria, paramnumber As Integer)
        If dq.TruncDate Then
            m_QueryString += " date(" + dq.GetFullColumnName + ") > date(" + m_ParamPrefix + paramnumber.ToString + ")"
            AddParam(paramnumber, dq.value, SqlDbType.DateTime)
        Else : MyBase.AddGreaterThanCondition(dq, paramnumber)
        End If
    End Sub

    Protected Overrides Sub AddNotEqualsCondition(dq As DataQueryCriteria, paramnumber As Integer)
        If dq.TruncDate Then
            ' Comparing day against day excludes every row whose date falls on the given day,
            ' whatever its time.
            m_QueryString += " date(" + dq.GetFullColumnName + ") not between date(" + m_ParamPrefix + paramnumber.ToString + ") and date(" + _
                m_ParamPrefix + CStr(paramnumber + 1) + ") "
            AddParam(paramnumber, dq.value, SqlDbType.DateTime)
            m_ParamNumber += 1
            AddParam(m_ParamNumber, dq.value, SqlDbType.DateTime)
        Else : MyBase.AddNotEqualsCondition(dq, paramnumber)
        End If
    End Sub

    Protected Overrides Sub AddBetweenCondition(dq As DataQueryCriteria, paramnumber As Integer)
        If dq.TruncDate Then
            m_QueryString += " date(" + dq.GetFullColumnName + ") between date(" + m_ParamPrefix + paramnumber.ToString + ") and date(" + _
            m_ParamPrefix + CStr(paramnumber + 1) + ") "
            AddParam(paramnumber, dq.value, SqlDbType.DateTime)
            m_ParamNumber += 1
            ' The upper bound comes from Endvalue. Because both sides are cut to the day, the
            ' range includes the whole end day.
            AddParam(m_ParamNumber, dq.Endvalue, SqlDbType.DateTime)
        Else : MyBase.AddBetweenCondition(dq, paramnumber)
        End If
    End Sub

    Protected Overrides Sub AddLessThanCondition(dq As DataQueryCriteria, paramnumber As Integer)
        If dq.TruncDate Then
            ' Rows on the given day are excluded, because only whole days are compared.
            m_QueryString += " date(" + dq.GetFullColumnName + ") < date(" + m_ParamPrefix + paramnumber.ToString + ")"
            AddParam(paramnumber, dq.value, SqlDbType.DateTime)
        Else : MyBase.AddLessThanCondition(dq, paramnumber)
        End If
    End Sub

    Protected Overrides Sub AddLessThanOrEqualToCondition(dq As DataQueryCriteria, paramnumber As Integer)
        If dq.TruncDate Then
            ' Rows on the given day are included, whatever their time of day.
            m_QueryString += " date(" + dq.GetFullColumnName + ") <= date(" + m_ParamPrefix + paramnumber.ToString + ")"
            AddParam(paramnumber, dq.value, SqlDbType.DateTime)
        Else : MyBase.AddLessThanOrEqualToCondition(dq, paramnumber)
        End If
    End Sub


End Class


''' <summary>
''' The leading underscores are needed because And and Or are reserved words in Visual Basic.
''' </summary>
Public Enum DataQueryCriteriaCondition
    _And
    _Or
End Enum

''' <summary>
''' Operators a single criterion can apply; IsNull and IsNotNull need no value, and Between also
''' uses an end value.
''' </summary>
Public Enum DataqueryOps
    _Equals
    Startswith
    Contains
    EndsWith
    IsNull
    IsNotNull
    Between
    GreaterThan
    LessThan
    GreaterThanOrEqualTo
    LessThanOrEqualTo
    NotEqual
    InQuery
    NotInQuery
End Enum
