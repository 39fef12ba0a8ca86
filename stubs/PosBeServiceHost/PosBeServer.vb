' Stands in for the remote PosBeService server (the service behind PosBeData's PosBeServiceClient),
' which is not part of these libraries: serves the PosBeService contract over the client's binding
' and does the work of the list operations itself, on an SQLite file (DtoStore).

''' <summary>
''' One untyped operation receives every request sent to the PosBeService contract; the action of the
''' message names the operation.
''' </summary>
<ServiceContract(Name:="PosBeService", Namespace:="http://tempuri.org/")> _
Public Interface IPosBeServiceMessages

    <OperationContract(Action:="*", ReplyAction:="*")> _
    Function Handle(ByVal request As Message) As Message

End Interface

''' <summary>
''' Serves Get&lt;X&gt;s(dq, ua), Get&lt;X&gt;WithDetails(id, ua) and Update&lt;X&gt;s(dtos, ua) of the
''' PosBeService contract, and the other operations the libraries call, each by a method of its own
''' name (Operations.vb); every other operation is answered with a fault. Parameters and results
''' travel as WCF's DataContract formatter writes them, read by the names and types of the contract.
''' </summary>
<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Single, IncludeExceptionDetailInFaults:=True)> _
Partial Public Class PosBeServer
    Implements IPosBeServiceMessages

#Region "Fields"

    Private m_Store As DtoStore
    Private m_Namespace As String
    ''' <summary>
    ''' Namespace and contract name, the start of every default action (http://tempuri.org/PosBeService/).
    ''' </summary>
    Private m_ActionBase As String
    ''' <summary>
    ''' Contract method by request action.
    ''' </summary>
    Private m_Operations As New Dictionary(Of String, MethodInfo)

#End Region

#Region "Start"

    ''' <summary>
    ''' Opens a host serving the contract at address (e.g. http://127.0.0.1:8731/PosBeService),
    ''' keeping its data in the SQLite file databasePath (made when missing). Close the host to stop.
    ''' </summary>
    Public Shared Function Start(ByVal address As String, ByVal databasePath As String) As ServiceHost
        Dim host As New ServiceHost(New PosBeServer(databasePath))
        host.AddServiceEndpoint(GetType(IPosBeServiceMessages), CreateBinding(), address)
        host.Open()
        Return host
    End Function

    ''' <summary>
    ''' Starts answering, beside host's WCF endpoint, the requests EmitterDataService sends on the
    ''' Emitter channel {chatroom}/client under channelKey at server:port (the settings EmitterServer,
    ''' EmitterPort, EmitterChannelKey, EmitterChatroomKey). Dispose the responder to stop.
    ''' </summary>
    Public Shared Function StartEmitter(ByVal host As ServiceHost, ByVal server As String, ByVal port As Integer, ByVal channelKey As String, ByVal chatroom As String) As EmitterResponder
        Return New EmitterResponder(CType(host.SingletonInstance, PosBeServer), server, port, channelKey, chatroom)
    End Function

    ''' <summary>
    ''' The binding the client names CustomBinding_PosBeService: binary message encoding over HTTP,
    ''' with no size limits that a large list would pass.
    ''' </summary>
    Public Shared Function CreateBinding() As CustomBinding
        Dim encoding As New BinaryMessageEncodingBindingElement()
        XmlDictionaryReaderQuotas.Max.CopyTo(encoding.ReaderQuotas)
        Dim transport As New HttpTransportBindingElement()
        transport.MaxReceivedMessageSize = Integer.MaxValue
        transport.MaxBufferSize = Integer.MaxValue
        Dim binding As New CustomBinding(encoding, transport)
        binding.Name = "CustomBinding_PosBeService"
        Return binding
    End Function

    Public Sub New(ByVal databasePath As String)
        m_Store = New DtoStore(databasePath)
        Dim contract As Type = GetType(Global.PosBeData.PosBeService)
        Dim sc = contract.GetCustomAttribute(Of ServiceContractAttribute)()
        m_Namespace = If(sc.Namespace, "http://tempuri.org/")
        m_ActionBase = m_Namespace & If(sc.Name, contract.Name) & "/"
        For Each op As MethodInfo In contract.GetMethods()
            Dim oc = op.GetCustomAttribute(Of OperationContractAttribute)()
            If oc Is Nothing Then Continue For
            m_Operations(If(oc.Action, m_ActionBase & OperationName(op))) = op
        Next
    End Sub

#End Region

#Region "Dispatch"

    Public Function Handle(ByVal request As Message) As Message Implements IPosBeServiceMessages.Handle
        Dim op As MethodInfo = Nothing
        If Not m_Operations.TryGetValue(request.Headers.Action, op) Then
            Throw New FaultException("The PosBeService stand-in knows no operation for the action " & request.Headers.Action & ".")
        End If
        Dim result As Object = Invoke(op, ReadParameters(request, op))
        Return Message.CreateMessage(request.Version, ReplyAction(op), New ResultWriter(OperationName(op), m_Namespace, op.ReturnType, result))
    End Function

    ''' <summary>
    ''' Runs the contract operation op on its arguments: the method of this class named as the operation,
    ''' with the same parameter and result types, where there is one (Operations.vb), else the list
    ''' operation its shape names: Get&lt;X&gt;s(dq, ua), Get&lt;X&gt;WithDetails(id, ua), Update&lt;X&gt;s(dtos, ua)
    ''' or Count&lt;X&gt;s(dq, ua).
    ''' </summary>
    Public Function Invoke(ByVal op As MethodInfo, ByVal args As Object()) As Object
        ' The WCF side and the Emitter responder call on their own threads; the store serves one call at a time.
        SyncLock m_Store
            Return InvokeOperation(op, args)
        End SyncLock
    End Function

    Private Function InvokeOperation(ByVal op As MethodInfo, ByVal args As Object()) As Object
        Dim pars As ParameterInfo() = op.GetParameters()
        Dim own As MethodInfo = GetType(PosBeServer).GetMethod(op.Name, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly, _
                                                              Nothing, pars.Select(Function(p) p.ParameterType).ToArray(), Nothing)
        If own IsNot Nothing AndAlso own.ReturnType Is op.ReturnType Then
            Try
                Return own.Invoke(Me, args)
            Catch ex As TargetInvocationException
                Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
            End Try
        End If
        Dim rt As Type = op.ReturnType
        Dim dtoType As Type = If(rt.IsArray, rt.GetElementType(), Nothing)
        If dtoType IsNot Nothing AndAlso dtoType.IsClass AndAlso dtoType IsNot GetType(String) AndAlso pars.Length = 2 Then
            If op.Name.StartsWith("Get") AndAlso pars(0).ParameterType Is GetType(GalriVik.DataQuery) Then
                Return m_Store.Select(dtoType, args(0))
            ElseIf op.Name.StartsWith("Get") AndAlso op.Name.EndsWith("WithDetails") AndAlso pars(0).ParameterType Is GetType(Integer) Then
                Return m_Store.SelectWithDetails(dtoType, args(0))
            ElseIf op.Name.StartsWith("Update") AndAlso pars(0).ParameterType Is rt Then
                Return m_Store.Save(dtoType, args(0))
            End If
        End If
        ' Count<X>s(dq, ua): how many rows Get<X>s(dq, ua) gives.
        If op.Name.StartsWith("Count") AndAlso rt Is GetType(Integer) AndAlso pars.Length = 2 AndAlso pars(0).ParameterType Is GetType(GalriVik.DataQuery) Then
            Dim getOp As MethodInfo = op.DeclaringType.GetMethod("Get" & op.Name.Substring(5))
            If getOp IsNot Nothing Then Return CType(Invoke(getOp, args), Array).Length
        End If
        Throw New FaultException("The PosBeService stand-in does not serve the operation " & op.Name & ".")
    End Function

    ''' <summary>
    ''' The contract operation of the name (GetDepts), Nothing when there is none.
    ''' </summary>
    Public Function Operation(ByVal name As String) As MethodInfo
        Return m_Operations.Values.FirstOrDefault(Function(o) o.Name = name)
    End Function

    ''' <summary>
    ''' The body is the operation's wrapper element holding one element per parameter, named as the
    ''' parameter; parameters not sent stay Nothing.
    ''' </summary>
    Private Function ReadParameters(ByVal request As Message, ByVal op As MethodInfo) As Object()
        Dim pars As ParameterInfo() = op.GetParameters()
        Dim values(pars.Length - 1) As Object
        If request.IsEmpty Then Return values
        Using reader As XmlDictionaryReader = request.GetReaderAtBodyContents()
            reader.ReadStartElement(OperationName(op), m_Namespace)
            While reader.MoveToContent() = XmlNodeType.Element
                Dim name As String = reader.LocalName
                Dim par As ParameterInfo = pars.FirstOrDefault(Function(p) p.Name = name)
                If par Is Nothing Then
                    reader.Skip()
                Else
                    values(par.Position) = New DataContractSerializer(par.ParameterType, par.Name, m_Namespace).ReadObject(reader)
                End If
            End While
        End Using
        Return values
    End Function

    Private Shared Function OperationName(ByVal op As MethodInfo) As String
        Return If(op.GetCustomAttribute(Of OperationContractAttribute)().Name, op.Name)
    End Function

    Private Function ReplyAction(ByVal op As MethodInfo) As String
        Dim oc = op.GetCustomAttribute(Of OperationContractAttribute)()
        If oc.ReplyAction IsNot Nothing Then Return oc.ReplyAction
        Return m_ActionBase & OperationName(op) & "Response"
    End Function

#End Region

#Region "Reply body"

    ''' <summary>
    ''' Writes &lt;OpResponse&gt;&lt;OpResult&gt;...&lt;/OpResult&gt;&lt;/OpResponse&gt;, as the
    ''' DataContract formatter does.
    ''' </summary>
    Private Class ResultWriter
        Inherits BodyWriter

        Private m_OperationName As String
        Private m_Namespace As String
        Private m_Type As Type
        Private m_Result As Object

        Public Sub New(ByVal operationName As String, ByVal ns As String, ByVal type As Type, ByVal result As Object)
            MyBase.New(True)
            m_OperationName = operationName
            m_Namespace = ns
            m_Type = type
            m_Result = result
        End Sub

        Protected Overrides Sub OnWriteBodyContents(ByVal writer As XmlDictionaryWriter)
            writer.WriteStartElement(m_OperationName & "Response", m_Namespace)
            ' An operation with no result (a Sub) answers with the empty wrapper.
            If m_Type Is GetType(System.Void) Then
                writer.WriteEndElement()
                Return
            End If
            Dim serializer As New DataContractSerializer(m_Type, m_OperationName & "Result", m_Namespace)
            serializer.WriteObject(writer, m_Result)
            writer.WriteEndElement()
        End Sub

    End Class

#End Region

End Class
