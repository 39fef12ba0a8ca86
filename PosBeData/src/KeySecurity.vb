Imports System.Security.Cryptography
Imports System.Security.Policy
Imports Newtonsoft.Json
Friend Class KeySecurity


    ''' <summary>
    ''' Handles two key formats: a JSON key carrying an RSA signature, or a plain string that is
    ''' decoded into a number and checked by divisibility. The result can be Nothing if JSON
    ''' deserialization yields Nothing.
    ''' </summary>
    Friend Function IsValidKey(key As String, dm As DataManager) As AuthKey

        Dim authkey As AuthKey = Nothing

        ' The marker `","sig":"` ends the signed part of a JSON key, and its presence selects the
        ' JSON path.
        If key.IndexOf(""",""sig"":""") >= 0 Then
            'json file based key
            Try
                Dim sha As SHA256 = SHA256.Create()
                ' The signed data is everything before the marker with each "{" removed, hashed
                ' with SHA-256 over the system default encoding, so the signer must hash exactly
                ' these bytes.
                Dim hashValue As Byte() = sha.ComputeHash(System.Text.Encoding.Default.GetBytes(key.Substring(0, key.IndexOf(""",""sig"":""")).Replace("{", "")))

                Dim rs As RSACryptoServiceProvider = New RSACryptoServiceProvider()

                ' Import the key blob
                Dim publickey As String = "YOUR_RSA_KEY_BLOB_BASE64"
                ' A malformed Base64 value or key blob throws here and is handled by the Catch
                ' below.
                rs.ImportCspBlob(Convert.FromBase64String(publickey))

                ' verify the signature
                Dim rsDeformatter As RSAPKCS1SignatureDeformatter = New RSAPKCS1SignatureDeformatter(rs)
                rsDeformatter.SetHashAlgorithm("SHA256")

                authkey = JsonConvert.DeserializeObject(Of AuthKey)(key)
                ' The sig field must be Base64 of a PKCS#1 signature over the hash computed above.
                If authkey IsNot Nothing AndAlso rsDeformatter.VerifySignature(hashValue, Convert.FromBase64String(authkey.sig)) Then
                    authkey.isvalid = True
                    If authkey.inventory Then
                        'support inventory
                    Else
                        'support pos
                    End If
                End If

            Catch ex As Exception
                ' Any exception, such as bad JSON, bad Base64 or a bad blob, yields a fresh
                ' AuthKey marked invalid.
                authkey = New AuthKey
                authkey.isvalid = False
            End Try

        Else
            ' Each character's position in this table is its digit value, in a base equal to the
            ' table length.
            Dim myint As Int64 = IntFromstring(key, New Char() {"2", "7", "9", "0", "D", "A", "1", "6", "3", "8", "5", "B", "C", "4", "E",
                                                                "R", "G", "H", "I", "W", "K", "L", "M", "N", "O", "P", "Q", "F", "S", "T",
                                                                "U", "V", "J", "X", "Y", "Z", "s", "b", "c", "d", "q", "f", "g", "h", "i",
                                                                "j", "k", "l", "m", "n", "o", "p", "e", "r", "a", "t", "u", "v", "w", "x",
                                                                "y", "z", "!", """", "#", "$", "%", "&", "'", "(", ")", "*", "+", ",", "-",
                                                                ".", "/", "{", "|", "}"}, dm)

            Dim lefthalf As String = String.Empty
            Dim rightstring As String = myint.ToString.PadLeft(15, "0")
            Dim rightcut As String = myint.ToString().PadLeft(15, "0")
            Dim leftint As Integer = 0
            Dim rightint As Int64 = 0

            ' Each pass takes the character right after the first one from the shrinking string.
            ' For "123456789012345", lefthalf becomes "2468024" and rightstring "13579135".
            For index = 0 To 6
                lefthalf &= rightstring.Substring(index + 1, 1)
                rightstring = rightstring.Remove(index + 1, 1)
            Next

            leftint = lefthalf
            rightint = rightstring

            authkey = New AuthKey
            ' A difference divisible by 7 marks a POS key, otherwise one divisible by 5 marks an
            ' inventory key. For 13579135 - 2468024 = 11111111, neither holds, so isvalid keeps
            ' its default.
            If Not ((rightint - leftint) Mod 7 <> 0) Then
                authkey.isvalid = True
                authkey.inventory = False
            Else
                If Not ((rightint - leftint) Mod 5 <> 0) Then
                    authkey.isvalid = True
                    authkey.inventory = True
                End If
            End If


        End If

        Return authkey
    End Function
    ''' <summary>
    ''' Reads the string as a number with the last character least significant. Characters not in
    ''' the table count as 0. An overflow or other error is logged and returns 0.
    ''' </summary>
    Private Function IntFromstring(value As String, baseChars() As Char, dm As DataManager) As Int64
        Dim result As Int64 = 0

        Dim targetBase As Integer = baseChars.Length

        Try
            For i = 0 To value.Length - 1
                Dim valInt As Integer = 0
                For j = 0 To targetBase - 1
                    If baseChars(j) = Convert.ToChar(value.Substring(value.Length - (i + 1), 1)) Then
                        valInt = j
                        Exit For
                    End If
                Next

                If i = 0 Then
                    result += valInt
                Else
                    Dim pow As Decimal
                    pow = targetBase
                    ' Math.Pow returns a Double, which is stored back into the Decimal.
                    pow = Math.Pow(pow, i)

                    result += pow * valInt
                End If
            Next
        Catch ex As Exception
            Logging.WriteException("Could not get int from key string. Message: ", ex, dm)
            Return 0
        End Try

        Return result
    End Function
End Class
