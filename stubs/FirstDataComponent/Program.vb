' Plain stand-in for the First Data card component, the outside program that 004 starts through
' My.Settings.FirstDataComponent (FirstDataIntegration.RunComponent) and talks to over TCP on
' 127.0.0.1:7070, the address and port FirstDataIntegration uses. There is no card or bank behind it.
' Each message is framed as FirstDataIntegration writes and parses it: a 4-digit length, then
' "|LABEL:VALUE|...|", then CRLF. It answers each message from its content:
'   REQUEST:TR0 (sale OPERACION 01, refund 02) - a well-formed one with a positive MONTO_TOTAL is
'     approved (RESULTADO 00, INFO_TRANSACCION starting with 4) with an authorisation number, a
'     reference and card data derived from the message; a zero amount is declined by the "host"
'     (INFO_TRANSACCION 5 and ERR_HOST); a malformed one gets RESULTADO 08, an unsupported currency 16;
'   REQUEST:TQ0 - the answer to the last transaction, or RESULTADO 15 when there is none;
'   REQUEST:TR1 - confirms the last transaction; no answer is written;
'   any other request - RESULTADO 09.
' A second copy finds the port taken and ends at once, so the program may be started before every
' transaction, as the code does.
Imports System.Globalization
Imports System.Net
Imports System.Net.Sockets
Imports System.Security.Cryptography
Imports System.Text

Namespace FirstDataComponent

    Module Program

        Const Port As Integer = 7070
        ''' <summary>The stand-in terminal's own identity, sent with every transaction.</summary>
        ReadOnly Terminal As New Dictionary(Of String, String) From {
            {"BANCO", "BANCO SIMULADO"}, {"COMERCIO", "GARNEVIK PUNTO DE VENTA"}, {"DIRECCION", "LOCAL"},
            {"AFILIACION", "0000001"}, {"TERMINAL_ID", "FDSTUB01"}, {"INFO_ADQUIRENTE", "SIMULADO"},
            {"APP_NAME", "FDSCOMP STAND-IN"}, {"PINPAD_SN", "000-000-001"}, {"PROSA_BDU", "0"}, {"MERCH_ID_SOUTH", "0000001"}}

        Private mLast As List(Of KeyValuePair(Of String, String))
        Private mOperations As Integer

        Function Main() As Integer
            Dim listener As New TcpListener(IPAddress.Loopback, Port)
            Try
                listener.Start()
            Catch ex As SocketException
                Console.WriteLine("FirstDataComponent: port {0} is taken ({1}); another copy is running.", Port, ex.Message)
                Return 0
            End Try
            Console.WriteLine("FirstDataComponent: listening on 127.0.0.1:{0}", Port)
            Do
                Using client = listener.AcceptTcpClient()
                    Try
                        Serve(client)
                    Catch ex As Exception
                        Console.WriteLine("FirstDataComponent: " & ex.Message)
                    End Try
                End Using
            Loop
        End Function

        Private Sub Serve(client As TcpClient)
            client.ReceiveTimeout = 10000
            Dim stream = client.GetStream()
            Dim received As New StringBuilder, buffer(4095) As Byte
            Do
                Dim count = stream.Read(buffer, 0, buffer.Length)
                If count = 0 Then Exit Do
                received.Append(Encoding.ASCII.GetString(buffer, 0, count))
            Loop Until received.ToString().Contains(vbCrLf) OrElse received.Length > 65536
            Dim message = received.ToString()
            Dim answer = Reply(message)
            Console.WriteLine("<- " & message.Trim())
            If answer IsNot Nothing Then
                Dim text = Frame(answer)
                Dim bytes = Encoding.ASCII.GetBytes(text)
                stream.Write(bytes, 0, bytes.Length)
                Console.WriteLine("-> " & text.Trim())
            End If
        End Sub

        ''' <summary>The answer's tokens, or Nothing for a message that gets none (TR1).</summary>
        Private Function Reply(message As String) As List(Of KeyValuePair(Of String, String))
            Dim line = message.Split({vbCrLf}, StringSplitOptions.None)(0)
            Dim bar = line.IndexOf("|"c)
            Dim size As Integer
            If bar < 4 OrElse Not Integer.TryParse(line.Substring(0, bar), size) OrElse size <> line.Length - bar Then Return Result("", "08")
            Dim tokens As New Dictionary(Of String, String)
            For Each part In line.Substring(bar).Split("|"c).Where(Function(p) p <> "")
                Dim colon = part.IndexOf(":"c)
                If colon < 1 Then Return Result("", "08")
                tokens(part.Substring(0, colon)) = part.Substring(colon + 1)
            Next
            Dim request = If(tokens.ContainsKey("REQUEST"), tokens("REQUEST"), "")
            Select Case request
                Case "TR0"
                    Return Transaction(tokens)
                Case "TQ0"
                    If mLast Is Nothing Then Return Result(request, "15")
                    Return New List(Of KeyValuePair(Of String, String)) From {Pair("RESPONSE", request)}.Concat(mLast.Skip(1)).ToList()
                Case "TR1"
                    Console.WriteLine("FirstDataComponent: transaction confirmed (RESULTADO {0})", If(tokens.ContainsKey("RESULTADO"), tokens("RESULTADO"), ""))
                    Return Nothing
                Case Else
                    Return Result(request, "09")
            End Select
        End Function

        Private Function Transaction(tokens As Dictionary(Of String, String)) As List(Of KeyValuePair(Of String, String))
            Dim value = Function(label As String) If(tokens.ContainsKey(label), tokens(label), "")
            Dim digits = Function(text As String) text <> "" AndAlso text.All(Function(c) Char.IsDigit(c))
            Dim stamp As Date
            If Not Date.TryParseExact(value("FECHA_HORA"), "yyyyMMddHHmmss", CultureInfo.InvariantCulture, DateTimeStyles.None, stamp) OrElse
               Not digits(value("TIMEOUT")) OrElse Not digits(value("MONTO_TOTAL")) OrElse Not digits(value("CODIGO_MONEDA")) OrElse
               Not {"01", "02"}.Contains(value("OPERACION")) Then
                Return Result("TR0", "08")
            End If
            If value("CODIGO_MONEDA") <> "484" Then Return Result("TR0", "16")

            Dim hash As Byte()
            Using sha As SHA256 = SHA256.Create()
                hash = sha.ComputeHash(Encoding.ASCII.GetBytes(String.Join("|", tokens.Select(Function(t) t.Key & ":" & t.Value))))
            End Using
            Dim numbers = String.Concat(hash.Select(Function(b) (b Mod 10).ToString()))
            mOperations += 1
            Dim answer = Result("TR0", "00")
            answer.Add(Pair("OPERACION", value("OPERACION")))
            If Long.Parse(value("MONTO_TOTAL")) = 0 Then
                answer.Add(Pair("INFO_TRANSACCION", "5"))
                answer.Add(Pair("ERR_HOST", "IMPORTE INVALIDO"))
            Else
                answer.Add(Pair("INFO_TRANSACCION", "4"))
                answer.Add(Pair("NUM_AUTORIZACION", numbers.Substring(0, 6)))
            End If
            Dim lastFour = numbers.Substring(6, 4)
            answer.AddRange({Pair("MODO_INGRESO", "CHIP"), Pair("FECHA_HORA", value("FECHA_HORA")), Pair("PAN", New String("*"c, 12) & lastFour),
                             Pair("INFO_EMISOR", If(hash(12) Mod 2 = 0, "DEBITO", "CREDITO")), Pair("TARJETAHABIENTE", "TARJETAHABIENTE " & lastFour),
                             Pair("NUM_OPERACION", mOperations.ToString("000000")), Pair("NUM_REFERENCIA", numbers.Substring(10, 12)),
                             Pair("MONTO_TOTAL", value("MONTO_TOTAL")), Pair("PROMOCION", "00"),
                             Pair("EMV_AID", "A00000" & BitConverter.ToString(hash, 0, 4).Replace("-", "")), Pair("EMV_APP_LABEL", If(hash(12) Mod 2 = 0, "DEBITO", "CREDITO")),
                             Pair("EMV_ARQC", BitConverter.ToString(hash, 4, 8).Replace("-", "")), Pair("EMV_TC", BitConverter.ToString(hash, 16, 8).Replace("-", "")),
                             Pair("EMV_TSI", BitConverter.ToString(hash, 24, 2).Replace("-", ""))})
            answer.AddRange(Terminal)
            mLast = answer
            Return answer
        End Function

        Private Function Result(request As String, code As String) As List(Of KeyValuePair(Of String, String))
            Return New List(Of KeyValuePair(Of String, String)) From {Pair("RESPONSE", request), Pair("RESULTADO", code)}
        End Function

        Private Function Pair(label As String, value As String) As KeyValuePair(Of String, String)
            Return New KeyValuePair(Of String, String)(label, value)
        End Function

        ''' <summary>The frame FirstDataIntegration reads: length of the body, "|LABEL:VALUE|..." and CRLF.</summary>
        Private Function Frame(tokens As List(Of KeyValuePair(Of String, String))) As String
            Dim body = "|" & String.Concat(tokens.Select(Function(t) t.Key & ":" & t.Value & "|"))
            Return body.Length.ToString("0000") & body & vbCrLf
        End Function

    End Module

End Namespace
