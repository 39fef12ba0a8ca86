' Wraps a date read from the database together with an explicit null flag. Nothing or DBNull sets
' IsNull. Any other value goes through CDate and OracleDate into Value. ToString gives "" for a
' null date.
Imports Devart.Data.Oracle

Public Class DbDate

    Private m_Date As Object
    Private m_IsNull As Boolean = False

    Public Sub New()

    End Sub

    Public Sub New(ByVal DbValue As Object)
        If DbValue Is Nothing OrElse DbValue Is DBNull.Value Then
            Me.IsNull = True
        Else
            ' CDate throws InvalidCastException for values it cannot convert, such as non-date
            ' text.
            Dim d As New OracleDate(CDate(DbValue))
            If d.IsNull Then
                Me.IsNull = True
            Else
                Me.Value = d.Value
            End If
        End If
    End Sub

    Public Property Value() As Date
        Get
            ' CDate(Nothing) gives the default Date. After the parameterless constructor, IsNull
            ' is False and ToString returns the text of that minimum date.
            Return CDate(m_Date)
        End Get
        Set(ByVal value As Date)
            m_Date = value
        End Set
    End Property

    Public Property IsNull() As Boolean
        Get
            Return m_IsNull
        End Get
        Set(ByVal value As Boolean)
            m_IsNull = value
        End Set
    End Property

    Public Overrides Function ToString() As String
        Dim result As String = ""
        If IsNull = False Then
            Try
                result = Value.ToString
            Catch ex As InvalidCastException

            End Try
        End If
        Return result
    End Function
End Class
