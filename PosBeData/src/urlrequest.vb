''' <summary>
''' This user defined class is used to create a urlrequest for cloud back office
''' </summary>
''' <remarks></remarks>
Public Class urlrequest

#Region "Private member variables"
    ''' <summary>
    ''' Stored as given, with no check that it is absolute or well formed.
    ''' </summary>
    Private _url As String
    ''' <summary>
    ''' Typed Object, so any value is accepted here; nothing converts it to JSON in this class.
    ''' </summary>
    Private _body As Object
#End Region

#Region "Properties"
    ''' <summary>
    ''' The url must be supplied with the concidering url
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property url() As String
        Get
            Return _url
        End Get
        Set(ByVal Value As String)
            _url = Value
        End Set
    End Property
    ''' <summary>
    ''' the json form string will parsed and send as a body data (optional since not all request need body)
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property body() As Object
        Get
            Return _body
        End Get
        Set(ByVal Value As Object)
            _body = Value
        End Set
    End Property
#End Region

End Class
