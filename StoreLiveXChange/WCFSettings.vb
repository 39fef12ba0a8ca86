''' <summary>
''' Sign-in and addresses of the version 2 supplier service: the token address, the client
''' credentials, and the base address and environment that the item requests go to.
''' </summary>
Public Class WCFSettings

    Public Property WCFLoginURL As String
    Public Property WCFURLBase As String
    Public Property WCFURLENV As String
    Public Property WCFClientID As String
    Public Property WCFClientSecret As String

End Class
