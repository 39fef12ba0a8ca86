Imports System.Net
Imports System.IO
Imports System.Security.AccessControl
Imports System.Security.Principal
Imports System.Security
Imports System.Windows.Forms

Public Class AutoUpdater
    Private m_Settings As New Specialized.NameValueCollection
    Private m_CurrentSettings As New Specialized.NameValueCollection
    Private m_DataManager As DataManager
    Private m_UpdatePathName As String    'Remote Version Folder with Associated files 
    Private m_VersionFileName As String   'Remote File Name
    Private m_UpdateFolder As String       'Local Download Directory 
    Private m_AutoUpdate As Boolean = True
    Private m_ProgramSettings As String = "1.1.1.1"
    Private m_DownloadFolder As String   'Sub Directory to Download Files To- This is Where The Program Runs From
    Private m_ServerAddress As String
    Private m_LogFilePath As String = ""

    ''' <summary>
    ''' AutoUpdater Constructor Used to Check if Updates Exist.  
    ''' </summary>
    ''' <param name="dm"></param>
    ''' <remarks></remarks>
    Public Sub New(dm As DataManager)
        m_DataManager = dm
        m_UpdatePathName = m_DataManager.Settings.UpdatePathName
        m_VersionFileName = m_DataManager.Settings.VersionFileName
        m_UpdateFolder = m_DataManager.Settings.UpdateFolder
        m_AutoUpdate = m_DataManager.Settings.AutoUpdate
        Try
            m_ServerAddress = m_DataManager.LocalSettings.ServerAddress
        Catch ex As Exception
            m_ServerAddress = ""
        End Try
        Init()
    End Sub

    ''' <summary>
    ''' AutoUpdater Constructor Used before a Data Manager Object is Created.  This is used so that Logging in the AutoUpdate Class is Possible
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        Dim lsettings As New LocalSettings
        m_UpdatePathName = lsettings.UpdatePathName
        m_VersionFileName = lsettings.VersionFileName
        m_UpdateFolder = lsettings.UpdateFolder
        Try
            m_ServerAddress = lsettings.ServerAddress
        Catch ex As Exception
            m_ServerAddress = ""
        End Try

        Try
            m_LogFilePath = lsettings.LogFile
        Catch ex As Exception
            'Do Nothing
        End Try

        If lsettings.AutoUpdate IsNot Nothing AndAlso lsettings.AutoUpdate.ToUpper = "TRUE" Then
            m_AutoUpdate = True
        Else
            m_AutoUpdate = False
        End If

        Init()
    End Sub

    ''' <summary>
    ''' Initialized  Version Checking
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Init()
        m_DownloadFolder = Application.StartupPath & "\"

        'If Program is Running From a ClickOnce Path Then Set Download folder to the Local Application folder
        If (Application.StartupPath.ToLower().Contains("prog")) Then
            m_DownloadFolder = LocalSettings.SettingsFullPath
        End If

        Dim xmlr As New XMLReader
        WriteLogMessage("Reading Remote File " & m_UpdatePathName & m_VersionFileName)
        m_Settings = xmlr.Readxml(m_UpdatePathName & m_VersionFileName)
        m_ProgramSettings = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()

        If File.Exists(m_DownloadFolder & m_UpdateFolder & "\" & m_VersionFileName) Then
            m_CurrentSettings = xmlr.Readxml(m_DownloadFolder & "\" & m_UpdateFolder & "\" & m_VersionFileName)
        Else
            m_CurrentSettings.Add("Version", m_ProgramSettings)
        End If

        Try
            If (m_DataManager IsNot Nothing) Then
                Logging.WriteMessage("Current Program Version Is " & m_ProgramSettings, m_DataManager)
            End If
        Catch ex As Exception
            If (m_DataManager IsNot Nothing) Then
                Logging.WriteException("Unable to Get Current Version", ex, m_DataManager)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Checks For Updates.  Downloads Updates if AutoUpdate is true 
    ''' </summary>
    ''' <returns>Returns True if there is  a new version on the server </returns>
    ''' <remarks></remarks>
    Public Function CheckForUpdates() As Boolean

        'Do not check for updates if the test server is being used 
        Try
            If (m_ServerAddress?.IndexOf("localhost:62368") > -1) Then
                Exit Function
            End If
        Catch ex As Exception

        End Try

        Try
            If (m_AutoUpdate) Then
                WriteLogMessage("Auto Update Is True")
                If (File.Exists(m_DownloadFolder & m_UpdateFolder & "\" & m_VersionFileName)) Then
                    DownloadUpdates()
                Else

                    Dim di As DirectoryInfo = Directory.CreateDirectory(m_DownloadFolder & m_UpdateFolder & "\")

                    Try

                        ' Get a DirectorySecurity object that represents the 
                        ' current security settings.
                        Dim dSecurity As DirectorySecurity = Directory.GetAccessControl(m_DownloadFolder & m_UpdateFolder)

                        ' Add the FileSystemAccessRule to the security settings. 
                        dSecurity.AddAccessRule(New FileSystemAccessRule(WindowsIdentity.GetCurrent().User, FileSystemRights.Write, AccessControlType.Allow))
                        dSecurity.AddAccessRule(New FileSystemAccessRule("Everyone", FileSystemRights.Read, AccessControlType.Allow))
                        dSecurity.AddAccessRule(New FileSystemAccessRule(WindowsIdentity.GetCurrent().User, FileSystemRights.FullControl, AccessControlType.Allow))

                        ' Set the new access settings.
                        Directory.SetAccessControl(m_DownloadFolder & m_UpdateFolder, dSecurity)
                    Catch ex As Exception
                        'Error Setting Permissions on Sub Directory - continuing anyway
                    End Try

                    DownloadUpdates()
                End If
                WriteLogMessage("Downloading Updates Complete")

                Try
                    DBMaintenance()
                Catch ex As Exception
                    WriteLogMessage("Upload Log Files or DB Maintenance Failed", ex)
                End Try

                If (m_Settings("Version") <> m_ProgramSettings) Then
                    WriteLogMessage("Automatic Program Update")
                    Return True
                Else
                    WriteLogMessage("No Updates Available")
                    Return False
                End If
            End If

        Catch ex As Exception
            WriteLogMessage("Checking for Updates Failed", ex)

        End Try

    End Function

    ''' <summary>
    ''' Downloads Update From Server
    ''' </summary>
    ''' <remarks></remarks>
    Private Function DownloadUpdates() As Boolean

        Dim ftpWebClient As WebClient = New WebClient()

        WriteLogMessage("Update Version Check")
        If (m_Settings("Version") <> m_ProgramSettings) Then
            Dim currentVersion As String = m_Settings("Version")
            WriteLogMessage("Versions Are Different")

            Dim zipStream As New FileStream(m_DownloadFolder & m_UpdateFolder & "\" & m_Settings("Version") & ".zip", FileMode.Create)
            zipStream.Close()

            WriteLogMessage(m_UpdatePathName & m_Settings("Version") & ".zip")
            ftpWebClient.DownloadFile(m_UpdatePathName & m_Settings("Version") & ".zip", m_DownloadFolder & m_UpdateFolder & "\" & m_Settings("Version") & ".zip")

            'attempting to overwrite the existing version file 
            Try
                Dim myStream As New FileStream(m_DownloadFolder & m_UpdateFolder & "\" & m_VersionFileName, FileMode.Create)
                myStream.Close()
            Catch ex As Exception
                WriteLogMessage("Opening Filestream Failed, will Continue", ex)
            End Try

            Try
                WriteLogMessage("Downloading " & m_UpdatePathName & m_VersionFileName & " to " & m_DownloadFolder & m_UpdateFolder & "\" & m_VersionFileName)
                ftpWebClient.DownloadFile(m_UpdatePathName & m_VersionFileName, m_DownloadFolder & m_UpdateFolder & "\" & m_VersionFileName)
            Catch ex As Exception
                WriteLogMessage("Overwriting " & m_DownloadFolder & m_UpdateFolder & "\" & m_VersionFileName & " Failed, will Continue", ex)
            End Try


            Try
                WriteLogMessage("Attemping to write to " + m_DownloadFolder + m_UpdateFolder + "\" + m_VersionFileName)
                Dim versionTxt As String = ftpWebClient.DownloadString(m_UpdatePathName + m_VersionFileName)
                Dim sw As StreamWriter

                sw = New StreamWriter(m_DownloadFolder & m_UpdateFolder & "\" & m_VersionFileName, False)
                sw.Write(versionTxt)
                sw.Close()
            Catch ex As Exception
                WriteLogMessage("Writing Text to  " & m_DownloadFolder & m_UpdateFolder & "\" & m_VersionFileName & " Failed, will Continue", ex)
            End Try

            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Helper Function for writing a message to the log file 
    ''' </summary>
    ''' <param name="message"></param>
    ''' <remarks></remarks>
    Private Sub WriteLogMessage(ByVal message As String)
        message = String.Format("[{0}] {1}", Process.GetCurrentProcess.Id, message)
        If (m_DataManager IsNot Nothing) Then
            Logging.WriteMessage(message, m_DataManager)
        Else
            Logging.WriteLoginMessage(m_LogFilePath, message)
        End If

    End Sub

    ''' <summary>
    ''' Helper function for Writing an exception to the log file 
    ''' </summary>
    ''' <param name="message"></param>
    ''' <param name="ex"></param>
    ''' <remarks></remarks>
    Private Sub WriteLogMessage(ByVal message As String, ByVal ex As Exception)
        message = String.Format("[{0}] {1}", Process.GetCurrentProcess.Id, message)
        If (m_DataManager IsNot Nothing) Then
            Logging.WriteException(message, ex, m_DataManager)
        Else
            Logging.CreateLoginErrorMessage(m_LogFilePath, message, ex)
        End If

    End Sub

    ''' <summary>
    ''' Performs the DB Maintenance that is Done After Auto Update: the service maintains its database.
    ''' Without a Data Manager there is no service to ask.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub DBMaintenance()
        If (m_DataManager IsNot Nothing) Then
            Using ds As PosBeServiceClient = m_DataManager.DataService
                ds.DatabaseMaintenance(m_DataManager.UserAuth)
            End Using
        End If
    End Sub


End Class
