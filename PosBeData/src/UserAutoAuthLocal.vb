''' <summary>
''' Holds a user ID and a key string as two plain read-write properties with no validation or logic;
''' both stay Nothing until assigned.
''' </summary>
Public Class UserAutoAuthLocal

#Region "Private member variables"
    Private _UserId As String
    Private _Key As String
#End Region

#Region "Properties"
    Property UserId() As String
        Get
            Return _UserId
        End Get
        Set(ByVal Value As String)
            _UserId = Value
        End Set
    End Property
    Property Key() As String
        Get
            Return _Key
        End Get
        Set(ByVal Value As String)
            _Key = Value
        End Set
    End Property
#End Region

End Class
