''' <summary>
''' Wraps a string read from the database together with an explicit null flag. Nothing or DBNull
''' sets IsNull and leaves Value as Nothing; anything else is stored through CStr. ToString returns
''' String.Empty for a null string. After the parameterless constructor, IsNull is False and both
''' Value and ToString return Nothing.
''' </summary>
Public Class DbString
    Private m_String As Object
    Private m_IsNull As Boolean = False

    Public Sub New()

    End Sub

    Public Sub New(ByVal DbValue As Object)
        If DbValue Is Nothing OrElse DbValue Is DBNull.Value Then
            Me.IsNull = True
        Else
            Value = CStr(DbValue)
        End If
    End Sub

    Public Property Value() As String
        Get
            Return CStr(m_String)
        End Get
        Set(ByVal value As String)
            m_String = value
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
        If IsNull = False Then
            Return CStr(m_String)
        Else
            Return String.Empty
        End If
    End Function
End Class
