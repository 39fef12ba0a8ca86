''' <summary>
''' Encrypts the passwords and other secret values that are stored in settings and vendor rows, and
''' gives them back as a SecureString. The key is derived from the DataSecurityKey application
''' setting, so every station that shares a database must carry the same value. The stored form is
''' Base64 of IV, AES cipher text and an HMAC-SHA256 over both. DecryptData throws on any text that
''' is not in that form under this key; callers rely on that to tell stored cipher text from newly
''' typed plain text.
''' </summary>
Public Class DataSecurity

    Private Const KeySettingName As String = "DataSecurityKey"
    Private Const IvLength As Integer = 16
    Private Const MacLength As Integer = 32

    ''' <summary>
    ''' Nothing is encrypted as an empty string.
    ''' </summary>
    Public Function EncryptData(ByVal plainText As String) As String
        Dim encKey As Byte() = Nothing
        Dim macKey As Byte() = Nothing
        GetKeys(encKey, macKey)

        Using aes As System.Security.Cryptography.Aes = System.Security.Cryptography.Aes.Create()
            aes.Key = encKey
            aes.GenerateIV()
            Dim plainBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(If(plainText, String.Empty))
            Dim cipherBytes As Byte()
            Using enc As System.Security.Cryptography.ICryptoTransform = aes.CreateEncryptor()
                cipherBytes = enc.TransformFinalBlock(plainBytes, 0, plainBytes.Length)
            End Using

            Dim body(IvLength + cipherBytes.Length - 1) As Byte
            Buffer.BlockCopy(aes.IV, 0, body, 0, IvLength)
            Buffer.BlockCopy(cipherBytes, 0, body, IvLength, cipherBytes.Length)

            Dim mac As Byte()
            Using hmac As New System.Security.Cryptography.HMACSHA256(macKey)
                mac = hmac.ComputeHash(body)
            End Using

            Dim stored(body.Length + MacLength - 1) As Byte
            Buffer.BlockCopy(body, 0, stored, 0, body.Length)
            Buffer.BlockCopy(mac, 0, stored, body.Length, MacLength)
            Return Convert.ToBase64String(stored)
        End Using
    End Function

    ''' <summary>
    ''' Throws FormatException for text that is not Base64 and CryptographicException for text that
    ''' is too short or whose HMAC does not match, so plain text is never taken for cipher text.
    ''' </summary>
    Public Function DecryptData(ByVal cipherText As String) As System.Security.SecureString
        Dim encKey As Byte() = Nothing
        Dim macKey As Byte() = Nothing
        GetKeys(encKey, macKey)

        Dim stored As Byte() = Convert.FromBase64String(cipherText)
        ' At least one AES block of cipher text sits between the IV and the HMAC.
        If stored.Length < IvLength + 16 + MacLength Then
            Throw New System.Security.Cryptography.CryptographicException("The value is not encrypted data.")
        End If

        Dim bodyLength As Integer = stored.Length - MacLength
        Dim mac As Byte()
        Using hmac As New System.Security.Cryptography.HMACSHA256(macKey)
            mac = hmac.ComputeHash(stored, 0, bodyLength)
        End Using
        ' Every byte is compared, whatever the first difference, so the time taken tells nothing.
        Dim diff As Integer = 0
        For i As Integer = 0 To MacLength - 1
            diff = diff Or (mac(i) Xor stored(bodyLength + i))
        Next
        If diff <> 0 Then
            Throw New System.Security.Cryptography.CryptographicException("The value is not encrypted data, or was encrypted with another key.")
        End If

        Dim iv(IvLength - 1) As Byte
        Buffer.BlockCopy(stored, 0, iv, 0, IvLength)
        Dim plainBytes As Byte()
        Using aes As System.Security.Cryptography.Aes = System.Security.Cryptography.Aes.Create()
            aes.Key = encKey
            aes.IV = iv
            Using dec As System.Security.Cryptography.ICryptoTransform = aes.CreateDecryptor()
                plainBytes = dec.TransformFinalBlock(stored, IvLength, bodyLength - IvLength)
            End Using
        End Using

        Dim result As New System.Security.SecureString()
        For Each c As Char In System.Text.Encoding.UTF8.GetChars(plainBytes)
            result.AppendChar(c)
        Next
        Array.Clear(plainBytes, 0, plainBytes.Length)
        Return result
    End Function

    ''' <summary>
    ''' Derives a 32-byte AES key and a separate 32-byte HMAC key from the DataSecurityKey setting.
    ''' </summary>
    Private Sub GetKeys(ByRef encKey As Byte(), ByRef macKey As Byte())
        Dim passphrase As String = System.Configuration.ConfigurationManager.AppSettings(KeySettingName)
        If String.IsNullOrEmpty(passphrase) Then
            Throw New InvalidOperationException("The " & KeySettingName & " application setting is missing, so secret values cannot be encrypted or decrypted.")
        End If
        Using derive As New System.Security.Cryptography.Rfc2898DeriveBytes(passphrase, System.Text.Encoding.UTF8.GetBytes("PosBeData.DataSecurity"), 10000)
            encKey = derive.GetBytes(32)
            macKey = derive.GetBytes(32)
        End Using
    End Sub

End Class
