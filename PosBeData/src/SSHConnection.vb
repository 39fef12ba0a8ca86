Imports System.Runtime.InteropServices
Imports Renci.SshNet

''' <summary>
''' this is our wrapper class for managing an ssh connection to a remote server
''' </summary>
''' <remarks></remarks>
Public Class SSHConnection

    ''' <summary>
    ''' Only builds the client: the caller still has to call Connect and dispose of it.
    ''' </summary>
    Public Function GetNewSSHConnection(l As LocalSettings) As SshClient
        Dim ds As New DataSecurity
        ' DecryptData returns a SecureString here; the BSTR copy turns it into the plain string
        ' that SshClient needs.
        Dim pwd As IntPtr = Marshal.SecureStringToBSTR(ds.DecryptData(l.RemoteAccessPassword))
        Try
            Return New SshClient(l.RemoteAccessServerAddress, l.RemoteAccessUsername, CType(Marshal.PtrToStringUni(pwd), String))
        Finally
            Marshal.ZeroFreeBSTR(pwd)
        End Try
    End Function

End Class
