' Records, checks and ends manager sessions in the ManagerSession table for a point-of-sale login.
' VerifyAndClaimSession drives the flow: it calls ManagerSessionLogin, which first runs
' ManagerSessionLogout and then inserts a fresh active row, and then tests the license key for
' register count, manager seats and subscription expiry. Results come back as status strings, and
' DisplayMessage and SessionCol are left on the instance for the caller when register or manager
' limits are exceeded. A row counts as live while LogOut_DT is null and Active_YN is "Y", and rows
' are matched to a DataManager through its session hash.
Imports PosCommon
Public Class ManagerSessionBaseHelper
    Public Property DisplayMessage As String
    Public Property SessionCol As ManagerSessionCollection = Nothing
    Public Sub ManagerSessionLogin(ByVal dm As DataManager, ByVal sessionCode As SessionType)
        'Login
        Dim logoutReason As String = "Manager Session Re-Login"
        ' Logging out first closes any live row carrying dm.SessionHash, plus hashless and idle
        ' rows, so repeated logins from one DataManager do not leave several open rows.
        ManagerSessionLogout(dm, logoutReason)
        Dim mgrSessioncol As New ManagerSessionCollection(dm)
        Dim actvMgrSession As ManagerSession = mgrSessioncol.NewManagerSession
        actvMgrSession.Emp_ID = dm.UserInfo.UserId
        actvMgrSession.Store_ID = dm.UserInfo.Store_ID
        actvMgrSession.Login_DT = Now

        ' The string comparison is exact, so a missing BuildLive key or any value other than
        ' "TRUE" stores only the upper-cased machine name.
        If System.Configuration.ConfigurationManager.AppSettings("BuildLive") = "TRUE" Then
            actvMgrSession.Computer_Name_TX = My.Computer.Name.ToUpper + ":" + My.Computer.Info.OSPlatform.ToString
        Else
            actvMgrSession.Computer_Name_TX = My.Computer.Name.ToUpper
        End If

        actvMgrSession.Active_YN = "Y"
        actvMgrSession.IP_Address_TX = dm.GetIPAddress
        actvMgrSession.Windows_User_TX = Environment.UserName
        actvMgrSession.Last_Query_DT = Now
        actvMgrSession.Session_Code_TX = sessionCode.ToString.ToUpper
        ' An existing authentication hash is reused; otherwise a number derived from the current
        ' time becomes the hash and is copied to dm.SessionHash after saving, so later logouts can
        ' find this row.
        If dm.UserAuth IsNot Nothing AndAlso Not String.IsNullOrEmpty(dm.UserAuth.SessionHash) Then
            actvMgrSession.Session_Hash_TX = dm.UserAuth.SessionHash
            mgrSessioncol.Update()
        Else
            actvMgrSession.Session_Hash_TX = Math.Abs(Now.GetHashCode)
            mgrSessioncol.Update()
            dm.SessionHash = actvMgrSession.Session_Hash_TX
            ' Objects are loaded only once per DataManager; later logins skip this.
            If dm.DataObjectsLoaded = False Then dm.LoadNewObjects()
        End If

    End Sub


    ''' <summary>
    ''' The checks run in order, and a later failing check overwrites an earlier result, so the last
    ''' failure decides the returned string. Register and expiry failures log the new session out
    ''' again, while a manager-seat shortfall only sets the result.
    ''' </summary>
    Public Function VerifyAndClaimSession(ByVal dm As DataManager, ByVal sessionCode As SessionType) As String
        Dim resultString As String = "SUCCESS"
        ManagerSessionLogin(dm, sessionCode)
        If Not dm.AuthKey.isvalid Then
            resultString = "LICENSEINVALID"
            Dim logOutReason As String = "Invalid License"
            ManagerSessionLogout(dm, logOutReason)
        Else
            ' An empty posusers value skips the register check entirely.
            If dm.AuthKey.posusers <> String.Empty Then 'Check that this session can be used
                Dim regcol As New RegCollection(dm)
                regcol.Query.SetWhere_Activ_YN_Equals("Y")
                regcol.LoadDataUsingQuery()
                Dim intUnregcount As Integer = 0
                Dim intUnRegstoreID As New List(Of Integer)
                ' At most one sales-invoice register per store is left out of the license count.
                ' For example, with five active registers, two of them sales-invoice registers in
                ' store 1 and one in store 2, two are excluded, three need licenses, and with
                ' posusers of 2 the message asks for 1 more.
                For Each reg In regcol
                    If reg.Sales_Invoice_Reg_YN = "Y" Then
                        If Not intUnRegstoreID.Contains(CType(reg.Store_ID.Value, Integer)) Then
                            intUnregcount += 1
                            intUnRegstoreID.Add(CType(reg.Store_ID.Value, Integer))
                        End If
                    End If
                Next
                If regcol.Count - intUnregcount > dm.AuthKey.posusers Then
                    'display a message
                    DisplayMessage = String.Format("You have more registers than you have licenses. Please buy {0} more POS licenses.", regcol.Count - intUnregcount - dm.AuthKey.posusers)
                    Logging.WriteMessage("There are more registers than licenses. Number of registers: " & regcol.Count, dm)
                    resultString = "REGISTERSINVALID"
                    Dim logOutReason As String = "Registers Invalid"
                    ManagerSessionLogout(dm, logOutReason)
                End If
            End If

            ' A shortfall leaves the session open; SessionCol then holds the counted sessions for
            ' the caller.
            If HasSufficientManagerSessionLicenses(dm) = False Then
                resultString = "MANAGERSINVALID"
            End If
            'Check license expiry
            If dm.AuthKey.licensetypecode = "REGSUBSCRIPTION" Then
                ' Adding a day gives a grace period: an expiry stored as midnight of a date stays
                ' valid until midnight of the next day.
                If dm.AuthKey.subscriptionexpire.AddDays(1) < Now() Then
                    resultString = "SUBSCRIPTIONEXPIRED"
                    Dim logOutReason As String = "Subscription Expired"
                    ManagerSessionLogout(dm, logOutReason)
                End If
            End If
        End If

        Return resultString
    End Function

    ''' <summary>
    ''' Counts distinct computer-name plus Windows-user pairs among open, active Regular (or
    ''' uncoded) sessions logged in within the last two days. For example, rows PC1/alice, PC1/alice
    ''' and PC2/bob count as 2, so with users set to 1 the result is False. An empty users value
    ''' always returns True.
    ''' </summary>
    Public Function HasSufficientManagerSessionLicenses(ByVal dm As DataManager) As Boolean
        Dim hasSufficientMgrLicenses As Boolean = True
        If dm.AuthKey.users <> String.Empty Then
            Dim mgrSessioncol As New ManagerSessionCollection(dm)
            mgrSessioncol.Query.SetWhere_Login_DT_GreaterThan(Now.AddDays(-2))
            mgrSessioncol.Query.SetWhere_LogOut_DT_IsNull()
            mgrSessioncol.Query.SetWhere_Active_YN_Equals("Y")
            mgrSessioncol.Query.SetWhere_Session_Code_TX_Is_OR_IsNull(SessionType.Regular.ToString.ToUpper)
            mgrSessioncol.LoadDataUsingQuery()
            Dim lstComputers As New List(Of String)
            For Each pos In mgrSessioncol
                If Not lstComputers.Contains(pos.Computer_Name_TX & pos.Windows_User_TX) Then
                    lstComputers.Add(pos.Computer_Name_TX & pos.Windows_User_TX)
                End If
            Next
            If lstComputers.Count > dm.AuthKey.users Then
                SessionCol = mgrSessioncol
                hasSufficientMgrLicenses = False
            End If
        End If
        Return hasSufficientMgrLicenses
    End Function

    ''' <summary>
    ''' Closes the open, active rows for an explicit hash and records who modified them. An existing
    ''' logout reason is kept, so the first recorded reason wins.
    ''' </summary>
    Public Sub ManagerSessionLogout(ByVal dm As DataManager, ByVal SessionHash As String, ByVal reason As String)
        'Logout, so need to get all with hash
        Dim mgrSessionCol As New ManagerSessionCollection(dm)
        'Load all manager sessions that are not logged out and are not past active
        mgrSessionCol.Query.SetWhere_Session_Hash_TX_Equals(SessionHash)
        mgrSessionCol.Query.SetWhere_LogOut_DT_IsNull()
        mgrSessionCol.Query.SetWhere_Active_YN_Equals("Y")
        mgrSessionCol.LoadDataUsingQuery()
        If mgrSessionCol.Count > 0 Then
            For Each reg In mgrSessionCol
                Logging.WriteMessage(String.Format("Logout session (hash:{0}) because {1}.", reg.Session_Hash_TX, reason), dm)

                reg.Mod_BY = dm.UserInfo.UserNum
                reg.LogOut_DT = Now
                If String.IsNullOrWhiteSpace(reg.Logout_Reason_TX) Then reg.Logout_Reason_TX = reason
            Next
            mgrSessionCol.Update()
        End If
    End Sub

    ''' <summary>
    ''' Runs three cleanup passes: rows with this DataManager's hash, active rows with no hash, and
    ''' rows idle for over 20 minutes. The last two passes touch sessions from every machine, not
    ''' just this one. If dm is Nothing, only the entry message is written.
    ''' </summary>
    Public Sub ManagerSessionLogout(ByVal dm As DataManager, ByVal reason As String)
        Logging.WriteMessage($"Entering ManagerSessionLogout because: {reason}. SessionHash: {dm?.SessionHash}", dm)
        If dm IsNot Nothing Then
            If Not String.IsNullOrEmpty(dm.SessionHash) Then
                Dim mgrSessioncolHash As New ManagerSessionCollection(dm)
                'Load all manager sessions that are not logged out and are not past active
                mgrSessioncolHash.Query.SetWhere_Session_Hash_TX_Equals(dm.SessionHash)
                mgrSessioncolHash.Query.SetWhere_LogOut_DT_IsNull()
                mgrSessioncolHash.Query.SetWhere_Active_YN_Equals("Y")
                mgrSessioncolHash.LoadDataUsingQuery()
                Logging.WriteMessage($"Session Hash query returned {mgrSessioncolHash.Count} records.", dm)
                If mgrSessioncolHash.Count > 0 Then
                    For Each reg In mgrSessioncolHash
                        Logging.WriteMessage(String.Format("Logout session (hash:{0}) because {1}.", reg.Session_Hash_TX, reason), dm)
                        reg.LogOut_DT = Now()
                        If String.IsNullOrWhiteSpace(reg.Logout_Reason_TX) Then reg.Logout_Reason_TX = reason
                    Next
                    ' Saving only when rows changed avoids an empty update.
                    If mgrSessioncolHash.HasChanges Then
                        mgrSessioncolHash.Update()
                    End If
                End If
            End If

            'Code to clear invalid (enabled and active but having no session hash) sessions.
            Dim mgrSessioncol As New ManagerSessionCollection(dm)
            'Load all manager sessions that are not logged out and are not past active
            mgrSessioncol.Query.SetWhere_Session_Hash_TX_IsNull()
            mgrSessioncol.Query.SetWhere_LogOut_DT_IsNull()
            mgrSessioncol.Query.SetWhere_Active_YN_Equals("Y")
            mgrSessioncol.LoadDataUsingQuery()
            If mgrSessioncol.Count > 0 Then
                For Each NoHash In mgrSessioncol
                    Logging.WriteMessage("No session hash.", dm)
                    NoHash.LogOut_DT = Now()
                    If String.IsNullOrWhiteSpace(NoHash.Logout_Reason_TX) Then NoHash.Logout_Reason_TX = "No Session Hash."
                Next
                mgrSessioncol.Update()
            End If

            '2nd code to automatically clear sessions that have a last query date that is either: OLDER than 20 minutes, or IS NULL
            Dim mgrSessionColnull As New ManagerSessionCollection(dm)
            'Load all manager sessions that are not logged out and are not past active
            mgrSessionColnull.Query.SetWhere_Last_Query_DT_IsNULL_OR_LessThan(Now.AddMinutes(-20))
            mgrSessionColnull.Query.SetWhere_LogOut_DT_IsNull()
            mgrSessionColnull.Query.SetWhere_Active_YN_Equals("Y")
            mgrSessionColnull.LoadDataUsingQuery()
            If mgrSessionColnull.Count > 0 Then
                For Each NoHash In mgrSessionColnull
                    Dim logoutMsg As String = ""
                    If Not NoHash.Last_Query_DT.HasValue Then
                        logoutMsg = String.Format("Logout session (hash:{0}) because Last query date was nothing.", NoHash.Session_Hash_TX)
                    Else
                        logoutMsg = String.Format("Logout session (hash:{0}) because Last query date older than 20 minutes.", NoHash.Session_Hash_TX)
                    End If
                    Logging.WriteMessage(logoutMsg, dm)
                    NoHash.LogOut_DT = Now()
                    ' The reason names the machine that ran the cleanup, not the session's own
                    ' computer. Mod_BY is set only when a reason is written here.
                    If String.IsNullOrWhiteSpace(NoHash.Logout_Reason_TX) Then
                        Dim compName = Environment.MachineName
                        NoHash.Logout_Reason_TX = $"Idle >20m — {compName} triggered logout"
                        NoHash.Mod_BY = dm.UserInfo.UserId
                    End If
                Next
                mgrSessionColnull.Update()
            End If


        End If
    End Sub

End Class
