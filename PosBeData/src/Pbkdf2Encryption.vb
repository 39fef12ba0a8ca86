''' <summary>
''' Gives the key that the salt lookups (GetUserSalt, GetUserWithDetailsSalt) send where the other
''' loads send a UserAuth, before any user is signed in. The server checks it; this side only
''' carries it. It is read from the Pbkdf2InitialString application setting, so every station
''' carries the value its server expects.
''' </summary>
Public Module Pbkdf2Encryption

    Private Const InitialStringSettingName As String = "Pbkdf2InitialString"

    ''' <summary>
    ''' Throws when the setting is missing, so no salt lookup goes out without a key.
    ''' </summary>
    Public Function GetInitialString() As String
        Dim initial As String = System.Configuration.ConfigurationManager.AppSettings(InitialStringSettingName)
        If String.IsNullOrEmpty(initial) Then
            Throw New InvalidOperationException("The " & InitialStringSettingName & " application setting is missing, so users' salts cannot be looked up.")
        End If
        Return initial
    End Function

End Module
