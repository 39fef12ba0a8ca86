' Exception for a failed sign-in whose Message is always the same fixed text.
Imports System

Public Class LoginException
    Inherits Exception

    Public Sub New()
        MyBase.New()

    End Sub

    Public Overrides ReadOnly Property Message() As String
        Get
            Return "Invalid Username or Password"
        End Get
    End Property

End Class
