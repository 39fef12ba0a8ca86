' Sends data-service requests to a backend over an Emitter publish/subscribe connection and
' returns the replies as typed lists. The constructor reads the server, port and key settings
' through DataManager, connects, and subscribes to the chatroom's server channel, whose messages
' land in an incoming buffer. Each public method wraps a route and a JSON body in a urlrequest,
' passes it to SendRequest, and deserializes the reply into a list wrapper. TransmitRequest splits
' large requests into numbered parts, publishes them to the client channel, and polls the incoming
' buffer until a reply for its client key is complete or 20 seconds pass. SendRequest then
' disconnects and disposes the connection, so an instance carries one request.
Imports System.Text
Imports Newtonsoft.Json
Imports emitter
Imports Newtonsoft.Json.Linq
Partial Public Class EmitterDataService
    Private m_DataManager As DataManager
    ''' <summary>
    ''' Created and connected in the constructor and disposed at the end of SendRequest, so it is
    ''' live for exactly one request.
    ''' </summary>
    Private m_emitter As Emitter.Connection
    ''' <summary>
    ''' Loop flag for the receive loop in TransmitRequest; read and written only through RunThread
    ''' so the lock covers it.
    ''' </summary>
    Private m_runthread As Boolean = False
    ''' <summary>
    ''' Reset when each send starts; both the 20-second timeout and the logged call duration are
    ''' measured from it.
    ''' </summary>
    Private m_runthreadstarttime As DateTime = Now
    ''' <summary>
    ''' Incremented once per transmission, so a retry inside SendRequest sends a new Number that the
    ''' reply must echo.
    ''' </summary>
    Private m_MessageCounter As Integer = 0
    ''' <summary>
    ''' Number the next accepted reply part must carry; starts equal to the counter and rises by one
    ''' after each partial part.
    ''' </summary>
    Private m_ExpectedResponseNumber As Integer = 0
    ''' <summary>
    ''' Filled by the subscription callback as UTF-8 text and drained from the front by
    ''' TransmitRequest; set to Nothing once SendRequest ends.
    ''' </summary>
    Private m_IncomingMessageBuffer As New List(Of String)
    ''' <summary>
    ''' Holds pending request texts; a request is only published once it reaches the front, and is
    ''' removed from the front when its wait ends.
    ''' </summary>
    Private m_OutgoingMessageBuffer As New List(Of String)
    ''' <summary>
    ''' Result of the latest transmission; stays empty when the wait times out or no final part
    ''' arrives.
    ''' </summary>
    Private m_ReturnMessage As String = String.Empty
    Dim synclock1 As New Object
    Private m_Server As String
    Private m_Port As Integer
    Private m_ChannelKey As String
    ''' <summary>
    ''' Used as the prefix of both channel names, "{key}/client" for requests and "{key}/server" for
    ''' replies.
    ''' </summary>
    Private m_ChatroomKey As String

    ''' <summary>
    ''' Wraps the flag in a SyncLock on synclock1 so reads and writes from different threads see a
    ''' consistent value.
    ''' </summary>
    Private Property RunThread As Boolean
        Get
            SyncLock synclock1
                Return m_runthread
            End SyncLock
        End Get
        Set(ByVal value As Boolean)
            SyncLock synclock1
                m_runthread = value
            End SyncLock
        End Set
    End Property

    ''' <summary>
    ''' Setting lookups run in order and each overrides a default only when an active row exists;
    ''' the connection is opened and subscribed before the constructor returns.
    ''' </summary>
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
        ' Default endpoint used when no active EmitterServer or EmitterPort setting is found.
        m_Server = "pubsub1.example"
        m_Port = 8080
        Dim settingcollection As SettingCollection = New SettingCollection(m_DataManager)
        settingcollection.Query.SetWhere_Ref_Setting_CD_Equals("EmitterServer")
        settingcollection.Query.SetWhere_Activ_YN_Equals("Y")
        settingcollection.LoadDataUsingQuery()
        ' Only the first active row is used when several match.
        If settingcollection.Count > 0 Then
            m_Server = settingcollection(0).Value_TX
        End If
        settingcollection = New SettingCollection(m_DataManager)
        settingcollection.Query.SetWhere_Ref_Setting_CD_Equals("EmitterPort")
        settingcollection.Query.SetWhere_Activ_YN_Equals("Y")
        settingcollection.LoadDataUsingQuery()
        If settingcollection.Count > 0 Then
            ' A non-numeric port value is ignored, leaving the default of 8080 in place.
            If IsNumeric(settingcollection(0).Value_TX) Then
                m_Port = CInt(settingcollection(0).Value_TX)
            End If
        End If
        settingcollection = New SettingCollection(m_DataManager)
        settingcollection.Query.SetWhere_Ref_Setting_CD_Equals("EmitterChannelKey")
        settingcollection.Query.SetWhere_Activ_YN_Equals("Y")
        settingcollection.LoadDataUsingQuery()
        ' The channel and chatroom keys have no defaults, so they stay Nothing if their settings
        ' are missing.
        If settingcollection.Count > 0 Then
            m_ChannelKey = settingcollection(0).Value_TX
        End If
        settingcollection = New SettingCollection(m_DataManager)
        settingcollection.Query.SetWhere_Ref_Setting_CD_Equals("EmitterChatroomKey")
        settingcollection.Query.SetWhere_Activ_YN_Equals("Y")
        settingcollection.LoadDataUsingQuery()
        If settingcollection.Count > 0 Then
            m_ChatroomKey = settingcollection(0).Value_TX
        End If

        ' Server, port and channel key must be settled here, since the connection is built from
        ' them once.
        m_emitter = New Emitter.Connection(m_Server, m_Port, m_ChannelKey)

        m_emitter.Connect()
        ' Replies arrive on "{chatroom}/server"; each payload is decoded as UTF-8 and queued for
        ' TransmitRequest to parse.
        m_emitter.On(m_ChannelKey, $"{m_ChatroomKey}/server", Sub(channel As String, msg As Byte())
                                                                   Dim stringmsg As String = Encoding.UTF8.GetString(msg)
                                                                   ' SendRequest sets the buffer to Nothing when it
                                                                   ' finishes, so messages arriving after that are
                                                                   ' dropped instead of added.
                                                                   If m_IncomingMessageBuffer IsNot Nothing Then
                                                                       m_IncomingMessageBuffer.Add(stringmsg)
                                                                   End If
                                                               End Sub)
    End Sub
    ''' <summary>
    ''' Builds an id shaped as 5 random digits, the local date as MMDDYYYY, the time as HH:MM:SS:mmm
    ''' and 8 random digits, joined by hyphens, so TransmitRequest can pick out replies addressed to
    ''' this call.
    ''' </summary>
    Private Function GetClientKey() As String
        ' The seed comes from a new Guid, so two clients in the same millisecond get different
        ' random parts.
        Dim rndgen As New Random(Guid.NewGuid().GetHashCode())
        ' Next(99999) yields 0 to 99998 and Next(99999999) yields 0 to 99999998; PadLeft keeps
        ' each part at fixed width, so 42 becomes "00042".
        Return $"{rndgen.Next(99999).ToString.PadLeft(5, "0"c)}-{Now.Month.ToString.PadLeft(2, "0"c)}{Now.Day.ToString.PadLeft(2, "0"c)}{Now.Year.ToString.PadLeft(4, "0"c)}-{Now.Hour.ToString.PadLeft(2, "0"c)}:{Now.Minute.ToString.PadLeft(2, "0"c)}:{Now.Second.ToString.PadLeft(2, "0"c)}:{Now.Millisecond.ToString.PadLeft(3, "0"c)}-{rndgen.Next(99999999).ToString.PadLeft(8, "0"c)}"
    End Function

    ''' <summary>
    ''' Makes at most three transmissions: attempts goes 0, 1, 2 and the loop ends when a non-empty
    ''' reply arrives or attempts passes 2. The jsonfilter argument is passed along unchanged.
    ''' </summary>
    Private Function SendRequest(ByVal requestjson As String, ByVal jsonfilter As String) As String
        Dim ReturnMessage As String = String.Empty
        Dim attempts As Integer = 0
        Do
            ReturnMessage = TransmitRequest(requestjson, jsonfilter)
            ' The retry message is logged after the repeated transmission, so it appears after the
            ' second and third attempts and never after the first.
            If attempts > 0 Then
                If m_DataManager.Settings IsNot Nothing Then
                    Logging.WriteMessage("WebCall Failed Retrying Request: " & requestjson, m_DataManager)
                End If
            End If
            ' An empty string is the only failure signal from TransmitRequest, so any non-empty
            ' reply ends the retries.
            If ReturnMessage <> String.Empty Then Exit Do
            attempts += 1
        Loop While attempts <= 2


        ' Teardown runs on success and failure alike; afterwards both buffers are Nothing and the
        ' connection is disposed, so a second call on this instance cannot send.
        m_IncomingMessageBuffer.Clear()
        m_OutgoingMessageBuffer.Clear()
        m_IncomingMessageBuffer = Nothing
        m_OutgoingMessageBuffer = Nothing
        m_emitter.Disconnect()
        m_emitter.Dispose()


        Return ReturnMessage
    End Function

    ''' <summary>
    ''' Queues the request, publishes it in one or more parts under a fresh client key, then polls
    ''' the incoming buffer every 20 ms until the final matching part arrives or the timeout fires,
    ''' and returns the assembled text or an empty string.
    ''' </summary>
    Private Function TransmitRequest(ByVal requestjson As String, ByVal jsonfilter As String) As String
        m_OutgoingMessageBuffer.Add(requestjson)

        ' Waits in 100 ms steps until this request is at the front of the outgoing queue, which
        ' keeps requests in order when several are pending.
        While m_OutgoingMessageBuffer.Count > 0
            If m_OutgoingMessageBuffer(0) = requestjson Then Exit While
            Threading.Thread.Sleep(100)
        End While

        ' The flag and start time are set before publishing so the timeout also covers the publish
        ' step.
        RunThread = True
        m_runthreadstarttime = Now
        Dim ClientKey As String = GetClientKey()
        ' Cleared so a reply left from an earlier attempt cannot be returned by this one.
        m_ReturnMessage = String.Empty

        m_MessageCounter += 1
        ' Requests longer than 57000 characters go out in parts; for a 120000-character request
        ' the parts are 57000, 57000 and 6000 characters, sent with responsenumber 1 to 3 and
        ' totalresponses 3.
        If requestjson.Length > 57000 Then
            Dim messagelist As New List(Of String)
            ' After this loop requestjson holds only the final part, so the value check in the
            ' receive loop below compares replies with that part.
            Do While requestjson.Length > 57000
                messagelist.Add(requestjson.Substring(0, 57000))
                requestjson = requestjson.Substring(57000)
            Loop
            ' Skips an empty tail when the length is an exact multiple of 57000.
            If requestjson.Length > 0 Then
                messagelist.Add(requestjson)
            End If
            ' All parts share the same client key and Number and differ only in responsenumber.
            For i As Integer = 0 To messagelist.Count - 1
                ' Each chunk is the value of its message, serialized as the single message is.
                Dim messagejson As String = JsonConvert.SerializeObject(New message With {.clientid = ClientKey, .messagetype = "client", .Number = m_MessageCounter, .responsenumber = i + 1, .totalresponses = messagelist.Count, .value = messagelist(i)}, Formatting.None)
                m_emitter.Publish(m_ChannelKey, $"{m_ChatroomKey}/client", messagejson)

            Next

        Else
            ' A short request is sent as one message marked part 1 of 1.
            Dim messagejson As String = JsonConvert.SerializeObject(New message With {.clientid = ClientKey, .messagetype = "client", .Number = m_MessageCounter, .responsenumber = 1, .totalresponses = 1, .value = requestjson}, Formatting.None)
            m_emitter.Publish(m_ChannelKey, $"{m_ChatroomKey}/client", messagejson)
        End If

        ' The first reply part must carry the same Number as the request just sent.
        m_ExpectedResponseNumber = m_MessageCounter

        ' Collects non-final reply parts keyed by their responsenumber until the last part
        ' arrives.
        Dim responselist As New Dictionary(Of Integer, String)

        Do While RunThread
            Try
                ' Drains every queued message on each pass, removing it before parsing, so a
                ' message that fails is not seen again.
                If m_IncomingMessageBuffer.Count > 0 Then
                    Do While m_IncomingMessageBuffer.Count > 0
                        Dim msgdata As String = m_IncomingMessageBuffer(0)
                        m_IncomingMessageBuffer.RemoveAt(0)
                        Dim topicKey As message

                        topicKey = JsonConvert.DeserializeObject(Of message)(msgdata)
                        ' Messages without a client id, or with another client's id, are skipped,
                        ' which lets several clients share the server channel.
                        If topicKey.clientid IsNot Nothing Then
                            If topicKey.clientid = ClientKey Then
                                ' A message whose value equals the request text is ignored rather
                                ' than taken as the reply.
                                If topicKey.value <> requestjson Then
                                    ' Keep-Alive messages, client-typed messages and parts
                                    ' numbered 0 or below are ignored and do not extend or end the
                                    ' wait.
                                    If topicKey.responsenumber > 0 AndAlso topicKey.value <> "Keep-Alive" AndAlso topicKey.messagetype = "server" Then
                                        ' Number checking: with a counter of 7, the first part
                                        ' must carry Number 7, and after it is stored the next
                                        ' part must carry 8.
                                        If m_ExpectedResponseNumber = topicKey.Number Then
                                            ' Any part before the last is stored; a part whose
                                            ' responsenumber reaches totalresponses is treated as
                                            ' the final one.
                                            If topicKey.responsenumber < topicKey.totalresponses Then
                                                ' Dictionary.Add throws on a repeated
                                                ' responsenumber; the Catch below swallows it and
                                                ' that message is lost.
                                                responselist.Add(topicKey.responsenumber, topicKey.value)
                                                m_ExpectedResponseNumber += 1
                                            Else
                                                ' With stored parts, the reply is parts 1 through
                                                ' Count in order followed by the final part; a gap
                                                ' in the numbering makes the lookup throw, so
                                                ' nothing is returned and the wait runs on.
                                                If responselist.Count > 0 Then
                                                    Dim sbsrc As New StringBuilder
                                                    For i As Integer = 1 To responselist.Count
                                                        sbsrc.Append(responselist(i))
                                                    Next
                                                    sbsrc.Append(topicKey.value)
                                                    m_ReturnMessage = sbsrc.ToString
                                                    RunThread = False
                                                Else
                                                    ' A single-part reply is returned as is, and an
                                                    ' empty value leaves the result empty so SendRequest
                                                    ' will retry.
                                                    If topicKey.value.ToString = String.Empty Then
                                                        m_ReturnMessage = String.Empty
                                                    Else
                                                        m_ReturnMessage = topicKey.value.ToString
                                                    End If
                                                    RunThread = False
                                                End If
                                            End If

                                        End If
                                    End If

                                End If
                            End If
                        End If
                    Loop
                End If
            Catch ex As Exception

            Finally
                ' The Finally runs on every pass, even after a swallowed error, so the 20-second
                ' limit always applies.
                Dim runtime As TimeSpan = Now.Subtract(m_runthreadstarttime)
                ' Seconds is the whole-second part of the elapsed time; since the check repeats
                ' about every 20 ms, the loop stops once it exceeds 20, at about 21 seconds.
                If runtime.Seconds > 20 Then
                    RunThread = False
                    If m_DataManager.Settings IsNot Nothing Then
                        Logging.WriteMessage("WebCall Failed Timeout ms: " & runtime.TotalMilliseconds & " Response list count: " & responselist.Count, m_DataManager)
                    End If
                End If
            End Try
            ' Sleeps only while still waiting, so a completed reply returns without the extra
            ' delay.
            If RunThread Then
                Threading.Thread.Sleep(20)
            End If
        Loop
        ' Removes the front entry, which the wait at the start made this request, so the next
        ' queued request can proceed.
        If m_OutgoingMessageBuffer.Count > 0 Then
            m_OutgoingMessageBuffer.RemoveAt(0)
        End If
        ' Duration is logged for every call; an empty result gets a second, failure entry with the
        ' count of parts received.
        Dim ts As TimeSpan = Now.Subtract(m_runthreadstarttime)
        If m_DataManager.Settings IsNot Nothing Then
            Logging.WriteMessage("WebCall ms: " & ts.TotalMilliseconds, m_DataManager)
        End If
        If m_DataManager.Settings IsNot Nothing Then
            If m_ReturnMessage = String.Empty Then
                Logging.WriteMessage("WebCall Failed is Nothing Timeout ms: " & ts.TotalMilliseconds & " Response list count: " & responselist.Count, m_DataManager)
            End If
        End If


        responselist.Clear()
        responselist = Nothing

        ' Returns the field, not a local, so a timed-out call returns the empty string it was
        ' reset to.
        Return m_ReturnMessage
    End Function

    ''' <summary>
    ''' Uses a key in place of UserAuth; the Request is serialized first and sent as a string body
    ''' inside the urlrequest, so the server gets JSON nested in JSON.
    ''' </summary>
    Public Function GetUserSalt(ByVal dq As GalriVik.DataQuery, ByVal key As String) As List(Of PosCommon.dtoUser)
        Dim requestdata As New Request
        requestdata.dq = dq
        requestdata.key = key
        Dim requestjson As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/users/GetUserSalt", .body = JsonConvert.SerializeObject(requestdata, Formatting.None)}, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtouserlist)(SendRequest(requestjson, "users"":")).users
    End Function

    ''' <summary>
    ''' The integer Id is sent as text via CStr, so an id of 42 goes out as "42".
    ''' </summary>
    Public Function GetUserWithDetailsSalt(ByVal Id As Integer, ByVal key As String) As List(Of PosCommon.dtoUser)
        Dim returnlist As List(Of PosCommon.dtoUser)
        Dim requestdata As New RequestwithDetails
        requestdata.Id = CStr(Id)
        requestdata.key = key
        Dim requestjson As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/users/GetUserWithDetailsSalt", .body = JsonConvert.SerializeObject(requestdata, Formatting.None)}, Formatting.None)
        ' The reply is kept in a local so it can be checked before deserializing.
        Dim response As String = SendRequest(requestjson, "users"":")
        ' SendRequest returns an empty string on failure rather than Nothing, so this branch
        ' deserializes in both cases.
        If response IsNot Nothing Then
            returnlist = JsonConvert.DeserializeObject(Of dtouserlist)(response).users
        Else
            returnlist = Nothing
        End If
        Return returnlist
    End Function

    ''' <summary>
    ''' Every reader below follows this pattern: a DataQuery and UserAuth in a Request, a route
    ''' under the entity's path, and the reply read from the matching list property of the wrapper.
    ''' </summary>
    Public Function GetUsers(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As List(Of PosCommon.dtoUser)
        Dim requestdata As New Request
        requestdata.dq = dq
        requestdata.ua = ua
        Dim requestjson As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/users/GetUsers", .body = JsonConvert.SerializeObject(requestdata, Formatting.None)}, Formatting.None)
        ' A timed-out call yields an empty string, which Json.NET deserializes to Nothing, so
        ' reading .users then raises a NullReferenceException in the caller.
        Return JsonConvert.DeserializeObject(Of dtouserlist)(SendRequest(requestjson, "users"":")).users
    End Function

    ''' <summary>
    ''' Detail lookups send a RequestwithDetails whose Id is the Decimal converted to text with
    ''' CStr.
    ''' </summary>
    Public Function GetUserWithDetails(ByVal Id As Decimal, ByVal ua As PosCommon.UserAuth) As List(Of PosCommon.dtoUser)
        Dim requestdata As New RequestwithDetails
        requestdata.Id = CStr(Id)
        requestdata.ua = ua
        Dim requestjson As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/users/GetUserWithDetails", .body = JsonConvert.SerializeObject(requestdata, Formatting.None)}, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtouserlist)(SendRequest(requestjson, "users"":")).users
    End Function

    ''' <summary>
    ''' Updates send the array as updatelist, and the reply is deserialized as a user list like the
    ''' reads.
    ''' </summary>
    Public Function UpdateUsers(ByVal dto As PosCommon.dtoUser(), ByVal ua As PosCommon.UserAuth) As List(Of PosCommon.dtoUser)
        Dim requestdata As New Request
        requestdata.updatelist = dto
        requestdata.ua = ua
        Dim requestjson As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/users/UpdateUsers", .body = JsonConvert.SerializeObject(requestdata, Formatting.None)}, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtouserlist)(SendRequest(requestjson, "users"":")).users
    End Function

    ''' <summary>
    ''' Password rows use their own route prefix and the dtouserpasswordlist wrapper.
    ''' </summary>
    Public Function GetUserPasswords(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As List(Of PosCommon.dtoUserPassword)
        Dim requestdata As New Request
        requestdata.dq = dq
        requestdata.ua = ua
        Dim requestjson As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/userpasswords/GetUserPasswords", .body = JsonConvert.SerializeObject(requestdata, Formatting.None)}, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtouserpasswordlist)(SendRequest(requestjson, "userpasswords"":")).userpasswords
    End Function

    ''' <summary>
    ''' The salt variant authenticates with key instead of UserAuth, as GetUserSalt does.
    ''' </summary>
    Public Function GetUserPasswordsSalt(ByVal dq As GalriVik.DataQuery, ByVal key As String) As List(Of PosCommon.dtoUserPassword)
        Dim requestdata As New Request
        requestdata.dq = dq
        requestdata.key = key
        Dim requestjson As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/userpasswords/GetUserPasswordsSalt", .body = JsonConvert.SerializeObject(requestdata, Formatting.None)}, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtouserpasswordlist)(SendRequest(requestjson, "userpasswords"":")).userpasswords
    End Function

    Public Function GetUserPasswordWithDetails(ByVal Id As Decimal, ByVal ua As PosCommon.UserAuth) As List(Of PosCommon.dtoUserPassword)
        Dim requestdata As New RequestwithDetails
        requestdata.Id = CStr(Id)
        requestdata.ua = ua
        Dim requestjson As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/userpasswords/GetUserPasswordWithDetails", .body = JsonConvert.SerializeObject(requestdata, Formatting.None)}, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtouserpasswordlist)(SendRequest(requestjson, "userpasswords"":")).userpasswords
    End Function

    Public Function UpdateUserPasswords(ByVal dto As PosCommon.dtoUserPassword(), ByVal ua As PosCommon.UserAuth) As List(Of PosCommon.dtoUserPassword)
        Dim requestdata As New Request
        requestdata.updatelist = dto
        requestdata.ua = ua
        Dim requestjson As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/userpasswords/UpdateUserPasswords", .body = JsonConvert.SerializeObject(requestdata, Formatting.None)}, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtouserpasswordlist)(SendRequest(requestjson, "userpasswords"":")).userpasswords
    End Function

    ''' <summary>
    ''' Same as UpdateUserPasswords but the Request carries key rather than UserAuth.
    ''' </summary>
    Public Function UpdateUserPasswordsSalt(ByVal dto As PosCommon.dtoUserPassword(), ByVal key As String) As List(Of PosCommon.dtoUserPassword)
        Dim requestdata As New Request
        requestdata.updatelist = dto
        requestdata.key = key
        Dim requestjson As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/userpasswords/UpdateUserPasswordsSalt", .body = JsonConvert.SerializeObject(requestdata, Formatting.None)}, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtouserpasswordlist)(SendRequest(requestjson, "userpasswords"":")).userpasswords
    End Function

    ''' <summary>
    ''' v_users calls deserialize into dtov_userlist and return its v_users list.
    ''' </summary>
    Public Function GetV_Users(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_User)
        Dim requestdata As New Request
        requestdata.dq = dq
        requestdata.ua = ua
        Dim requestjson As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_users/GetV_Users", .body = JsonConvert.SerializeObject(requestdata, Formatting.None)}, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtov_userlist)(SendRequest(requestjson, "v_users"":")).v_users
    End Function

    Public Function GetV_UserWithDetails(ByVal Id As Decimal, ByVal ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_User)
        Dim requestdata As New RequestwithDetails
        requestdata.Id = CStr(Id)
        requestdata.ua = ua
        Dim requestjson As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_users/GetV_UserWithDetails", .body = JsonConvert.SerializeObject(requestdata, Formatting.None)}, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtov_userlist)(SendRequest(requestjson, "v_users"":")).v_users
    End Function

    Public Function UpdateV_Users(ByVal dto As PosCommon.dtoV_User(), ByVal ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_User)
        Dim requestdata As New Request
        requestdata.updatelist = dto
        requestdata.ua = ua
        Dim requestjson As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_users/UpdateV_Users", .body = JsonConvert.SerializeObject(requestdata, Formatting.None)}, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtov_userlist)(SendRequest(requestjson, "v_users"":")).v_users
    End Function

    ''' <summary>
    ''' Store rows go through the refstores routes and dtorefstorelist.
    ''' </summary>
    Public Function GetRefStores(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As List(Of PosCommon.dtoRefStore)
        Dim requestdata As New Request
        requestdata.dq = dq
        requestdata.ua = ua
        Dim requestjson As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/refstores/GetRefStores", .body = JsonConvert.SerializeObject(requestdata, Formatting.None)}, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtorefstorelist)(SendRequest(requestjson, "refstores"":")).refstores
    End Function

    Public Function GetRefStoreWithDetails(ByVal Id As Decimal, ByVal ua As PosCommon.UserAuth) As List(Of PosCommon.dtoRefStore)
        Dim requestdata As New RequestwithDetails
        requestdata.Id = CStr(Id)
        requestdata.ua = ua
        Dim requestjson As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/refstores/GetRefStoreWithDetails", .body = JsonConvert.SerializeObject(requestdata, Formatting.None)}, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtorefstorelist)(SendRequest(requestjson, "refstores"":")).refstores
    End Function

    Public Function UpdateRefStores(ByVal dto As PosCommon.dtoRefStore(), ByVal ua As PosCommon.UserAuth) As List(Of PosCommon.dtoRefStore)
        Dim requestdata As New Request
        requestdata.updatelist = dto
        requestdata.ua = ua
        Dim requestjson As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/refstores/UpdateRefStores", .body = JsonConvert.SerializeObject(requestdata, Formatting.None)}, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtorefstorelist)(SendRequest(requestjson, "refstores"":")).refstores
    End Function

    ''' <summary>
    ''' Warehouse reads, detail lookups and updates share the warehouses routes and
    ''' dtowarehouselist.
    ''' </summary>
    Public Function GetWarehouses(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As List(Of PosCommon.dtoWarehouse)
        Dim requestdata As New Request
        requestdata.dq = dq
        requestdata.ua = ua
        Dim requestjson As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/warehouses/GetWarehouses", .body = JsonConvert.SerializeObject(requestdata, Formatting.None)}, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtowarehouselist)(SendRequest(requestjson, "warehouses"":")).warehouses
    End Function

    Public Function GetWarehouseWithDetails(ByVal Id As Decimal, ByVal ua As PosCommon.UserAuth) As List(Of PosCommon.dtoWarehouse)
        Dim requestdata As New RequestwithDetails
        requestdata.Id = CStr(Id)
        requestdata.ua = ua
        Dim requestjson As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/warehouses/GetWarehouseWithDetails", .body = JsonConvert.SerializeObject(requestdata, Formatting.None)}, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtowarehouselist)(SendRequest(requestjson, "warehouses"":")).warehouses
    End Function

    Public Function UpdateWarehouses(ByVal dto As PosCommon.dtoWarehouse(), ByVal ua As PosCommon.UserAuth) As List(Of PosCommon.dtoWarehouse)
        Dim requestdata As New Request
        requestdata.updatelist = dto
        requestdata.ua = ua
        Dim requestjson As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/warehouses/UpdateWarehouses", .body = JsonConvert.SerializeObject(requestdata, Formatting.None)}, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtowarehouselist)(SendRequest(requestjson, "warehouses"":")).warehouses
    End Function

    ''' <summary>
    ''' UPC calls follow the same three-method pattern under the upcs routes.
    ''' </summary>
    Public Function GetUPCs(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As List(Of PosCommon.dtoUPC)
        Dim requestdata As New Request
        requestdata.dq = dq
        requestdata.ua = ua
        Dim requestjson As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/upcs/GetUPCs", .body = JsonConvert.SerializeObject(requestdata, Formatting.None)}, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtoupclist)(SendRequest(requestjson, "upcs"":")).upcs
    End Function

    Public Function GetUPCWithDetails(ByVal Id As Decimal, ByVal ua As PosCommon.UserAuth) As List(Of PosCommon.dtoUPC)
        Dim requestdata As New RequestwithDetails
        requestdata.Id = CStr(Id)
        requestdata.ua = ua
        Dim requestjson As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/upcs/GetUPCWithDetails", .body = JsonConvert.SerializeObject(requestdata, Formatting.None)}, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtoupclist)(SendRequest(requestjson, "upcs"":")).upcs
    End Function

    Public Function UpdateUPCs(ByVal dto As PosCommon.dtoUPC(), ByVal ua As PosCommon.UserAuth) As List(Of PosCommon.dtoUPC)
        Dim requestdata As New Request
        requestdata.updatelist = dto
        requestdata.ua = ua
        Dim requestjson As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/upcs/UpdateUPCs", .body = JsonConvert.SerializeObject(requestdata, Formatting.None)}, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtoupclist)(SendRequest(requestjson, "upcs"":")).upcs
    End Function

    ''' <summary>
    ''' Inventory location calls use the inventorylocations routes and the dtoinventorylocationlist
    ''' wrapper.
    ''' </summary>
    Public Function GetInventoryLocations(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As List(Of PosCommon.dtoInventoryLocation)
        Dim requestdata As New Request
        requestdata.dq = dq
        requestdata.ua = ua
        Dim requestjson As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/inventorylocations/GetInventoryLocations", .body = JsonConvert.SerializeObject(requestdata, Formatting.None)}, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtoinventorylocationlist)(SendRequest(requestjson, "inventorylocations"":")).inventorylocations
    End Function

    Public Function GetInventoryLocationWithDetails(ByVal Id As Decimal, ByVal ua As PosCommon.UserAuth) As List(Of PosCommon.dtoInventoryLocation)
        Dim requestdata As New RequestwithDetails
        requestdata.Id = CStr(Id)
        requestdata.ua = ua
        Dim requestjson As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/inventorylocations/GetInventoryLocationWithDetails", .body = JsonConvert.SerializeObject(requestdata, Formatting.None)}, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtoinventorylocationlist)(SendRequest(requestjson, "inventorylocations"":")).inventorylocations
    End Function

    Public Function UpdateInventoryLocations(ByVal dto As PosCommon.dtoInventoryLocation(), ByVal ua As PosCommon.UserAuth) As List(Of PosCommon.dtoInventoryLocation)
        Dim requestdata As New Request
        requestdata.updatelist = dto
        requestdata.ua = ua
        Dim requestjson As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/inventorylocations/UpdateInventoryLocations", .body = JsonConvert.SerializeObject(requestdata, Formatting.None)}, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtoinventorylocationlist)(SendRequest(requestjson, "inventorylocations"":")).inventorylocations
    End Function

    ''' <summary>
    ''' Item view reads have no detail or update counterpart in this class; the reply comes from the
    ''' v_items list.
    ''' </summary>
    Public Function GetV_Items(ByVal dq As GalriVik.DataQuery, ByVal ua As PosCommon.UserAuth) As List(Of PosCommon.dtoV_Item)
        Dim requestdata As New Request
        requestdata.dq = dq
        requestdata.ua = ua
        Dim requestjson As String = JsonConvert.SerializeObject(New urlrequest With {.url = "/v_items/GetV_Items", .body = JsonConvert.SerializeObject(requestdata, Formatting.None)}, Formatting.None)
        Return JsonConvert.DeserializeObject(Of dtov_itemlist)(SendRequest(requestjson, "v_items"":")).v_items
    End Function

End Class
