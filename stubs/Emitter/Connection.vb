' Stands in for Emitter.Connection of the Emitter pub/sub client library (not served on NuGet).
' Written from the calls EmitterDataService makes: messages are delivered between the connections
' of one process that share server, port, channel key and channel, through an in-process broker.
Imports System.Collections.Generic
Imports System.Text
Imports System.Threading

Namespace Emitter

    ''' <summary>
    ''' Called for each message that arrives on a subscribed channel.
    ''' </summary>
    Public Delegate Sub MessageHandler(ByVal channel As String, ByVal message As Byte())

    ''' <summary>
    ''' A client connection to a pub/sub server, here the broker of this process.
    ''' </summary>
    Public Class Connection
        Implements IDisposable

#Region " Members "

        Private m_Server As String
        Private m_Port As Integer
        Private m_DefaultKey As String
        Private m_Connected As Boolean = False
        Private ReadOnly m_Subscriptions As New List(Of Broker.Subscription)
        Private ReadOnly m_Lock As New Object

#End Region
#Region " Constructors "

        ''' <summary>
        ''' Makes an unconnected connection to server:port; key is the default channel key.
        ''' </summary>
        Public Sub New(ByVal server As String, ByVal port As Integer, ByVal key As String)
            m_Server = server
            m_Port = port
            m_DefaultKey = key
        End Sub

#End Region
#Region " Public Methods "

        Public Sub Connect()
            SyncLock m_Lock
                m_Connected = True
            End SyncLock
        End Sub

        ''' <summary>
        ''' Subscribes handler to channel under the channel key given.
        ''' </summary>
        Public Sub [On](ByVal key As String, ByVal channel As String, ByVal handler As MessageHandler)
            If handler Is Nothing Then Throw New ArgumentNullException(NameOf(handler))
            SyncLock m_Lock
                If Not m_Connected Then Throw New InvalidOperationException("The connection is not connected.")
                m_Subscriptions.Add(Broker.Subscribe(Me, Address(key, channel), handler))
            End SyncLock
        End Sub

        ''' <summary>
        ''' Publishes message (sent as UTF-8) to every subscriber of channel under the channel key given.
        ''' </summary>
        Public Sub Publish(ByVal key As String, ByVal channel As String, ByVal message As String)
            SyncLock m_Lock
                If Not m_Connected Then Throw New InvalidOperationException("The connection is not connected.")
            End SyncLock
            Broker.Publish(Address(key, channel), TrimChannel(channel), Encoding.UTF8.GetBytes(If(message, String.Empty)))
        End Sub

        ''' <summary>
        ''' Drops this connection's subscriptions; it can connect again later.
        ''' </summary>
        Public Sub Disconnect()
            SyncLock m_Lock
                For Each s In m_Subscriptions
                    Broker.Unsubscribe(s)
                Next
                m_Subscriptions.Clear()
                m_Connected = False
            End SyncLock
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Disconnect()
        End Sub

#End Region
#Region " Private Methods "

        Private Function Address(ByVal key As String, ByVal channel As String) As String
            Return String.Concat(m_Server, ":", m_Port.ToString(), "|", If(key, m_DefaultKey), "|", TrimChannel(channel))
        End Function

        Private Shared Function TrimChannel(ByVal channel As String) As String
            Return If(channel, String.Empty).Trim("/"c)
        End Function

#End Region

    End Class

    ''' <summary>
    ''' Holds the subscriptions of all connections of this process and hands each published message to
    ''' the handlers subscribed to its address on a pool thread, as a network client would; each
    ''' subscription gets its messages one at a time, in the order they were published.
    ''' </summary>
    Friend NotInheritable Class Broker

        Friend Class Subscription
            Public Address As String
            Public Owner As Connection
            Public Handler As MessageHandler
            Private ReadOnly m_Pending As New Queue(Of KeyValuePair(Of String, Byte()))
            Private m_Delivering As Boolean = False

            ''' <summary>
            ''' Queues the message; unless a delivery runs already, starts one on a pool thread.
            ''' </summary>
            Public Sub Deliver(ByVal channel As String, ByVal message As Byte())
                SyncLock m_Pending
                    m_Pending.Enqueue(New KeyValuePair(Of String, Byte())(channel, message))
                    If m_Delivering Then Return
                    m_Delivering = True
                End SyncLock
                ThreadPool.QueueUserWorkItem(AddressOf DeliverPending)
            End Sub

            ''' <summary>
            ''' Hands the queued messages to the handler in order until none is left.
            ''' </summary>
            Private Sub DeliverPending(ByVal state As Object)
                Do
                    Dim item As KeyValuePair(Of String, Byte())
                    SyncLock m_Pending
                        If m_Pending.Count = 0 Then
                            m_Delivering = False
                            Return
                        End If
                        item = m_Pending.Dequeue()
                    End SyncLock
                    Handler(item.Key, item.Value)
                Loop
            End Sub
        End Class

        Private Shared ReadOnly s_Subscriptions As New List(Of Subscription)
        Private Shared ReadOnly s_Lock As New Object

        Private Sub New()
        End Sub

        Friend Shared Function Subscribe(ByVal owner As Connection, ByVal address As String, ByVal handler As MessageHandler) As Subscription
            Dim s As New Subscription With {.Address = address, .Owner = owner, .Handler = handler}
            SyncLock s_Lock
                s_Subscriptions.Add(s)
            End SyncLock
            Return s
        End Function

        Friend Shared Sub Unsubscribe(ByVal s As Subscription)
            SyncLock s_Lock
                s_Subscriptions.Remove(s)
            End SyncLock
        End Sub

        Friend Shared Sub Publish(ByVal address As String, ByVal channel As String, ByVal message As Byte())
            ' Queued under the lock, so messages published one after another reach each subscriber in that order.
            SyncLock s_Lock
                For Each s In s_Subscriptions
                    ' Each subscriber gets its own copy, so one handler changing the bytes cannot affect another.
                    If s.Address = address Then s.Deliver(channel, CType(message.Clone(), Byte()))
                Next
            End SyncLock
        End Sub

    End Class

End Namespace
