' Stands in for the store's server on the Emitter channel (the side that answers PosBeData's
' EmitterDataService), which is not part of these libraries: it answers from the same store, with
' the same work as the WCF side (PosBeServer.Invoke).

''' <summary>
''' Subscribed to {chatroom}/client under the channel key: joins each request's chunks (by clientid
''' and Number), runs the operation its url names (/depts/GetDepts: the list depts, the operation
''' GetDepts) on the request's body (dq, Id, key and ua by parameter name; updatelist for the array),
''' and answers on {chatroom}/server with {"depts":[...]}, as chunk k of n with Number = the
''' request's Number + k - 1, as EmitterDataService.TransmitRequest reads them.
''' </summary>
Public Class EmitterResponder
    Implements IDisposable

#Region "Fields"

    ''' <summary>
    ''' The largest value of one message, as the client splits its requests.
    ''' </summary>
    Private Const ChunkSize As Integer = 57000

    Private m_Server As PosBeServer
    Private m_Connection As Emitter.Connection
    Private m_ChannelKey As String
    Private m_Chatroom As String
    ''' <summary>
    ''' Chunks of requests not yet whole, by clientid and Number.
    ''' </summary>
    Private m_Chunks As New Dictionary(Of String, SortedDictionary(Of Integer, String))
    Private m_Answered As New List(Of String)

#End Region

    Public Sub New(ByVal server As PosBeServer, ByVal emitterServer As String, ByVal port As Integer, ByVal channelKey As String, ByVal chatroom As String)
        m_Server = server
        m_ChannelKey = channelKey
        m_Chatroom = chatroom
        m_Connection = New Emitter.Connection(emitterServer, port, channelKey)
        m_Connection.Connect()
        m_Connection.On(channelKey, chatroom & "/client", AddressOf Receive)
    End Sub

    ''' <summary>
    ''' The urls of the requests answered, in the order they came.
    ''' </summary>
    Public ReadOnly Property Answered As String()
        Get
            SyncLock m_Answered
                Return m_Answered.ToArray()
            End SyncLock
        End Get
    End Property

    Private Sub Receive(ByVal channel As String, ByVal bytes As Byte())
        Dim msg As Global.PosBeData.message = JsonConvert.DeserializeObject(Of Global.PosBeData.message)(Text.Encoding.UTF8.GetString(bytes))
        If msg Is Nothing OrElse msg.messagetype <> "client" Then Return
        Dim id As String = msg.clientid & "|" & msg.Number
        Dim request As String
        SyncLock m_Chunks
            Dim chunks As SortedDictionary(Of Integer, String) = Nothing
            If Not m_Chunks.TryGetValue(id, chunks) Then
                chunks = New SortedDictionary(Of Integer, String)
                m_Chunks(id) = chunks
            End If
            chunks(msg.responsenumber) = msg.value
            If chunks.Count < msg.totalresponses Then Return
            m_Chunks.Remove(id)
            request = String.Concat(chunks.Values)
        End SyncLock
        Dim reply As String
        Try
            reply = Answer(request)
        Catch ex As Exception
            ' No answer: the client tries again, then gives up, as with a server that failed.
            Console.Error.WriteLine("Emitter request failed: " & ex.Message)
            Return
        End Try
        Dim count As Integer = Math.Max(1, CInt(Math.Ceiling(reply.Length / ChunkSize)))
        For k As Integer = 1 To count
            Dim part As String = reply.Substring((k - 1) * ChunkSize, Math.Min(ChunkSize, reply.Length - (k - 1) * ChunkSize))
            m_Connection.Publish(m_ChannelKey, m_Chatroom & "/server", JsonConvert.SerializeObject(New Global.PosBeData.message With {
                .clientid = msg.clientid, .messagetype = "server", .Number = msg.Number + k - 1, .responsenumber = k, .totalresponses = count, .value = part}))
        Next
    End Sub

    ''' <summary>
    ''' The reply value of a whole request: {"&lt;list&gt;": result}.
    ''' </summary>
    Private Function Answer(ByVal request As String) As String
        Dim req As JObject = JObject.Parse(request)
        Dim url As String() = req.Value(Of String)("url").Trim("/"c).Split("/"c)
        Dim op As MethodInfo = m_Server.Operation(url(url.Length - 1))
        If op Is Nothing Then Throw New InvalidOperationException("No operation " & url(url.Length - 1) & ".")
        Dim bodyToken As JToken = req("body")
        Dim body As JObject = If(bodyToken.Type = JTokenType.String, JObject.Parse(bodyToken.ToString()), CType(bodyToken, JObject))
        Dim args As Object() = op.GetParameters().Select(Function(p) Argument(body, p)).ToArray()
        Dim result As Object = m_Server.Invoke(op, args)
        SyncLock m_Answered
            m_Answered.Add(req.Value(Of String)("url"))
        End SyncLock
        Return New JObject(New JProperty(url(0), If(result Is Nothing, JValue.CreateNull(), JToken.FromObject(result)))).ToString(Newtonsoft.Json.Formatting.None)
    End Function

    ''' <summary>
    ''' The body's value for the parameter: by its name (any case), the array of an update from
    ''' updatelist; a value the body lacks stays empty.
    ''' </summary>
    Private Shared Function Argument(ByVal body As JObject, ByVal p As ParameterInfo) As Object
        Dim token As JToken = body.GetValue(p.Name, StringComparison.OrdinalIgnoreCase)
        If token Is Nothing AndAlso p.ParameterType.IsArray Then token = body("updatelist")
        If token Is Nothing OrElse token.Type = JTokenType.Null Then
            Return If(p.ParameterType.IsValueType, Activator.CreateInstance(p.ParameterType), Nothing)
        End If
        ' A number sent as text (RequestwithDetails.Id: "2.0" for a Decimal 2.0) is read as a number.
        If token.Type = JTokenType.String AndAlso p.ParameterType.IsPrimitive Then
            Return Convert.ChangeType(Decimal.Parse(token.ToString(), Globalization.CultureInfo.InvariantCulture), p.ParameterType)
        End If
        Return token.ToObject(p.ParameterType)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        m_Connection.Dispose()
    End Sub

End Class
