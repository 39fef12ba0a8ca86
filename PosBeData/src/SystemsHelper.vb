' Reports this machine's name and an IPv4 address taken from resolving the local host name through
' DNS.
Imports System.Net
Imports System.Net.Sockets

Public Class SystemsHelper

    Public Sub New()

    End Sub

    Public Function GetIPv4Address() As String
        Try
            GetIPv4Address = String.Empty

            Dim _strHostName = System.Net.Dns.GetHostName

            Dim _ipEntry As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(_strHostName)

            For Each _ipAddress As System.Net.IPAddress In _ipEntry.AddressList

                ' Each IPv4 match overwrites the previous one, so the last in AddressList wins;
                ' with none, the empty string is returned.
                If _ipAddress.AddressFamily = Sockets.AddressFamily.InterNetwork Then

                    GetIPv4Address = _ipAddress.ToString

                End If

            Next

            Return GetIPv4Address
        Catch ex As Exception
            ' A failed lookup gives Nothing, not the empty string.
            Return Nothing
        End Try

    End Function

    Function GetComputerName() As String
        Return My.Computer.Name

    End Function
End Class
