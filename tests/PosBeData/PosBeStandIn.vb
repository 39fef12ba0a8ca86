Imports System.Net
Imports System.Net.Sockets
Imports System.ServiceModel
Imports PosBeData

' Mono's WCF keeps its configuration and HTTP listener tables in shared lists that are not safe across
' threads: test classes serving or calling the stand-in at the same time fail now and then, so the
' classes of this assembly run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The PosBeService stand-in served in the test process for one test class: a free port on
''' 127.0.0.1 and a new SQLite file, both let go by Dispose.
''' </summary>
Public Class PosBeStandIn
    Implements IDisposable

    Private ReadOnly m_DbFile As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString & ".s3db")
    Private ReadOnly m_Host As ServiceHost
    Public ReadOnly Address As String = FreeAddress()

    ''' <summary>
    ''' The stand-in's SQLite file.
    ''' </summary>
    Public ReadOnly Property DatabaseFile As String
        Get
            Return m_DbFile
        End Get
    End Property

    Public Sub New()
        m_Host = PosBeServiceHost.PosBeServer.Start(Address, m_DbFile)
    End Sub

    ''' <summary>
    ''' A PosBeService address on a port of 127.0.0.1 that nothing listens on.
    ''' </summary>
    Public Shared Function FreeAddress() As String
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        Return "http://127.0.0.1:" & port & "/PosBeService"
    End Function

    ''' <summary>
    ''' A DataManager on the stand-in for signed-in user 1 (not started: LoadNewObjects is the caller's).
    ''' </summary>
    Public Function NewDataManager() As DataManager
        Dim dm As New DataManager(New PosCommon.UserAuth With {.UserId = 1, .IPAddress = "127.0.0.1"}, False, Address)
        dm.UserInfo = New UserInfo With {.UserId = 1}
        Return dm
    End Function

    ''' <summary>
    ''' Starts the stand-in's answering on the Emitter channel of the settings EmitterServer (server),
    ''' EmitterPort, EmitterChannelKey and EmitterChatroomKey; the caller disposes it.
    ''' </summary>
    Public Function StartEmitter(ByVal server As String, ByVal port As Integer, ByVal channelKey As String, ByVal chatroom As String) As PosBeServiceHost.EmitterResponder
        Return PosBeServiceHost.PosBeServer.StartEmitter(m_Host, server, port, channelKey, chatroom)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        m_Host.Close()
        IO.File.Delete(m_DbFile)
    End Sub
End Class
