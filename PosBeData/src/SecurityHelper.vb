' Decrypts a stored, encrypted email password with DataSecurity and returns it as a read-only
' SecureString.
Imports System.Security

Public Class SecurityHelper
    Public Sub New()

    End Sub

    Public Function GetEmailPassword(EmailPass As String) As SecureString
        Dim dcs As New DataSecurity
        Dim sstring As SecureString = dcs.DecryptData(EmailPass)
        sstring.MakeReadOnly()
        Return sstring

    End Function
End Class
