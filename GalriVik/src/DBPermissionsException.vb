' Exception that carries the SQL text of a refused operation; Message is always the same fixed
' text, and the SQL is available only through Sql.
Imports System

Public Class DBPermissionsException
    Inherits Exception

    Private m_Sql As String = String.Empty
    Public Sub New(ByVal Sql As String)
        m_Sql = Sql
    End Sub

    Public Overrides ReadOnly Property Message() As String
        Get
            Return "Insufficient Permsissions to Perform This Operation"
        End Get
    End Property

    Public ReadOnly Property Sql() As String
        Get
            Return m_Sql
        End Get
    End Property

End Class
