' Central per-user data context: it holds the user's authentication, builds the settings, lookup
' and security business objects on demand, creates service clients and local database connections,
' and manages app-data and temp folders. The constructors only record the user, IP address, remote
' flag and endpoint and create the temp folder, so LoadNewObjects must run before Settings, BoLov,
' AppSecurity, Taxes or AuthKey return anything useful. For non-remote managers LoadNewObjects
' also starts a timer whose handler keeps the manager session alive and raises KillProgram when
' the session can no longer be confirmed. Dispose stops that timer and the BoLov cache refresh and
' deletes the temp folder.
Imports System.Net.Http
Imports System.Threading
Imports Newtonsoft.Json
Imports GalriVik
Imports PosCommon
Imports System.Xml.Linq
Imports System.IO
Imports System.Threading.Tasks

Public Class DataManager
    Implements IDisposable

#Region "    Private Members"

    ''' <summary>
    ''' Starts as an unvalidated key; the AuthKey property replaces it with the validation result
    ''' once a registration key is available.
    ''' </summary>
    Private m_AuthKey As New AuthKey
    Private m_BoLov As BoLov    ' Business object
    Private ReadOnly m_DataService As PosBeServiceClient
    Private m_HttpClient As HttpClient
    Private ReadOnly m_LocalSettings As New LocalSettings
    Private m_PosSettings As POSSettings    ' Business object
    Private m_SecurityObjects As Secure
    Private m_SessionRefreshTimer As Timers.Timer
    Private m_Settings As Settings  ' Business object
    Private m_Taxes As Taxes    ' Business object
    Private m_UserAuth As UserAuth
    Private m_UserInfo As UserInfo
    ''' <summary>
    ''' Only changed by reading ClientKeyCounter, which increments it before returning.
    ''' </summary>
    Private m_ClientKeyCounter As Long = 0
    ''' <summary>
    ''' This flag and m_DBIsUpdating are only read or written under m_Lock through their properties.
    ''' </summary>
    Private m_DBExclusiveStop As Boolean = False
    Private m_DBIsUpdating As Boolean = False
    Private m_EnscriptPath As String
    Private m_IPAddress As String
    Private m_IsOnline As Boolean = False
    Private m_IsSSH As Boolean = False
    Private ReadOnly m_Lock As New Object
    ''' <summary>
    ''' Set by SendSessionRefresh inside its background task and read after the await to decide
    ''' whether KillProgram is raised.
    ''' </summary>
    Private m_NukeProgram As Boolean = False
    ''' <summary>
    ''' Consecutive refresh exceptions; a successful refresh resets it to 0.
    ''' </summary>
    Private m_SessionFailCount As Integer = 0
    ''' <summary>
    ''' ThreadStatic, so the re-entry guard in EmitterDataService applies only to the thread
    ''' currently building an emitter and does not block other threads.
    ''' </summary>
    <ThreadStatic> Private Shared s_CreatingEmitter As Boolean

#End Region    'Private Members

#Region "    Events"

    Public Delegate Sub KillProgramDelegate(ByVal killReason As String)

    Public Event KillProgram As KillProgramDelegate
    Public Event CheckforKillProgram()

#End Region

#Region "    Constructors"

    ''' <summary>
    ''' Defaults to a local (non-remote) manager with the endpoint address taken from configuration.
    ''' </summary>
    Public Sub New(uauth As UserAuth)
        Dim _isRemote = False
        LoadNew(uauth, _isRemote, Nothing)
    End Sub

    Public Sub New(uauth As UserAuth, isRemote As Boolean)
        LoadNew(uauth, isRemote, Nothing)
    End Sub

    Public Sub New(uauth As UserAuth, isRemote As Boolean, endPointAddress As String)
        LoadNew(uauth, isRemote, endPointAddress)
    End Sub

    ''' <summary>
    ''' Fills the IP address only when the caller left it blank, and keeps EndPointAddress unset
    ''' when none is given so DataService uses the configured address.
    ''' </summary>
    Private Sub LoadNew(uauth As UserAuth, isRemote As Boolean, endPointAddress As String)
        m_UserAuth = uauth
        If m_UserAuth IsNot Nothing AndAlso String.IsNullOrWhiteSpace(m_UserAuth.IPAddress) Then
            m_UserAuth.IPAddress = GetIPAddress()
        End If

        Me.IsRemoteDataManager = isRemote

        If Not String.IsNullOrWhiteSpace(endPointAddress) Then
            Me.EndPointAddress = endPointAddress
        End If

        CreateTempDirectory()

    End Sub

#End Region    'Constructors


    ''' <summary>
    ''' Builds the objects only when DataObjectsLoaded is False, so repeat calls do not replace live
    ''' objects or start a second timer. Remote managers get no POSSettings, no Taxes and no session
    ''' refresh.
    ''' </summary>
    Public Sub LoadNewObjects()

        If Me.DataObjectsLoaded = False Then
            m_Settings = New Settings(Me)
            m_BoLov = New BoLov(Me)
            m_SecurityObjects = New Secure(Me)
            If Not IsRemoteDataManager Then
                m_PosSettings = New POSSettings(Me)
                m_Taxes = New Taxes(Me)
            End If
            If Not m_Settings Is Nothing AndAlso Not IsRemoteDataManager Then
                ' The interval setting is in minutes: a value of 5 gives 5 * 60000 = 300000 ms
                ' between refreshes.
                m_SessionRefreshTimer = New Timers.Timer(m_Settings.SessionRefreshInterval * 60000)
                RemoveHandler m_SessionRefreshTimer.Elapsed, AddressOf SendSessionRefresh
                AddHandler m_SessionRefreshTimer.Elapsed, AddressOf SendSessionRefresh
                m_SessionRefreshTimer.Start()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each call returns a new connection to the local database file; the caller owns it and must
    ''' close it.
    ''' </summary>
    Public Function GetNewSqliteConn() As IDBConn
        Return New SqliteConn(String.Empty, String.Empty, m_LocalSettings.LocalDatabasePath, String.Empty)
    End Function

#Region " Properties"

    ''' <summary>
    ''' Requires only the three objects every manager creates; POSSettings and Taxes are left out
    ''' because remote managers never build them.
    ''' </summary>
    Public ReadOnly Property DataObjectsLoaded
        Get
            If Not m_Settings Is Nothing AndAlso Not m_BoLov Is Nothing AndAlso Not m_SecurityObjects Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public Property Is_SSH As Boolean
        Get
            Return Me.m_IsSSH
        End Get
        Set(value As Boolean)
            Me.m_IsSSH = value
        End Set
    End Property

    Public Property SessionHash As String
        Get
            If m_UserAuth IsNot Nothing Then
                Return m_UserAuth.SessionHash
            Else
                Return String.Empty
            End If
        End Get
        Set(value As String)
            ' Only fills an empty hash with a non-empty value; once a hash is set, later
            ' assignments are ignored, so clearing it has to go through UserAuth directly, as
            ' SendSessionRefresh does.
            If m_UserAuth IsNot Nothing AndAlso String.IsNullOrEmpty(m_UserAuth.SessionHash) AndAlso Not String.IsNullOrEmpty(value) Then
                m_UserAuth.SessionHash = value
            End If
        End Set
    End Property

    Public Property IsOnline As Boolean
        Get
            Return Me.m_IsOnline
        End Get
        Set(value As Boolean)
            Me.m_IsOnline = value
        End Set
    End Property

    Public Property MongodbUsername As String
    Public Property MongodbPassword As String
    Public Property MongodbServer As String
    Public Property Mongodb_DBName As String
    Public Property EndPointAddress As String

    ''' <summary>
    ''' Created lazily once and shared by all callers; Dispose releases it.
    ''' </summary>
    Public ReadOnly Property HttpClient As HttpClient
        Get
            If Me.m_HttpClient Is Nothing Then
                Me.m_HttpClient = New HttpClient()
            End If
            Return Me.m_HttpClient
        End Get
    End Property

    Public ReadOnly Property DataService As PosBeServiceClient
        Get
            ' Every read builds a new client, so each caller owns and closes its own instance.
            Dim _returnclient = New PosBeServiceClient("CustomBinding_PosBeService")
            ' In Visual Basic an unset (Nothing) string compares equal to String.Empty, so with no
            ' endpoint the configured address and binding are kept.
            If Me.EndPointAddress <> String.Empty Then
                ' Any address containing "https" anywhere switches to the HTTPS binding before the
                ' address is applied.
                If Me.EndPointAddress.Contains("https") Then
                    _returnclient.Endpoint.Binding = New ServiceModel.Channels.CustomBinding("CustomBinding_HTTPSPosBeService")
                End If
                _returnclient.Endpoint.Address = New ServiceModel.EndpointAddress(Me.EndPointAddress)
            End If

            Return _returnclient

        End Get
    End Property

    ''' <summary>
    ''' A new EmitterDataService (one serves one request) when the settings name an Emitter server,
    ''' else Nothing, and the lists use DataService. Its constructor loads its settings through
    ''' SettingCollection, which asks here first: those loads, like all before the settings are
    ''' loaded, go over WCF.
    ''' </summary>
    Public ReadOnly Property EmitterDataService As EmitterDataService
        Get
            If s_CreatingEmitter OrElse m_Settings Is Nothing OrElse String.IsNullOrEmpty(m_Settings.GetSetting("EmitterServer").Value_TX) Then Return Nothing
            s_CreatingEmitter = True
            Try
                Return New EmitterDataService(Me)
            Finally
                ' Reset in Finally so a failing constructor does not leave this thread unable to
                ' create emitters afterwards.
                s_CreatingEmitter = False
            End Try
        End Get
    End Property

    Public ReadOnly Property UserAuth As UserAuth
        Get
            Return m_UserAuth
        End Get
    End Property

    Public ReadOnly Property BoLov As BoLov
        Get
            Return m_BoLov
        End Get
    End Property

    Public Property UserInfo As UserInfo
        Get
            Return m_UserInfo
        End Get
        Set(value As UserInfo)
            m_UserInfo = value
        End Set
    End Property
    Public ReadOnly Property Settings As Settings
        Get
            Return m_Settings
        End Get
    End Property

    Public ReadOnly Property Taxes As Taxes
        Get
            Return m_Taxes
        End Get
    End Property

    Public ReadOnly Property PosSettings As POSSettings
        Get
            Return m_PosSettings
        End Get
    End Property


    Public ReadOnly Property LocalSettings As LocalSettings
        Get
            Return m_LocalSettings
        End Get
    End Property

    Public ReadOnly Property AppSecurity As Secure
        Get
            Return m_SecurityObjects
        End Get
    End Property

    Public ReadOnly Property AuthKey As AuthKey
        Get
            ' Needs Settings loaded. An invalid result is stored and, as long as the registration
            ' key is not empty, validated again on the next read.
            If (Not m_AuthKey.isvalid) And (Me.Settings.RegistrationKey <> String.Empty) Then
                Dim mykey As New KeySecurity
                m_AuthKey = mykey.IsValidKey(Me.Settings.RegistrationKey, Me)
                Return m_AuthKey
            Else
                Return m_AuthKey
            End If
        End Get
    End Property

    Public ReadOnly Property IsEvernoteInstalled As Boolean
        Get
            ' Depends on the "Not Found" marker that EnScriptPath stores when neither install path
            ' exists.
            If Me.EnScriptPath = "Not Found" Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property

    Public ReadOnly Property ClientKeyCounter As Long
        Get
            ' Each read advances the counter, so the first read returns 1 and the second returns
            ' 2; reading it only to inspect it also consumes a value.
            m_ClientKeyCounter += 1
            Return m_ClientKeyCounter
        End Get
    End Property

    Public ReadOnly Property EnScriptPath As String
        Get
            ' The field starts as Nothing, which equals String.Empty here, so the disk probe runs
            ' on the first read only; the result, including "Not Found", is cached for the life of
            ' this manager.
            If m_EnscriptPath = String.Empty Then
                Dim path1 = "C:\Program Files\Evernote\Evernote\enscript.exe"
                Dim path2 = "C:\Program Files (x86)\Evernote\Evernote\enscript.exe"
                If My.Computer.FileSystem.FileExists(path1) Then
                    m_EnscriptPath = path1
                ElseIf My.Computer.FileSystem.FileExists(path2) Then
                    m_EnscriptPath = path2
                Else
                    m_EnscriptPath = "Not Found"
                End If
            End If
            Return m_EnscriptPath
        End Get
    End Property

    Public Property DBIsUpdating As Boolean
        Get
            ' The shared lock makes flag changes made on one thread visible to readers on other
            ' threads.
            SyncLock Me.m_Lock
                Return Me.m_DBIsUpdating
            End SyncLock
        End Get
        Set(value As Boolean)
            SyncLock Me.m_Lock
                Me.m_DBIsUpdating = value
            End SyncLock
        End Set
    End Property

    Public Property DBExclusiveStop As Boolean
        Get
            SyncLock Me.m_Lock
                Return Me.m_DBExclusiveStop
            End SyncLock
        End Get
        Set(value As Boolean)
            SyncLock Me.m_Lock
                Me.m_DBExclusiveStop = value
            End SyncLock
        End Set
    End Property

    Public Property IsRemoteDataManager As Boolean = False

#End Region    'Properties


#Region " Methods"

    Public Function GetIPAddress() As String
        ' A successful lookup is cached; an empty result is not cached because of the
        ' IsNullOrEmpty test, so a failed lookup is retried on the next call.
        If Not String.IsNullOrEmpty(m_IPAddress) Then
            Return m_IPAddress
        Else
            Dim ipaddress = String.Empty
            Try
                Dim host As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName())
                For i As Integer = 0 To host.AddressList.Length - 1
                    ' Takes the first IPv4 address in the host list; a host with only IPv6
                    ' addresses yields an empty string.
                    If host.AddressList(i).AddressFamily = Net.Sockets.AddressFamily.InterNetwork Then
                        ipaddress = host.AddressList.GetValue(i).ToString()
                        Exit For
                    End If
                Next
            Catch ex As Exception
                ipaddress = String.Empty
            End Try
            m_IPAddress = ipaddress
            Return ipaddress
        End If
    End Function

#Region "IDisposable Support"
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The session refresh and the cache refresh would otherwise keep reaching the service.
        If m_SessionRefreshTimer IsNot Nothing Then m_SessionRefreshTimer.Stop()
        If m_BoLov IsNot Nothing Then m_BoLov.StopRefresh()
        If m_HttpClient IsNot Nothing Then m_HttpClient.Dispose()
        DeleteTempDirectory()
    End Sub

#End Region    'IDisposable Support

    Public Function GetTempDirectory() As String
        ' Lives under the app-data path, so it is specific to the same server and database folder,
        ' and Dispose deletes it with everything inside.
        Return System.IO.Path.Combine(GetAppDataPath(), "temp")
    End Function

    ''' <summary>
    ''' Failures are swallowed, so a manager is still created when the folder cannot be made; later
    ''' writes to it fail instead.
    ''' </summary>
    Private Sub CreateTempDirectory()
        Try
            Dim tempDirectory = GetTempDirectory()
            If Not System.IO.Directory.Exists(tempDirectory) Then
                System.IO.Directory.CreateDirectory(tempDirectory)
            End If
        Catch
        End Try
    End Sub

    Private Sub DeleteTempDirectory()
        Try
            Dim tempDirectory = GetTempDirectory()
            If System.IO.Directory.Exists(tempDirectory) Then
                ' Recursive delete; a locked file makes it fail silently and leaves the folder in
                ' place.
                System.IO.Directory.Delete(tempDirectory, True)
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Looks for a Web.config three levels above the current working directory. If it is found, the
    ''' SQL server and database names become subfolders, e.g. "HOST\SQLEXPRESS" and "Store" give
    ''' LocalAppData\PosBe\HOST\Store. Any failure (missing file, element or key, which leaves
    ''' serverName as Nothing) falls back to LocalAppData\PosBe.
    ''' </summary>
    Public Function GetAppDataPath() As String
        Dim appDataPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData)
        Try
            ' Path to the default Web.config file used when running in VS studio.
            Dim config = XDocument.Load("..\..\..\StoreLiveService\Web.config")
            Dim appSettings = config.Element("configuration").Element("appSettings")
            Dim serverName = appSettings.Elements("add").Where(Function(e) e.Attribute("key")?.Value = "SqlServer").Select(Function(e) e.Attribute("value")?.Value).FirstOrDefault()
            Dim dbName = appSettings.Elements("add").Where(Function(e) e.Attribute("key")?.Value = "SqlDatabase").Select(Function(e) e.Attribute("value")?.Value).FirstOrDefault()

            ' Remove the this invalid value which causes a invalid file name error when trying to create a database path.
            serverName = serverName.Replace("\SQLEXPRESS", "")
            ' Any other separator still in the name becomes an underscore, e.g. "HOST\OTHER" gives
            ' "HOST_OTHER", so each name stays a single folder.
            Dim server = ReplaceInvalidFileNameChars(serverName)
            Dim database = ReplaceInvalidFileNameChars(dbName)

            appDataPath = Path.Combine(appDataPath, "PosBe", server, database)
        Catch
            appDataPath = Path.Combine(appDataPath, "PosBe")
        End Try

        Return appDataPath
    End Function

    Public Sub CreateAppDataDirectory()
        ' Creates missing parent folders too and does nothing if the path already exists.
        System.IO.Directory.CreateDirectory(GetAppDataPath())
    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''' Replaces all characters that are invalid in file names with underscores.
    ''' </summary>
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Function ReplaceInvalidFileNameChars(fileName As String) As String
        ' Null or blank input returns "_" so Path.Combine always gets a non-empty folder name.
        If Not String.IsNullOrWhiteSpace(fileName) Then
            For Each invalidChar In IO.Path.GetInvalidFileNameChars()
                fileName = fileName.Replace(invalidChar, "_"c)
            Next invalidChar

            Return fileName
        End If

        Return "_"
    End Function
#End Region    'Methods    

#Region " SessionHash Functions"
    ''' <summary>
    ''' Runs on each timer tick. The database work runs inside Task.Run, and the result is checked
    ''' after the await through m_NukeProgram. A matching active session with no logout time has its
    ''' last-query time stamped. A missing session, a missing hash or repeated exceptions lead to
    ''' KillProgram.
    ''' </summary>
    Public Async Sub SendSessionRefresh(sender As Object, e As Timers.ElapsedEventArgs)

        Await Task.Run(Sub()
                           If m_UserAuth IsNot Nothing AndAlso Not String.IsNullOrEmpty(m_UserAuth.SessionHash) Then
                               Dim refreshStatus = True
                               Try
                                   Dim ms As New ManagerSessionCollection(Me)
                                   ms.Query.SetWhere_Active_YN_Equals("Y")
                                   ms.Query.SetWhere_LogOut_DT_IsNull()
                                   ms.Query.SetWhere_Session_Hash_TX_Equals(m_UserAuth.SessionHash)
                                   ms.LoadDataUsingQuery()
                                   If ms.Count > 0 Then
                                       ms(0).Last_Query_DT = Now
                                       ms.Update()
                                       ' A successful refresh resets the failure count, so only
                                       ' consecutive exceptions count toward the limit.
                                       m_SessionFailCount = 0
                                   Else
                                       Logging.WriteMessage("No valid manager session found when refreshing session. Killing program.", Me)
                                       ' Clearing the hash lets SessionHash accept a new value
                                       ' later, because its setter only fills an empty hash.
                                       m_UserAuth.SessionHash = Nothing
                                       refreshStatus = False
                                   End If
                               Catch ex As Exception
                                   ' Try three times then freak out
                                   If m_SessionFailCount > 2 Then
                                       Logging.WriteException("Reached session fail limit. Closing Program", ex, Me)
                                       refreshStatus = False
                                   Else
                                       m_SessionFailCount += 1
                                       Logging.WriteException("Error sending session refresh signal. Count: " & m_SessionFailCount, ex, Me)
                                   End If
                               End Try
                               If refreshStatus = False Then
                                   m_NukeProgram = True
                               End If
                           Else
                               ' With no hash there is nothing to refresh, so this also ends the
                               ' program.
                               Logging.WriteMessage("Skipping session refresh — no session hash present.", Me)
                               m_NukeProgram = True
                           End If
                       End Sub)

        If m_NukeProgram Then
            Dim sessionHashText = If(m_UserAuth?.SessionHash, "NONE")
            ' UserId is only read when m_UserAuth exists; otherwise the log shows "UNKNOWN".
            Dim userIdText = If(m_UserAuth?.UserId.ToString(), "UNKNOWN")

            Logging.WriteMessage($"SessionHash:{sessionHashText} with UserID:{userIdText} exited the session plane. Nothing but echoes remain.", Me)

            ' I need to stop the timer here or it will work in off thread that will cause an ugly exception that can't be trapped
            m_SessionRefreshTimer.Stop()

            RaiseEvent KillProgram("Session refresh failed. The canary has stopped singing.")
        Else
            ' Raised on every tick that passes, so subscribers can run their own shutdown checks.
            RaiseEvent CheckforKillProgram()
        End If

    End Sub
#End Region

End Class
