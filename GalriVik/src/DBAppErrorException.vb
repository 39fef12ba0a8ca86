Imports System

Public Class DBAppErrorException
    Inherits Exception
    Private m_Msg As String = String.Empty
    Public Sub New(ByVal msg As String)
        m_Msg = msg

        ' When a line feed appears at or after index 11, only the text from index 11 up to it
        ' is kept. Otherwise the message is kept whole.
        Dim Pos As Integer = m_Msg.IndexOf(ControlChars.Lf)
        If Pos >= 11 Then
            m_Msg = m_Msg.Substring(11, Pos - 11)
        End If

    End Sub

    Public Overrides ReadOnly Property Message() As String
        Get
            Return m_Msg
        End Get
    End Property

End Class
