' Stands in for the remote PosBeService server (the service behind PosBeData's PosBeServiceClient),
' which is not part of these libraries: a console start for PosBeServer.

''' <summary>
''' mono PosBeServiceHost.exe [address] [database file]
''' Serves the PosBeService contract at the address (default http://127.0.0.1:8731/PosBeService),
''' keeping what callers send in the SQLite file (default PosBeServiceHost.s3db in the current folder),
''' until the process is stopped.
''' </summary>
Public Module Program

    Public Const DefaultAddress As String = "http://127.0.0.1:8731/PosBeService"
    Public Const DefaultDatabase As String = "PosBeServiceHost.s3db"

    Public Sub Main(ByVal args As String())
        Dim address As String = If(args.Length > 0, args(0), DefaultAddress)
        Dim database As String = If(args.Length > 1, args(1), DefaultDatabase)
        Dim host As ServiceHost = PosBeServer.Start(address, database)
        Console.WriteLine("PosBeService stand-in listening at " & address & " (data: " & IO.Path.GetFullPath(database) & ")")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

End Module
