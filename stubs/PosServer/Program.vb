' Stand-in for the two SOAP web services that the program calls in remote mode and that are not part of this
' project: the `pos` service (003 proxy.pos, answered at /ws/pos.asmx) and the loyalty service (004
' policies.loyalty, at /ws/loyalty.asmx). Debian's xsp4 fails under Mono, so this console program hosts itself
' with HttpListener on 127.0.0.1, on the port given as its first argument or else the Port setting of its .config.
' SOAP 1.1, document/literal wrapped: each message is read and written with XmlSerializer from the signature and
' the SoapDocumentMethod attribute of the client's own proxy method (its SOAPAction, element names and XML
' namespace), as the client itself does; ByRef arguments go back in the response and DataSets travel with their
' schema; characters that XML 1.0 forbids (the NUL padding of a First Data response) go as character references,
' as the client writes and reads them. The web methods (PosService, LoyaltyService) do the work through the 002
' classes against the database that the .config names. An error goes back as a SOAP fault, which the client
' raises with the error's message.
Imports System.Net
Imports System.Reflection
Imports System.Threading
Imports System.Web.Services.Protocols
Imports System.Xml
Imports System.Xml.Serialization

Namespace PosServer

    Module Program
        Const SoapNs As String = "http://schemas.xmlsoap.org/soap/envelope/"

        ''' <summary>One web method: the serializers of its two messages, built from the contract method, and the
        ''' method of the same name that does the work.</summary>
        Class Operation
            Public Contract, Work As MethodInfo
            Public Target As Object
            Public Request, Response As XmlSerializer
        End Class

        ''' <summary>The operations of each service by path, and of each path by SOAPAction.</summary>
        ReadOnly Services As New Dictionary(Of String, Dictionary(Of String, Operation))(StringComparer.OrdinalIgnoreCase) From {
            {"/ws/pos.asmx", Operations(GetType(Garnevik.PuntoVenta.Library.proxy.pos), New PosService())},
            {"/ws/loyalty.asmx", Operations(GetType(LoyaltyService), New LoyaltyService())}}

        Sub Main(args As String())
            Dim port As String = If(args.Length > 0, args(0), System.Configuration.ConfigurationManager.AppSettings("Port"))
            Dim listener As New HttpListener()
            listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
            listener.Start()
            Console.WriteLine("PosServer: http://127.0.0.1:" & port & "/ws/pos.asmx and /ws/loyalty.asmx")
            Do
                Dim context As HttpListenerContext = listener.GetContext()
                ThreadPool.QueueUserWorkItem(Sub() Answer(context))
            Loop
        End Sub

        ''' <summary>The web methods of a contract type that the target implements, with the request made of every
        ''' parameter and the response of the result ("MethodResult") followed by the ByRef parameters.</summary>
        Function Operations(contract As Type, target As Object) As Dictionary(Of String, Operation)
            Dim result As New Dictionary(Of String, Operation)
            Dim importer As New XmlReflectionImporter()
            For Each method As MethodInfo In contract.GetMethods()
                Dim soap As SoapDocumentMethodAttribute = method.GetCustomAttribute(Of SoapDocumentMethodAttribute)()
                Dim work As MethodInfo = target.GetType().GetMethod(method.Name)
                If soap Is Nothing OrElse work Is Nothing Then Continue For
                Dim parameters() As ParameterInfo = method.GetParameters()
                Dim outs As IEnumerable(Of XmlReflectionMember) = From p In parameters Where p.ParameterType.IsByRef Select Member(p.Name, p.ParameterType, New XmlAttributes(p))
                If method.ReturnType IsNot GetType(Void) Then
                    outs = {Member(method.Name & "Result", method.ReturnType, New XmlAttributes(method.ReturnTypeCustomAttributes))}.Concat(outs)
                End If
                Dim mappings() As XmlMembersMapping = {
                    importer.ImportMembersMapping(method.Name, soap.RequestNamespace, (From p In parameters Select Member(p.Name, p.ParameterType, New XmlAttributes(p))).ToArray(), True),
                    importer.ImportMembersMapping(method.Name & "Response", soap.ResponseNamespace, outs.ToArray(), True)}
                mappings(0).SetKey(soap.Action & ":Request")
                mappings(1).SetKey(soap.Action & ":Response")
                Dim serializers() As XmlSerializer = XmlSerializer.FromMappings(mappings)
                result(soap.Action) = New Operation With {.Contract = method, .Work = work, .Target = target, .Request = serializers(0), .Response = serializers(1)}
            Next
            Return result
        End Function

        Function Member(name As String, type As Type, attributes As XmlAttributes) As XmlReflectionMember
            Return New XmlReflectionMember With {.MemberName = name, .MemberType = If(type.IsByRef, type.GetElementType(), type), .XmlAttributes = attributes}
        End Function

        Sub Answer(context As HttpListenerContext)
            Dim status As Integer = 200
            Dim body As Byte()
            Try
                Dim action As String = context.Request.Headers("SOAPAction")
                Dim operations As Dictionary(Of String, Operation) = Nothing
                Dim operation As Operation = Nothing
                If Not Services.TryGetValue(context.Request.Url.AbsolutePath, operations) OrElse
                   Not operations.TryGetValue(If(action, "").Trim(""""c), operation) Then
                    Throw New InvalidOperationException("No web method at " & context.Request.Url.AbsolutePath & " for SOAPAction " & action)
                End If
                Dim args() As Object
                Using reader As XmlReader = XmlReader.Create(context.Request.InputStream, New XmlReaderSettings With {.CheckCharacters = False})
                    reader.ReadToFollowing("Body", SoapNs)
                    reader.Read()
                    reader.MoveToContent()
                    args = operation.Request.Deserialize(reader)
                End Using
                Dim values As New List(Of Object)
                Try
                    Dim result As Object = operation.Work.Invoke(operation.Target, args)
                    If operation.Contract.ReturnType IsNot GetType(Void) Then values.Add(ToContract(result, operation.Contract.ReturnType))
                Catch ex As TargetInvocationException
                    Throw ex.InnerException
                End Try
                Dim parameters() As ParameterInfo = operation.Contract.GetParameters()
                For i As Integer = 0 To parameters.Length - 1
                    If parameters(i).ParameterType.IsByRef Then values.Add(args(i))
                Next
                body = Envelope(Sub(writer) operation.Response.Serialize(writer, values.ToArray()))
            Catch ex As Exception
                Console.Error.WriteLine(ex.ToString())
                status = 500
                body = Envelope(Sub(writer)
                                    writer.WriteStartElement("soap", "Fault", SoapNs)
                                    writer.WriteElementString("faultcode", "soap:Server")
                                    writer.WriteElementString("faultstring", ex.Message)
                                    writer.WriteElementString("detail", "")
                                    writer.WriteEndElement()
                                End Sub)
            End Try
            Try
                context.Response.StatusCode = status
                context.Response.ContentType = "text/xml; charset=utf-8"
                context.Response.ContentLength64 = body.Length
                context.Response.OutputStream.Write(body, 0, body.Length)
                context.Response.Close()
            Catch ex As Exception
                Console.Error.WriteLine(ex.ToString())
            End Try
        End Sub

        Function Envelope(content As Action(Of XmlWriter)) As Byte()
            Dim stream As New IO.MemoryStream()
            Using writer As XmlWriter = XmlWriter.Create(stream, New XmlWriterSettings With {.Encoding = New Text.UTF8Encoding(False), .CheckCharacters = False})
                writer.WriteStartElement("soap", "Envelope", SoapNs)
                writer.WriteStartElement("soap", "Body", SoapNs)
                content(writer)
                writer.WriteEndElement()
                writer.WriteEndElement()
            End Using
            Return stream.ToArray()
        End Function

        ''' <summary>A 002 enum value as the member of the contract's enum that has its name (the two differ in
        ''' numbers where 002 has members the proxy lacks, e.g. ChangePasswordResult.ExceptionError).</summary>
        Function ToContract(value As Object, type As Type) As Object
            If value Is Nothing OrElse Not type.IsEnum OrElse value.GetType() Is type Then Return value
            Dim name As String = [Enum].GetNames(value.GetType()).First(
                Function(n) [Enum].IsDefined(type, n) AndAlso [Enum].Parse(value.GetType(), n).Equals(value))
            Return [Enum].Parse(type, name)
        End Function
    End Module

End Namespace
