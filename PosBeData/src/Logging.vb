''' <summary>
''' Appends timestamped text entries to a log file and writes security audit records through the
''' data layer. Text writers all take one shared lock, so threads in this process cannot interleave
''' partial entries, and most prefix each entry with the process id so entries from several
''' processes in one file can be told apart. Each text writer tries its work, retries the same write
''' once in its catch, and swallows a second failure, so text logging does not throw back into
''' callers. The Async variants run the same work on a thread-pool task and return without waiting.
''' The login writers take an explicit path instead of a DataManager and mark entries "[Before
''' Login]".
''' </summary>
Public Class Logging
    ''' <summary>
    ''' Every text writer locks this, including those running on background tasks, so only one entry
    ''' is appended at a time within this process; it does nothing to coordinate with other
    ''' processes writing the same file.
    ''' </summary>
    Shared m_lock As New Object()

    Public Shared Sub CreateSecurityLog(ByVal desc As String, ByVal action As String, ByVal result As String, ByVal dm As DataManager)
        Dim secLogs As New SecurityLogCollection(dm)
        ' Resolves this machine's own host name to its address list; the loop below stores the
        ' first IPv4 (InterNetwork) address on the record, and if there is none the IP field is
        ' left unset.
        Dim ips As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName())
        Dim secLog As SecurityLog = secLogs.NewSecurityLog()
        secLog.Description_TX = desc
        secLog.Event_TX = action
        secLog.Result_TX = result
        ' User, store and user name all come from dm.UserInfo, so it must be populated before
        ' calling.
        secLog.Store_ID = dm.UserInfo.Store_ID
        secLog.User_ID = dm.UserInfo.UserId
        secLog.UserName_TX = dm.UserInfo.UserName
        secLog.Log_Date_Time_DT = Now
        For i As Integer = 0 To ips.AddressList.Length - 1
            If ips.AddressList(i).AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork Then
                secLog.IP_Address_TX = ips.AddressList.GetValue(i).ToString
                Exit For
            End If
        Next
        ' Persists the one new record; nothing is saved until this call.
        secLogs.Update()
    End Sub

    Public Shared Sub CreateSecurityLogFromList(ByVal lstdesc As List(Of String), ByVal action As String, ByVal result As String, ByVal dm As DataManager)
        Dim secLogs As New SecurityLogCollection(dm)
        ' Resolved once and reused for every record, so all entries in the batch share one IP, or
        ' an empty string when the host has no IPv4 address.
        Dim ips As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName())
        Dim ipadd As String = String.Empty
        For i As Integer = 0 To ips.AddressList.Length - 1
            If ips.AddressList(i).AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork Then
                ipadd = ips.AddressList.GetValue(i).ToString
                Exit For
            End If
        Next
        ' Adds one record per description, each with the same action, result, user and IP; an
        ' empty list adds no records, though Update is still called.
        For Each desc In lstdesc
            Dim secLog As SecurityLog = secLogs.NewSecurityLog()
            secLog.Description_TX = desc
            secLog.Event_TX = action
            secLog.Result_TX = result
            secLog.Store_ID = dm.UserInfo.Store_ID
            secLog.User_ID = dm.UserInfo.UserId
            secLog.UserName_TX = dm.UserInfo.UserName
            ' Now is read per record, so timestamps within one batch can differ slightly.
            secLog.Log_Date_Time_DT = Now
            secLog.IP_Address_TX = ipadd
        Next
        ' A single Update persists the whole batch.
        secLogs.Update()
    End Sub


    Public Shared Sub WriteMessage(ByVal msg As String, ByVal dm As DataManager)
        ' An empty tag means no bracketed tag appears in the entry.
        Logging.WriteMessage(msg, String.Empty, dm)
    End Sub

    Public Shared Sub WriteMessage(ByVal msg As String, ByVal tag As String, ByVal dm As DataManager)
        SyncLock m_lock
            Try
                ' Without a DataManager, settings or a non-blank path, nothing is written and no
                ' error is raised.
                If dm IsNot Nothing AndAlso dm.Settings IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(dm.Settings.LogFilePath) Then
                    ' Runs before the write so that, when the log file does not exist yet, its
                    ' directory's permissions are set first.
                    CheckForLogFileandSetPermissions(dm.Settings.LogFilePath.ToString)
                    Dim strTag As String = If(String.IsNullOrWhiteSpace(tag), String.Empty, String.Format(" [{0}]", tag))
                    Dim pid = Process.GetCurrentProcess().Id
                    msg = String.Format("[{0}] {1}", pid, msg)
                    ' Example: with pid 4120, tag "Sync" and message "done", the line is
                    ' "<timestamp> [Sync] [4120] done" plus a newline; the True argument appends
                    ' rather than overwrites.
                    My.Computer.FileSystem.WriteAllText(dm.Settings.LogFilePath.ToString, Now.ToString & strTag & " " & msg & ControlChars.NewLine, True)
                End If
            Catch ex As Exception
                ' Retries the write once without the permission step; if this also fails the
                ' exception is swallowed.
                Try
                    Dim strTag As String = If(String.IsNullOrWhiteSpace(tag), String.Empty, String.Format(" [{0}]", tag))
                    Dim pid = Process.GetCurrentProcess().Id
                    msg = String.Format("[{0}] {1}", pid, msg)
                    My.Computer.FileSystem.WriteAllText(dm.Settings.LogFilePath.ToString, Now.ToString & strTag & " " & msg & ControlChars.NewLine, True)
                Catch
                End Try
            End Try
        End SyncLock
    End Sub

    Public Shared Sub WriteMessageAsync(ByVal msg As String, ByVal dm As DataManager)
        Logging.WriteMessageAsync(msg, String.Empty, dm)
    End Sub

    Public Shared Sub WriteException(ByVal desc As String, ByVal ex As Exception, ByVal dm As DataManager)
        Logging.WriteException(desc, String.Empty, ex, dm)
    End Sub

    Public Shared Sub WriteException(ByVal desc As String, ByVal tag As String, ByVal ex As Exception, ByVal dm As DataManager)
        SyncLock m_lock
            Try
                Dim descMsg As String = Now.ToString
                ' Here the tag gets a trailing space and is placed after the error type, just
                ' before the description.
                Dim strTag As String = If(String.IsNullOrWhiteSpace(tag), String.Empty, String.Format("[{0}] ", tag))
                ' When ex is Nothing the ?. operator yields Nothing, so the header reads "(error:
                ' )" followed by the description.
                descMsg &= String.Format(" (error: {0}) ", ex?.GetType().Name) & strTag & desc & ControlChars.NewLine
                ' In VB a Nothing string compares equal to String.Empty, so a null Message,
                ' StackTrace or Source is skipped rather than appended.
                If ex IsNot Nothing AndAlso ex.Message <> String.Empty Then descMsg = descMsg & ex.Message & ControlChars.NewLine
                If ex IsNot Nothing AndAlso ex.StackTrace <> String.Empty Then descMsg = descMsg & ex.StackTrace & ControlChars.NewLine
                If ex IsNot Nothing AndAlso ex.Source <> String.Empty Then descMsg = descMsg & ex.Source & ControlChars.NewLine
                ' The entry is fully built first and written only when dm and its settings exist;
                ' unlike WriteMessage there is no blank-path test and no permission step.
                If dm IsNot Nothing AndAlso dm.Settings IsNot Nothing Then
                    Dim pid = Process.GetCurrentProcess().Id
                    descMsg = String.Format("[{0}] {1}", pid, descMsg)
                    ' descMsg already ends with a newline, so none is added here.
                    My.Computer.FileSystem.WriteAllText(dm.Settings.LogFilePath.ToString, descMsg, True)
                End If
            Catch
                ' Rebuilds the entry from scratch and tries once more; any failure is swallowed.
                Try
                    Dim descMsg As String = Now.ToString
                    Dim strTag As String = If(String.IsNullOrWhiteSpace(tag), String.Empty, String.Format("[{0}] ", tag))
                    descMsg &= String.Format(" (error: {0}) ", ex?.GetType().Name) & strTag & desc & ControlChars.NewLine
                    If ex IsNot Nothing AndAlso ex.Message <> String.Empty Then descMsg = descMsg & ex.Message & ControlChars.NewLine
                    If ex IsNot Nothing AndAlso ex.StackTrace <> String.Empty Then descMsg = descMsg & ex.StackTrace & ControlChars.NewLine
                    If ex IsNot Nothing AndAlso ex.Source <> String.Empty Then descMsg = descMsg & ex.Source & ControlChars.NewLine
                    If dm IsNot Nothing AndAlso dm.Settings IsNot Nothing Then
                        Dim pid = Process.GetCurrentProcess().Id
                        descMsg = String.Format("[{0}] {1}", pid, descMsg)
                        My.Computer.FileSystem.WriteAllText(dm.Settings.LogFilePath.ToString, descMsg, True)
                    End If
                Catch
                End Try
            End Try
        End SyncLock
    End Sub

    Public Shared Sub WriteExceptionAsync(ByVal desc As String, ByVal ex As Exception, ByVal dm As DataManager)
        Logging.WriteExceptionAsync(desc, String.Empty, ex, dm)
    End Sub

    Public Shared Sub WriteExceptionAsync(ByVal desc As String, ByVal tag As String, ByVal ex As Exception, ByVal dm As DataManager)
        ' The task is started but not returned, so callers cannot wait on it or see its failure;
        ' the order of queued entries follows lock acquisition, not call order.
        Task.Run(Sub()
                     SyncLock m_lock
                         Try
                             Dim descMsg As String = Now.ToString
                             Dim strTag As String = If(String.IsNullOrWhiteSpace(tag), String.Empty, String.Format("[{0}] ", tag))
                             descMsg &= String.Format(" (error: {0}) ", ex?.GetType().Name) & strTag & desc & ControlChars.NewLine
                             If ex IsNot Nothing AndAlso ex.Message <> String.Empty Then descMsg = descMsg & ex.Message & ControlChars.NewLine
                             If ex IsNot Nothing AndAlso ex.StackTrace <> String.Empty Then descMsg = descMsg & ex.StackTrace & ControlChars.NewLine
                             If ex IsNot Nothing AndAlso ex.Source <> String.Empty Then descMsg = descMsg & ex.Source & ControlChars.NewLine
                             Dim pid = Process.GetCurrentProcess().Id
                             descMsg = String.Format("[{0}] {1}", pid, descMsg)
                             ' There is no dm or settings check here; if either is Nothing the
                             ' exception goes to the catch, whose retry fails the same way and is
                             ' swallowed.
                             My.Computer.FileSystem.WriteAllText(dm.Settings.LogFilePath.ToString, descMsg, True)
                         Catch
                             Try
                                 Dim descMsg As String = Now.ToString
                                 Dim strTag As String = If(String.IsNullOrWhiteSpace(tag), String.Empty, String.Format("[{0}] ", tag))
                                 descMsg &= String.Format(" (error: {0}) ", ex?.GetType().Name) & strTag & desc & ControlChars.NewLine
                                 If ex IsNot Nothing AndAlso ex.Message <> String.Empty Then descMsg = descMsg & ex.Message & ControlChars.NewLine
                                 If ex IsNot Nothing AndAlso ex.StackTrace <> String.Empty Then descMsg = descMsg & ex.StackTrace & ControlChars.NewLine
                                 If ex IsNot Nothing AndAlso ex.Source <> String.Empty Then descMsg = descMsg & ex.Source & ControlChars.NewLine
                                 Dim pid = Process.GetCurrentProcess().Id
                                 descMsg = String.Format("[{0}] {1}", pid, descMsg)
                                 My.Computer.FileSystem.WriteAllText(dm.Settings.LogFilePath.ToString, descMsg, True)
                             Catch
                             End Try
                         End Try
                     End SyncLock
                 End Sub)
    End Sub

    Public Shared Sub CreateLoginErrorMessage(ByVal logFilePath As String, ByVal message As String, ByVal ex As Exception)
        SyncLock m_lock
            Try
                ' The path comes from the caller instead of DataManager settings.
                CheckForLogFileandSetPermissions(logFilePath)
                Dim descMsg As String = Now.ToString
                descMsg &= String.Format(" [Before Login] (error: {0}) ", ex?.GetType().Name) & message & ControlChars.NewLine
                If ex IsNot Nothing AndAlso ex.Message <> String.Empty Then descMsg = descMsg & ex.Message & ControlChars.NewLine
                If ex IsNot Nothing AndAlso ex.StackTrace <> String.Empty Then descMsg = descMsg & ex.StackTrace & ControlChars.NewLine
                If ex IsNot Nothing AndAlso ex.Source <> String.Empty Then descMsg = descMsg & ex.Source & ControlChars.NewLine
                Dim pid = Process.GetCurrentProcess().Id
                descMsg = String.Format("[{0}] {1}", pid, descMsg)
                My.Computer.FileSystem.WriteAllText(logFilePath, descMsg, True)
            Catch
                Try
                    Dim descMsg As String = Now.ToString
                    descMsg &= String.Format(" [Before Login] (error: {0}) ", ex?.GetType().Name) & message & ControlChars.NewLine
                    If ex IsNot Nothing AndAlso ex.Message <> String.Empty Then descMsg = descMsg & ex.Message & ControlChars.NewLine
                    If ex IsNot Nothing AndAlso ex.StackTrace <> String.Empty Then descMsg = descMsg & ex.StackTrace & ControlChars.NewLine
                    If ex IsNot Nothing AndAlso ex.Source <> String.Empty Then descMsg = descMsg & ex.Source & ControlChars.NewLine
                    Dim pid = Process.GetCurrentProcess().Id
                    descMsg = String.Format("[{0}] {1}", pid, descMsg)
                    My.Computer.FileSystem.WriteAllText(logFilePath, descMsg, True)
                Catch
                End Try
            End Try
        End SyncLock
    End Sub

    Public Shared Sub WriteLoginMessage(ByVal logFilePath As String, ByVal msg As String)
        SyncLock m_lock
            Try
                CheckForLogFileandSetPermissions(logFilePath)
                ' The permission check runs before this empty-path test.
                If logFilePath = String.Empty Then Exit Sub
                My.Computer.FileSystem.WriteAllText(logFilePath, Now.ToString & " [Before Login] " & msg & ControlChars.NewLine, True)
            Catch
                Try
                    Dim pid = Process.GetCurrentProcess().Id
                    msg = String.Format("[{0}] {1}", pid, msg)
                    ' Only this retry prefixes the process id; the first attempt writes the entry
                    ' without it.
                    My.Computer.FileSystem.WriteAllText(logFilePath, Now.ToString & " [Before Login] " & msg & ControlChars.NewLine, True)
                Catch
                End Try
            End Try
        End SyncLock
    End Sub

    Public Shared Sub CheckForLogFileandSetPermissions(logFilePath As String)
        ' Acts only when the log file does not exist yet; an existing file leaves the directory's
        ' ACL untouched.
        If Not My.Computer.FileSystem.FileExists(logFilePath) Then
            ' The directory is derived by removing the literal "\posbe.log", e.g.
            ' "C:\Logs\posbe.log" becomes "C:\Logs".
            Dim dirPath As String = logFilePath.Replace("\posbe.log", "").Trim
            Dim DirInfo As New System.IO.DirectoryInfo(dirPath)
            Dim DirControl As System.Security.AccessControl.DirectorySecurity = DirInfo.GetAccessControl
            Dim DirFileRight As New System.Security.AccessControl.FileSystemRights()
            DirFileRight = System.Security.AccessControl.FileSystemRights.Write
            ' Grants the local "Users" group Write on files created later in the directory:
            ' ObjectInherit with InheritOnly makes the rule apply to child files and not to the
            ' directory itself.
            DirControl.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule("Users", DirFileRight,
                                                                                System.Security.AccessControl.InheritanceFlags.ObjectInherit,
                                                                                System.Security.AccessControl.PropagationFlags.InheritOnly,
                                                                                System.Security.AccessControl.AccessControlType.Allow))
            ' Needs the right to change the directory's ACL; an exception here goes to the calling
            ' writer, whose catch retries the write without this step.
            DirInfo.SetAccessControl(DirControl)
        End If
    End Sub

    ''' <summary>
    ''' An Async Sub returns to its caller at the first Await, so callers cannot wait for the write;
    ''' unlike WriteMessage it neither checks dm or settings nor sets permissions.
    ''' </summary>
    Public Shared Async Sub WriteMessageAsync(ByVal msg As String, ByVal tag As String, ByVal dm As DataManager)
        Await Task.Run(Sub()
                           SyncLock m_lock
                               Try
                                   Dim strTag As String = If(String.IsNullOrWhiteSpace(tag), String.Empty, String.Format(" [{0}]", tag))
                                   Dim pid = Process.GetCurrentProcess().Id
                                   msg = String.Format("[{0}] {1}", pid, msg)
                                   My.Computer.FileSystem.WriteAllText(dm.Settings.LogFilePath.ToString, Now.ToString & strTag & " " & msg & ControlChars.NewLine, True)
                               Catch
                                   Try
                                       Dim strTag As String = If(String.IsNullOrWhiteSpace(tag), String.Empty, String.Format(" [{0}]", tag))
                                       Dim pid = Process.GetCurrentProcess().Id
                                       msg = String.Format("[{0}] {1}", pid, msg)
                                       My.Computer.FileSystem.WriteAllText(dm.Settings.LogFilePath.ToString, Now.ToString & strTag & " " & msg & ControlChars.NewLine, True)
                                   Catch
                                   End Try
                               End Try
                           End SyncLock
                       End Sub)
    End Sub

End Class
