' Resolves per-installation folders under the user's local application data. A base folder is
' named after the SQL server and database read from a sibling service's Web.config, and the auth
' file, temp and browser-data locations sit beneath it. Every path helper calls GetAppDataPath,
' which re-reads and parses the config on each call, so the result follows any change to that file
' or to the working directory. The directory helpers create or remove these folders, and the temp
' ones swallow all errors.
Imports System.IO

Public Class FileHelper
    ''' <summary>
    ''' No return type is declared, so the path comes back typed as Object.
    ''' </summary>
    Function GetAuthFilePath()
        Return Path.Combine(GetAppDataPath, "user_auto_auth.json")
    End Function

    Function GetTempDirectory() As String
        Return IO.Path.Combine(GetAppDataPath, "temp")
    End Function

    Function GetWebView2UserDataDirectory() As String
        Return IO.Path.Combine(GetAppDataPath, "WebView2")
    End Function

    Sub CreateTempDirectory()
        Try
            Dim TempPath As String = GetTempDirectory()
            If Directory.Exists(TempPath) = False Then
                Directory.CreateDirectory(TempPath)
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' The folder is deleted recursively with all its contents. Failures are ignored, so the folder
    ''' may be left partly removed.
    ''' </summary>
    Sub DeleteTempDirectory()
        Try
            Dim TempPath As String = GetTempDirectory()
            If Directory.Exists(TempPath) = True Then
                Directory.Delete(TempPath, True)
            End If
        Catch
        End Try
    End Sub

    Function GetAppDataPath() As String
        Dim appDataPath As String =
            System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)

        ' The config path is relative to the process's current working directory, not to the
        ' executable's location.
        Try
            ' Load your config file
            Dim config = XDocument.Load("..\..\..\StoreLiveService\Web.config")

            ' Get the appSettings element
            Dim appSettings = config.Element("configuration").Element("appSettings")

            ' Extract the SqlServerPath value
            Dim serverName = appSettings.Elements("add") _
                                    .Where(Function(e) e.Attribute("key")?.Value = "SqlServer") _
                                    .Select(Function(e) e.Attribute("value")?.Value) _
                                    .FirstOrDefault _
                                    .Replace("\SQLEXPRESS", "")

            ' Extract the SqlDatabase value
            Dim databaseName = appSettings.Elements("add") _
                                    .Where(Function(e) e.Attribute("key")?.Value = "SqlDatabase") _
                                    .Select(Function(e) e.Attribute("value")?.Value) _
                                    .FirstOrDefault

            ' The names are sanitised because a server such as HOST\INST keeps its backslash after
            ' the case-sensitive \SQLEXPRESS removal. For example, MYPC\SQLEXPRESS with database
            ' Store gives ...\PosBe\MYPC\Store. A missing SqlServer key makes FirstOrDefault
            ' return Nothing, and the Replace call then throws into the fallback. A missing
            ' SqlDatabase key yields a folder named _.
            Dim ServerFolder As String = ReplaceInvalidFileNameChars(serverName)
            Dim SqlFolder As String = ReplaceInvalidFileNameChars(databaseName)

            ' GetFolderPath C:\Users\[user]\AppData\Local
            ' System.IO.Path.Combine appends a \
            appDataPath = IO.Path.Combine(appDataPath, "PosBe", ServerFolder, SqlFolder)
        Catch
            ' Handle any errors gracefully and fallback to the default path
            ' If loading fails, default to the original app data path
            appDataPath = IO.Path.Combine(appDataPath, "PosBe")
        End Try

        ' The path is only computed here and is not created; CreateAppDataDirectory does that.
        Return appDataPath

    End Function

    ''' <summary>
    ''' Unlike the temp helpers, errors here propagate to the caller. CreateDirectory also builds
    ''' any missing parent folders and does nothing if the folder already exists.
    ''' </summary>
    Sub CreateAppDataDirectory()
        Directory.CreateDirectory(GetAppDataPath)
    End Sub

    ''' <summary>
    ''' Each invalid file-name character is replaced with an underscore, so a:b becomes a_b. Null,
    ''' empty or whitespace-only input returns a single underscore, which keeps a non-empty path
    ''' segment.
    ''' </summary>
    Public Function ReplaceInvalidFileNameChars(fileName As String) As String
        If Not String.IsNullOrWhiteSpace(fileName) Then
            Dim invalidChars As Char() = IO.Path.GetInvalidFileNameChars()
            For Each c As Char In invalidChars
                fileName = fileName.Replace(c, "_"c)
            Next
            Return fileName
        Else
            Return "_"
        End If
    End Function

End Class
