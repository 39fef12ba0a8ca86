''' <summary>
''' Where and as whom a supplier exchange signs in: the service address, the software's own login
''' and the store's customer login at the supplier.
''' </summary>
Public Class XChangeSettings

    Public Property EndpointAddressURL As String
    Public Property SoftwareUsername As String
    Public Property SoftwarePassword As String
    Public Property CustomerUsername As String
    Public Property CustomerPassword As String

End Class
