Imports System.IO
Imports Renci.SshNet

''' <summary>
''' Writes a store's item CSV file and uploads it to the GetHomeSome SFTP server named by the
''' integration's settings.
''' </summary>
Public Class GetHomeSome

#Region " Events "

    ''' <summary>
    ''' Progress text.
    ''' </summary>
    Public Event LogMessage(ByVal msg As String)

#End Region
#Region " Public Methods "

    ''' <summary>
    ''' Writes contents to filepath\fileName (the temp folder when filepath is empty), making the
    ''' folder when needed, and returns the full name written.
    ''' </summary>
    Public Function CreateCSVFile(ByVal contents As String, ByVal filepath As String, ByVal fileName As String) As String
        If String.IsNullOrEmpty(filepath) Then filepath = Path.GetTempPath()
        Directory.CreateDirectory(filepath)
        Dim fullName As String = Path.Combine(filepath, fileName)
        File.WriteAllText(fullName, contents)
        RaiseEvent LogMessage("Created " & fullName)
        Return fullName
    End Function

    ''' <summary>
    ''' Writes the file as CreateCSVFile does, then uploads it over SFTP. host is a host name or an
    ''' sftp:// address whose path names the remote folder.
    ''' </summary>
    Public Sub CreateAndUploadCSVFile(ByVal contents As String, ByVal filepath As String, ByVal fileName As String,
                                      ByVal host As String, ByVal port As Integer, ByVal user As String, ByVal password As String)
        Dim fullName As String = CreateCSVFile(contents, filepath, fileName)
        If String.IsNullOrEmpty(host) Then Throw New ArgumentException("No SFTP server is set.", NameOf(host))

        Dim remoteFolder As String = String.Empty
        Dim address As Uri = Nothing
        If Uri.TryCreate(host, UriKind.Absolute, address) AndAlso address.Host <> String.Empty Then
            host = address.Host
            If Not address.IsDefaultPort AndAlso address.Port > 0 Then port = address.Port
            remoteFolder = Uri.UnescapeDataString(address.AbsolutePath).TrimEnd("/"c)
        End If

        Using client As New SftpClient(host, port, user, password)
            RaiseEvent LogMessage(String.Format("Connecting to {0}:{1}...", host, port))
            client.Connect()
            Using stream As FileStream = File.OpenRead(fullName)
                client.UploadFile(stream, If(remoteFolder = String.Empty, fileName, remoteFolder & "/" & fileName), True)
            End Using
            client.Disconnect()
        End Using
        RaiseEvent LogMessage("Uploaded " & fileName)
    End Sub

#End Region

End Class
