Imports System.Collections.Specialized
Imports System.Net
Imports System.IO
Imports System.Security.AccessControl
Imports System.Windows.Forms

''' <summary>
''' Loads, holds and writes the name-value settings of the point-of-sale back end, which are kept in
''' an XML file under the common application data folder. The constructor picks a source file and
''' copies it into the per-installation folder when it came from elsewhere. It then fills in a
''' default database path and lets a one-shot url.txt file override the server address. Each
''' property reads its key from the one collection and writes through SetValue, so a change stays in
''' memory until Save is called. Save encrypts the remote access password if needed, writes the
''' whole collection and widens the folder and file rights for the current Windows user.
''' </summary>
Public Class LocalSettings
    ''' <summary>
    ''' Every settings path is built from this shared value, so changing it at run time moves where
    ''' all instances read and write.
    ''' </summary>
    Public Shared m_AppName As String = "StoreLIVE!"

    Public Sub New()
        Try
            Dim reader As New XMLReader()
            ' This is the shared file directly under the application-name folder, one level above
            ' the per-installation folder that SettingsFullPathAndFileName points to.
            Dim file = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\" & m_AppName & "\" & PosBeUpdateSettingsFileName
            ' Lookup order is per-installation file first, then the shared file, then a file named
            ' only PosBeUpdateSettings.xml, which resolves against the process's current
            ' directory.
            If My.Computer.FileSystem.FileExists(SettingsFullPathAndFileName) Then
                m_Settings = reader.Readxml(SettingsFullPathAndFileName)
            ElseIf My.Computer.FileSystem.FileExists(file) Then
                ' The Save that follows copies the shared file into the per-installation folder,
                ' so the next start takes the first branch instead.
                m_Settings = reader.Readxml(file)
                Save()
            Else
                ' Only when the settings still come from this fallback file does the code below
                ' try to replace a development-style server address.
                m_Settings = reader.Readxml(PosBeUpdateSettingsFileName)
                ' The address is treated as unset when it holds the :62368 port or equals the same
                ' localhost URL that the ServerAddress getter returns as its default.
                If ServerAddress.IndexOf(":62368") >= 0 OrElse ServerAddress = "http://localhost/StoreLiveService/PosBeService.svc" Then
                    Try
                        ' The client endpoints come from the executable's own .config file at
                        ' machine level (ConfigurationUserLevel.None), not from any per-user
                        ' configuration.
                        Dim con As System.Configuration.Configuration = System.Configuration.ConfigurationManager.OpenExeConfiguration(System.Configuration.ConfigurationUserLevel.None)
                        Dim sectionGroup As System.ServiceModel.Configuration.ServiceModelSectionGroup = System.ServiceModel.Configuration.ServiceModelSectionGroup.GetSectionGroup(con)
                        Dim bindings As System.ServiceModel.Configuration.BindingsSection = sectionGroup.Bindings
                        Dim clientSec As System.ServiceModel.Configuration.ClientSection = sectionGroup.Client

                        Dim endpoints As System.ServiceModel.Configuration.ChannelEndpointElementCollection = clientSec.Endpoints
                        Try
                            For Each ept As System.ServiceModel.Configuration.ChannelEndpointElement In endpoints
                                ' If several endpoints have this contract, each one is saved in
                                ' turn, and the last match is the address that remains.
                                If ept.Contract = "PosBeService" Then
                                    ServerAddress = ept.Address.ToString()
                                    Save()
                                End If
                            Next
                        Catch ex As Exception

                        End Try
                    Catch ex As Exception

                    End Try
                End If
            End If
            If (Not m_Settings Is Nothing) Then
                ' Only this key gets a default written into the collection, so a later Save
                ' persists it even if the loaded file never had it.
                If (Not m_Settings.AllKeys.Contains("LocalDatabasePath")) Then
                    m_Settings.Add("LocalDatabasePath", "C:\ProgramData\StoreLIVE!\SLManager.s3db")
                End If
            End If
        Catch ex As Exception

        End Try
        Try

            Dim url = String.Empty
            ' An override file is deleted right after it is read, so a given url.txt changes the
            ' server address on one start only.
            If My.Computer.FileSystem.FileExists(SettingsFullPath & "url.txt") Then
                url = My.Computer.FileSystem.ReadAllText(SettingsFullPath & "url.txt")
                My.Computer.FileSystem.DeleteFile(SettingsFullPath & "url.txt")

            ElseIf My.Computer.FileSystem.FileExists(SettingsFullPath & UpdatePathName & "\url.txt") Then
                ' The folder name here joins SettingsFullPath with the UpdatePathName setting as a
                ' plain string, so it only matches an existing folder when that setting holds a
                ' relative folder name.
                url = My.Computer.FileSystem.ReadAllText(SettingsFullPath & UpdatePathName & "\url.txt")
                My.Computer.FileSystem.DeleteFile(SettingsFullPath & UpdatePathName & "\url.txt")
            End If

            If url = String.Empty Then
                ' The startup folder is searched last, only when neither settings-folder location
                ' gave any text.
                If My.Computer.FileSystem.FileExists(Application.StartupPath & "\url.txt") Then
                    url = My.Computer.FileSystem.ReadAllText(Application.StartupPath & "\url.txt")
                    My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\url.txt")
                End If
            End If

            ' The file text is used exactly as read and is not trimmed, so a trailing line break
            ' becomes part of the saved address.
            If url <> String.Empty Then
                ServerAddress = url
                Save()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Public Shared ReadOnly Property SettingsFullPath As String
        Get
            ' The last segment of the startup path names the per-installation folder. For example,
            ' C:\Apps\PosBe gives ...\StoreLIVE!\PosBe\. If there is no separator, LastIndexOfAny
            ' returns -1, and adding 1 makes Substring keep the whole path.
            Return Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\" & m_AppName & "\" & Application.StartupPath.Substring(Application.StartupPath.LastIndexOfAny("\/".ToCharArray()) + 1) & "\"
        End Get
    End Property

    ''' <summary>
    ''' This matches SettingsFullPath followed by the settings file name, and it is the only
    ''' location that Save writes to.
    ''' </summary>
    Public Shared ReadOnly Property SettingsFullPathAndFileName As String
        Get
            Return Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\" & m_AppName & "\" & Application.StartupPath.Substring(Application.StartupPath.LastIndexOfAny("\/".ToCharArray()) + 1) & "\" & PosBeUpdateSettingsFileName
        End Get
    End Property

    Public Shared ReadOnly Property PosBeUpdateSettingsFileName As String
        Get
            Return "PosBeUpdateSettings.xml"
        End Get
    End Property

    ''' <summary>
    ''' Getters written like this one fall back to their default only when no collection was loaded,
    ''' and return Nothing when the collection exists but lacks the key.
    ''' </summary>
    Public Property AutoUpdate As String
        Get
            If (Me.m_Settings IsNot Nothing) Then
                Return Me.m_Settings.Item("AutoUpdate")
            End If
            Return "True"
        End Get
        Set(ByVal Value As String)
            SetValue("AutoUpdate", Value)
        End Set
    End Property

    Public Property DefaultPriceLevel As String
        Get
            If (Me.m_Settings IsNot Nothing) Then
                Return Me.m_Settings.Item("DefaultPriceLevel")
            End If
            Return String.Empty
        End Get
        Set(ByVal Value As String)
            SetValue("DefaultPriceLevel", Value)
        End Set
    End Property

    Public Property DefaultPrintLabel As String
        Get
            If (Me.m_Settings IsNot Nothing) Then
                Return Me.m_Settings.Item("DefaultPrintLabel")
            End If
            Return "False"
        End Get
        Set(ByVal Value As String)
            SetValue("DefaultPrintLabel", Value)
        End Set
    End Property

    Public Property IsStoreLIVEHQ As String
        Get
            ' Getters that also test the key return their default both when there is no collection
            ' and when the key is absent.
            If (Me.m_Settings IsNot Nothing AndAlso Not Me.m_Settings.Item("IsStoreLIVEHQ") Is Nothing) Then
                Return Me.m_Settings.Item("IsStoreLIVEHQ")
            End If
            Return "False"
        End Get
        Set(ByVal Value As String)
            SetValue("IsStoreLIVEHQ", Value)
        End Set
    End Property
    Public Property PostMarkServerToken As String
        Get
            If (Me.m_Settings IsNot Nothing AndAlso Not Me.m_Settings.Item("PostMarkServerToken") Is Nothing) Then
                Return Me.m_Settings.Item("PostMarkServerToken")
            End If
            Return "YOUR_POSTMARK_SERVER_TOKEN"
        End Get
        Set(ByVal Value As String)
            SetValue("PostMarkServerToken", Value)
        End Set
    End Property
    Public Property LocalDatabasePath As String
        Get
            If (Me.m_Settings IsNot Nothing AndAlso Not Me.m_Settings.Item("LocalDatabasePath") Is Nothing) Then
                Return Me.m_Settings.Item("LocalDatabasePath")
            End If
            Return "C:\ProgramData\StoreLIVE!\SLManager.s3db"
        End Get
        Set(ByVal Value As String)
            SetValue("LocalDatabasePath", Value)
        End Set
    End Property
    Public Property LogFile As String
        Get
            If (Me.m_Settings IsNot Nothing AndAlso Not Me.m_Settings.Item("LogFile") Is Nothing) Then
                Return Me.m_Settings.Item("LogFile")
            End If
            Return SettingsFullPath & "posbe.log"
        End Get
        Set(ByVal Value As String)
            SetValue("LogFile", Value)
        End Set
    End Property

    Public Property NutrifactTicketType As String
        Get
            If (Me.m_Settings IsNot Nothing) Then
                Return Me.m_Settings.Item("NutrifactTicketType")
            End If
            Return "NUTRI"
        End Get
        Set(ByVal Value As String)
            SetValue("NutrifactTicketType", Value)
        End Set
    End Property

    Public Property OnlySearchScaleItemsOnScaleScreen As Boolean
        Get
            If (Me.m_Settings IsNot Nothing AndAlso Not Me.m_Settings.Item("OnlySearchScaleItemsOnScaleScreen") Is Nothing) Then
                ' CBool accepts the True or False text that the setter writes, and throws
                ' InvalidCastException for any other non-numeric text.
                Return CBool(m_Settings.Item("OnlySearchScaleItemsOnScaleScreen"))
            End If
            Return False
        End Get
        Set(ByVal Value As Boolean)
            ' CStr turns the Boolean into True or False, which CBool in the getter reads back.
            SetValue("OnlySearchScaleItemsOnScaleScreen", CStr(Value))
        End Set
    End Property

    Public Property PriceCheckPrinterName As String
        Get
            If (Me.m_Settings IsNot Nothing) Then
                Return Me.m_Settings.Item("PriceCheckPrinterName")
            End If
            Return "Generic / Text Only"
        End Get
        Set(ByVal Value As String)
            SetValue("PriceCheckPrinterName", Value)
        End Set
    End Property

    Public Property PriceCheckTicketType As String
        Get
            If (Me.m_Settings IsNot Nothing) Then
                Return Me.m_Settings.Item("PriceCheckTicketType")
            End If

            Return "ZEBRAWDFLOGO"
        End Get
        Set(ByVal Value As String)
            SetValue("PriceCheckTicketType", Value)
        End Set
    End Property

    Public Property PrinterName As String
        Get
            If (Me.m_Settings IsNot Nothing) Then
                Return Me.m_Settings.Item("PrinterName")
            End If
            Return "Generic / Text Only"
        End Get
        Set(ByVal Value As String)
            SetValue("PrinterName", Value)
        End Set
    End Property

    Public Property RemoteAccessPassword() As String
        Get
            If (Me.m_Settings IsNot Nothing AndAlso Not Me.m_Settings.Item("RemoteAccessPassword") Is Nothing) Then
                Return Me.m_Settings.Item("RemoteAccessPassword")
            End If
            Return "Test"
        End Get
        Set(ByVal Value As String)
            SetValue("RemoteAccessPassword", Value)
        End Set
    End Property

    Public Property RemoteAccessServerAddress As String
        Get
            If (Me.m_Settings IsNot Nothing AndAlso Not Me.m_Settings.Item("RemoteAccessServerAddress") Is Nothing) Then
                Return Me.m_Settings.Item("RemoteAccessServerAddress")
            End If
            Return "203.0.113.10"
        End Get
        Set(ByVal Value As String)
            SetValue("RemoteAccessServerAddress", Value)
        End Set
    End Property

    Public Property RemoteAccessUsername As String
        Get
            If (Me.m_Settings IsNot Nothing AndAlso Not Me.m_Settings.Item("RemoteAccessUsername") Is Nothing) Then
                Return Me.m_Settings.Item("RemoteAccessUsername")
            End If
            Return "root"
        End Get
        Set(ByVal Value As String)
            SetValue("RemoteAccessUsername", Value)
        End Set
    End Property

    Public Property SavedUsername() As String
        Get
            If (Me.m_Settings IsNot Nothing) Then
                Return Me.m_Settings.Item("SavedUsername")
            End If
            Return String.Empty
        End Get
        Set(ByVal Value As String)
            SetValue("SavedUsername", Value)
        End Set
    End Property

    Public Property ScaleComPort() As String
        Get
            If (Me.m_Settings IsNot Nothing) Then
                Return Me.m_Settings.Item("ScaleComPort")
            End If
            Return "COM1"
        End Get
        Set(ByVal Value As String)
            SetValue("ScaleComPort", Value)
        End Set
    End Property

    Public Property ScaleType() As String
        Get
            If (Me.m_Settings IsNot Nothing) Then
                Return Me.m_Settings.Item("ScaleType")
            End If
            Return "Easyweigh"
        End Get
        Set(ByVal Value As String)
            SetValue("ScaleType", Value)
        End Set
    End Property

    Public Property ServerAddress() As String
        Get
            If (Me.m_Settings IsNot Nothing) Then
                Return Me.m_Settings.Item("ServerAddress")
            End If
            Return "http://localhost/StoreLiveService/PosBeService.svc"
        End Get
        Set(ByVal Value As String)
            SetValue("ServerAddress", Value)
        End Set
    End Property

    Public Property TicketType As String
        Get
            If (Me.m_Settings IsNot Nothing) Then
                Return Me.m_Settings.Item("TicketType")
            End If
            Return "ZEBRAWDFLOGO"
        End Get
        Set(ByVal Value As String)
            Me.SetValue("TicketType", Value)
        End Set
    End Property

    Public Property UpdateFolder() As String
        Get
            If (Me.m_Settings IsNot Nothing) Then
                Return Me.m_Settings.Item("UpdateFolder")
            End If
            Return "Update"
        End Get
        Set(ByVal Value As String)
            SetValue("UpdateFolder", Value)
        End Set
    End Property

    Public Property UpdatePathName() As String
        Get
            If (Me.m_Settings IsNot Nothing) Then
                Return Me.m_Settings.Item("UpdatePathName")
            End If
            Return "http://localhost/StoreLiveUpdate/"
        End Get
        Set(ByVal Value As String)
            SetValue("UpdatePathName", Value)
        End Set
    End Property

    Public Property VersionFileName() As String
        Get
            If (Me.m_Settings IsNot Nothing) Then
                Return Me.m_Settings.Item("VersionFileName")
            End If
            Return "update.xml"
        End Get
        Set(ByVal Value As String)
            SetValue("VersionFileName", Value)
        End Set
    End Property

    Public Property LastKnownCreditTerminalIPAddress As IPAddress
        Get
            Try
                If (Me.m_Settings IsNot Nothing) Then
                    ' A missing key hands Nothing to IPAddress.Parse and a malformed one fails to
                    ' parse. Both throw, and the catch below turns either case into a Nothing
                    ' result.
                    Return IPAddress.Parse(Me.m_Settings.Item("LastKnownCreditTerminalIPAddress"))
                End If
                Return Nothing
            Catch ex As Exception
                Return Nothing
            End Try
        End Get
        Set(ByVal Value As IPAddress)
            ' Passing Nothing throws here, because ToString is called on the value before SetValue
            ' runs.
            SetValue("LastKnownCreditTerminalIPAddress", Value.ToString())
        End Set
    End Property

    ''' <summary>
    ''' This stays Nothing only when no file could be read. SetValue creates it on the first write,
    ''' and the getters check it before every lookup.
    ''' </summary>
    Private m_Settings As NameValueCollection

    ''' <summary>
    ''' The live collection object is returned, so keys changed through it are written by the next
    ''' Save.
    ''' </summary>
    Public ReadOnly Property Settings As NameValueCollection
        Get
            Return m_Settings
        End Get

    End Property

    ''' <summary>
    ''' This creates the collection when it is missing, so setters work even after a failed load.
    ''' </summary>
    Private Sub SetValue(name As String, value As String)
        If (Me.m_Settings Is Nothing) Then
            Me.m_Settings = New NameValueCollection()
        End If
        ' NameValueCollection.Add on an existing key appends a second value that comes back
        ' comma-joined, so an existing key is assigned instead to replace its value.
        If Not Me.m_Settings.Item(name) Is Nothing Then
            Me.m_Settings.Item(name) = value
        Else
            Me.m_Settings.Add(name, value)
        End If
    End Sub

    ''' <summary>
    ''' Writing errors are not caught here. In the constructor they are absorbed by its surrounding
    ''' Try blocks, but other callers receive them.
    ''' </summary>
    Public Sub Save()
        Dim ds As New DataSecurity
        Try
            ' An exception from DecryptData is taken to mean the stored password is not yet in
            ' encrypted form, so only then is it encrypted and written back. A value that already
            ' decrypts is left as is.
            ds.DecryptData(RemoteAccessPassword)
        Catch ex As Exception
            ' The property setter only updates memory, and the Writexml call below persists the
            ' encrypted value.
            Dim encryped = ds.EncryptData(RemoteAccessPassword)
            RemoteAccessPassword = encryped
        End Try
        Dim reader As New XMLReader()
        ' Folder rights are granted only when this call creates the folder. An existing folder
        ' keeps whatever rights it already has.
        If Not My.Computer.FileSystem.DirectoryExists(SettingsFullPath) Then
            My.Computer.FileSystem.CreateDirectory(SettingsFullPath)
            Try
                ' add rights to the directory from Windows > Properties
                ' cleaner approach than altering AD
                Dim dInfo As DirectorySecurity = Directory.GetAccessControl(SettingsFullPath)
                ' This gives the current Windows account full control of the new folder, and any
                ' failure to change the rights is ignored.
                dInfo.AddAccessRule(New FileSystemAccessRule(System.Security.Principal.WindowsIdentity.GetCurrent().User, FileSystemRights.FullControl, AccessControlType.Allow))
                Directory.SetAccessControl(SettingsFullPath, dInfo)
            Catch

            End Try
        End If

        ' The whole collection is written, including keys this class has no property for, and
        ' updatesettings is passed as the name for the written document.
        reader.Writexml(Me.m_Settings, SettingsFullPathAndFileName, "updatesettings")
        Try
            ' Modify rights on the written file are added for the current account on every save,
            ' and any failure is silently ignored.
            Dim fi As FileSecurity = File.GetAccessControl(SettingsFullPathAndFileName)
            fi.AddAccessRule(New FileSystemAccessRule(System.Security.Principal.WindowsIdentity.GetCurrent().User, FileSystemRights.Modify, AccessControlType.Allow))
            File.SetAccessControl(SettingsFullPathAndFileName, fi)

        Catch ex As Exception

        End Try
    End Sub

End Class
