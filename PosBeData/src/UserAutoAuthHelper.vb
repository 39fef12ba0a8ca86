' Manages automatic sign-in for one user on the current Windows account and machine. It pairs a
' random key, kept in a JSON file under the app data folder, with the key's SHA-256 hash, kept in
' V_UserAutoAuth rows. CreateNewAutoAuth writes both halves, and ValidateAutoAuth later reads
' both, hashes the local key and compares the result with the stored hash. Database lookups filter
' on the current user id, Windows SID, machine name and an active flag. All methods share the
' DataManager field, which needs UserInfo set before the database or file-writing calls.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Windows.Forms
Imports Newtonsoft.Json
Imports PosCommon

Public Class UserAutoAuthHelper

#Region "Class Data"

    ''' <summary>
    ''' MakeSureDmHasAuth can replace this with a new instance, so later calls use that instance and
    ''' the caller's reference is not repointed.
    ''' </summary>
    Private m_dm As DataManager

#End Region

#Region " Constructors"

    Public Sub New(dm As DataManager)
        m_dm = dm
    End Sub

#End Region

    ''' <summary>
    ''' Does nothing without a DataManager. It creates UserInfo on first use and keeps UserAuth,
    ''' when present, on the same id.
    ''' </summary>
    Public Sub UpdateUserId(newId As Integer)
        If m_dm Is Nothing Then
            Exit Sub
        End If
        If (m_dm.UserInfo Is Nothing) Then
            m_dm.UserInfo = New UserInfo
        End If
        m_dm.UserInfo.UserId = newId
        If m_dm.UserAuth IsNot Nothing Then
            m_dm.UserAuth.UserId = newId
        End If
    End Sub

    ''' <summary>
    ''' None means a stored value was not valid Base64, which is kept distinct from a key that
    ''' decodes but does not match.
    ''' </summary>
    Public Enum ValidateAuthResult
        None
        Success
        FailedNoLocalKey
        FailedNoMatchInDb
        FailedInValidKey
    End Enum

    ''' <summary>
    ''' The local file is checked before the database is queried, and an active row must exist
    ''' before any decoding happens. Each failure therefore reports the earliest missing piece.
    ''' </summary>
    Public Function ValidateAutoAuth() As ValidateAuthResult
        Dim local = ReadFromAppData()

        If local Is Nothing Then
            Return ValidateAuthResult.FailedNoLocalKey
        End If

        Dim db = ReadFromDb()

        If db Is Nothing Then
            Return ValidateAuthResult.FailedNoMatchInDb
        End If

        Dim hash As Byte()
        Dim key As Byte()

        Try
            hash = Convert.FromBase64String(db.Hash_TX)
            key = Convert.FromBase64String(local.Key)
        Catch
            Return ValidateAuthResult.None
        End Try

        If ValidateKeyAgainstHash(hash, key) Then
            Return ValidateAuthResult.Success
        End If

        Return ValidateAuthResult.FailedInValidKey

    End Function

    ''' <summary>
    ''' Hashes the raw key and compares the result byte by byte with the stored hash. A 32-byte key
    ''' gives a 32-byte SHA-256 digest, so a stored hash of any other length fails at the length
    ''' check before the loop.
    ''' </summary>
    Private Function ValidateKeyAgainstHash(hash As Byte(), key As Byte()) As Boolean
        Dim keyHash = HashKey(key)
        If hash Is Nothing OrElse keyHash Is Nothing Then
            Return False
        End If
        If hash.Length <> keyHash.Length Then
            Return False
        End If
        For i As Integer = 0 To hash.Length - 1
            If hash(i) <> keyHash(i) Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' A usable DataManager is ensured first. The local key file is then removed and the matching
    ''' rows are marked inactive, and validation fails if either half is gone.
    ''' </summary>
    Public Sub DisableAutoAuth()
        MakeSureDmHasAuth()
        DeleteFromAppData()
        DeactivateInDb()
    End Sub

    ''' <summary>
    ''' Only the hash reaches the database, while the raw key lives solely in the local file.
    ''' Calling this again replaces the local key and overwrites the hash in the newest active row.
    ''' </summary>
    Public Sub CreateNewAutoAuth()
        Dim key = GenerateSecureKey()
        WriteToAppData(key)
        Dim hash = HashKey(key)
        CreateNewAutoAuthInDb(hash)
    End Sub

    Private Sub CreateNewAutoAuthInDb(hash As Byte())
        Dim col As New V_UserAutoAuthCollection(m_dm)
        col.Query.SetWhere_UserId_Equals(m_dm.UserInfo.UserId)
        col.Query.SetWhere_Windows_SID_TX_Equals(System.Security.Principal.WindowsIdentity.GetCurrent.User.Value)
        col.Query.SetWhere_Machine_Name_TX_Equals(System.Environment.MachineName)
        col.Query.SetWhere_Activ_YN_Equals(DbYnHelper.ToYN(True))
        col.LoadDataUsingQuery()
        Dim row As V_UserAutoAuth
        ' Index 0 is used both when no row matched and as the starting point of the newest-row
        ' search.
        Dim rowIndex As New Integer()
        rowIndex = 0
        If col.Count = 0 Then
            row = col.NewV_UserAutoAuth
        Else
            ' With several active rows, the row with the latest Creat_DT is reused. For example,
            ' creation days 1, 3 and 2 pick index 1. The search starts from Date's default value,
            ' and ties keep the earlier index.
            If col.Count > 1 Then
                Dim mostRecentRowIndex As New Integer()
                mostRecentRowIndex = 0
                Dim mostRecentTime As New Date()
                For i = 0 To col.Count - 1
                    If col.Item(i).Creat_DT > mostRecentTime Then
                        mostRecentRowIndex = i
                        mostRecentTime = col.Item(i).Creat_DT.Value
                    End If
                Next
                rowIndex = mostRecentRowIndex
            End If
        End If
        ' The identifying columns are written as well, so a newly created row matches the same
        ' filters that ReadFromDb applies.
        col.Item(rowIndex).UserId = m_dm.UserInfo.UserId
        col.Item(rowIndex).Hash_TX = Convert.ToBase64String(hash)
        col.Item(rowIndex).Windows_SID_TX = System.Security.Principal.WindowsIdentity.GetCurrent.User.Value
        col.Item(rowIndex).Machine_Name_TX = System.Environment.MachineName
        col.Item(rowIndex).Activ_YN = DbYnHelper.ToYN(True)
        col.Update()
    End Sub

    ''' <summary>
    ''' Returns Nothing when no active row matches. Otherwise it returns the single row, or the one
    ''' with the latest Creat_DT, keeping the earlier row on ties.
    ''' </summary>
    Private Function ReadFromDb() As V_UserAutoAuth
        Dim col As New V_UserAutoAuthCollection(m_dm)
        col.Query.SetWhere_UserId_Equals(m_dm.UserInfo.UserId)
        col.Query.SetWhere_Windows_SID_TX_Equals(System.Security.Principal.WindowsIdentity.GetCurrent.User.Value)
        col.Query.SetWhere_Machine_Name_TX_Equals(System.Environment.MachineName)
        col.Query.SetWhere_Activ_YN_Equals(DbYnHelper.ToYN(True))
        col.LoadDataUsingQuery()
        If col.Count > 0 Then
            If col.Count > 1 Then
                Dim RowToUse As V_UserAutoAuth = Nothing
                For Each autoAuth As V_UserAutoAuth In col
                    If RowToUse Is Nothing Then
                        RowToUse = autoAuth
                        Continue For
                    End If
                    If CBool(autoAuth.Creat_DT > RowToUse.Creat_DT) Then
                        RowToUse = autoAuth
                    End If
                Next
                Return RowToUse
            Else
                Return col.Item(0)
            End If
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Every matching active row is switched off, not only the newest, so ReadFromDb finds nothing
    ''' afterwards.
    ''' </summary>
    Private Sub DeactivateInDb()
        MakeSureDmHasAuth()
        Dim col As New V_UserAutoAuthCollection(m_dm)
        col.Query.SetWhere_UserId_Equals(m_dm.UserInfo.UserId)
        col.Query.SetWhere_Windows_SID_TX_Equals(System.Security.Principal.WindowsIdentity.GetCurrent.User.Value)
        col.Query.SetWhere_Machine_Name_TX_Equals(System.Environment.MachineName)
        col.Query.SetWhere_Activ_YN_Equals(DbYnHelper.ToYN(True))
        col.LoadDataUsingQuery()
        If col.Count > 0 Then
            For Each autoAuth As V_UserAutoAuth In col
                autoAuth.Activ_YN = DbYnHelper.ToYN(False)
            Next
        End If
        col.Update()
    End Sub

    ''' <summary>
    ''' Stores the user id beside the Base64 key, which is 44 characters for 32 bytes. The directory
    ''' is created before writing, and any existing file is overwritten.
    ''' </summary>
    Private Sub WriteToAppData(key As Byte())

        Dim local As New UserAutoAuthLocal
        local.UserId = m_dm.UserInfo.UserId
        local.Key = Convert.ToBase64String(key)

        Dim tempFile = GetAuthFilePath()

        Dim jsonString As String = JsonConvert.SerializeObject(local)

        m_dm.CreateAppDataDirectory()

        File.WriteAllText(tempFile, jsonString)

    End Sub

    ''' <summary>
    ''' Returns Nothing when the file is absent, which ValidateAutoAuth reports as FailedNoLocalKey.
    ''' </summary>
    Public Function ReadFromAppData() As UserAutoAuthLocal
        Dim path As String = GetAuthFilePath()

        If File.Exists(path) Then
            Return JsonConvert.DeserializeObject(Of UserAutoAuthLocal)(File.ReadAllText(path))
        End If

        Return Nothing

    End Function

    Private Sub DeleteFromAppData()
        Dim path As String = GetAuthFilePath()

        If File.Exists(path) Then
            File.Delete(path)
        End If
    End Sub

    ''' <summary>
    ''' Fills 32 bytes, indices 0 to 31, from the cryptographic random number generator.
    ''' </summary>
    Private Function GenerateSecureKey() As Byte()
        Dim key As Byte()
        ReDim key(31)

        Using rng = New RNGCryptoServiceProvider()
            rng.GetBytes(key)
        End Using

        Return key

    End Function

    Private Function HashKey(key As Byte()) As Byte()
        Using hasher As SHA256 = System.Security.Cryptography.SHA256.Create()
            Return hasher.ComputeHash(key)
        End Using
    End Function

    Public Function AuthFileExists() As Boolean
        Return File.Exists(GetAuthFilePath())
    End Function

    ''' <summary>
    ''' The file name is fixed, so each app data folder holds at most one key file.
    ''' </summary>
    Public Function GetAuthFilePath()
        Return System.IO.Path.Combine(m_dm.GetAppDataPath(), "user_auto_auth.json")
    End Function

    ''' <summary>
    ''' Stamps Last_Login_DT on the newest matching active row. Any exception is caught and shown in
    ''' a message box, so a logging failure does not interrupt the login.
    ''' </summary>
    Public Sub WriteSuccessfulLogin()
        Try
            MakeSureDmHasAuth()
            m_dm.UserAuth.UserId = m_dm.UserInfo.UserId
            Dim col As New V_UserAutoAuthCollection(m_dm)
            col.Query.SetWhere_UserId_Equals(m_dm.UserInfo.UserId)
            col.Query.SetWhere_Windows_SID_TX_Equals(System.Security.Principal.WindowsIdentity.GetCurrent.User.Value)
            col.Query.SetWhere_Machine_Name_TX_Equals(System.Environment.MachineName)
            col.Query.SetWhere_Activ_YN_Equals(DbYnHelper.ToYN(True))
            col.LoadDataUsingQuery()
            If col.Count > 0 Then
                Dim rowIndex As New Integer()
                rowIndex = 0
                If col.Count > 1 Then
                    For i = 0 To col.Count - 1
                        ' The loop skips comparing the current best row with itself. For example,
                        ' dates 5, 2, 7 move rowIndex to 0, then 0, then 2.
                        If i <> rowIndex Then
                            If col.Item(i).Creat_DT > col.Item(rowIndex).Creat_DT Then
                                rowIndex = i
                            End If
                        End If
                    Next
                End If
                col.Item(rowIndex).Last_Login_DT = Date.Now()
                col.Update()
            End If
        Catch ex As Exception
            MessageBox.Show($"Failed to log the date of the login.{vbCrLf}{vbCrLf}""{ex.Message}""")
        End Try
    End Sub

    ''' <summary>
    ''' Deactivates the first row returned by the query and records when, where and by which Windows
    ''' account the failure happened. The local key file is deleted even when no row matched, so
    ''' auto sign-in must be created again.
    ''' </summary>
    Public Sub WriteFailedLogin()
        MakeSureDmHasAuth()
        Dim data As New V_UserAutoAuthCollection(m_dm)
        data.Query.SetWhere_UserId_Equals(m_dm.UserInfo.UserId)
        data.Query.SetWhere_Windows_SID_TX_Equals(System.Security.Principal.WindowsIdentity.GetCurrent.User.Value)
        data.Query.SetWhere_Machine_Name_TX_Equals(System.Environment.MachineName)
        data.Query.SetWhere_Activ_YN_Equals(DbYnHelper.ToYN(True))
        data.LoadDataUsingQuery()
        If data.Count > 0 Then
            data.Item(0).Activ_YN = DbYnHelper.ToYN(False)
            data.Item(0).Last_Fail_DT = Date.Now()
            data.Item(0).Last_Fail_Machine_Name_TX = System.Environment.MachineName
            data.Item(0).Last_Fail_Windows_Username_TX = System.Security.Principal.WindowsIdentity.GetCurrent().Name
            data.Update()
        End If
        DeleteFromAppData()
    End Sub

    ''' <summary>
    ''' A missing UserAuth or a UserId of -1 leads to a new DataManager. It is built with a UserAuth
    ''' carrying the current user id and the old remote flag and endpoint, and UserInfo is carried
    ''' over so later queries keep the same user.
    ''' </summary>
    Private Sub MakeSureDmHasAuth()
        If m_dm.UserAuth Is Nothing OrElse m_dm.UserAuth.UserId = -1 Then
            Dim privAuth As New UserAuth()
            privAuth.UserId = m_dm.UserInfo.UserId
            Dim privUserInfo = m_dm.UserInfo
            m_dm = New DataManager(privAuth, m_dm.IsRemoteDataManager, m_dm.EndPointAddress)
            m_dm.UserInfo = privUserInfo
        End If
    End Sub

End Class
