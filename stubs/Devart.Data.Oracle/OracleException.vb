' Stand-in for Devart.Data.Oracle.OracleException (the Oracle driver, not served here): the error
' of the SQLite database behind the connection.

''' <summary>
''' A database error. The message is the database's own text (the first line System.Data.SQLite
''' puts before it, naming the result code, is left off). Code is the number after "ORA-" when
''' the message holds one (as a message raised by a trigger may), else the SQLite result code.
''' </summary>
Public Class OracleException
    Inherits DbException

    Private m_Code As Integer

    Friend Sub New(ByVal inner As SQLiteException)
        MyBase.New(Text.RegularExpressions.Regex.Replace(inner.Message, "^[^\n]*\n", ""), inner)
        Dim m As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(inner.Message, "ORA-(\d+)")
        If m.Success Then
            m_Code = CInt(m.Groups(1).Value)
        Else
            m_Code = inner.ErrorCode
        End If
    End Sub

    Public ReadOnly Property Code() As Integer
        Get
            Return m_Code
        End Get
    End Property
End Class
