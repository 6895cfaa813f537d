' Drives card sales and refunds through a pinpad helper program listening on the local machine,
' and keeps one database record per attempt. A constructor builds the request tokens and asks
' IProxyFirstData for a new record. sendRequest sends those tokens through SendMessage, which
' frames them with AssambleMessage, reads the reply and splits it with DisassambleMessage;
' BuildResponseToken then copies the reply tokens into the named properties. The first row of
' dsFirstData is the shared state: the constructor sets its id, SendMessage stores the raw request
' and reply, and SaveRequest copies the reply fields into it before saving. SendConfirmMessage,
' SaveRequest and PrintReceipt are separate steps, and none of them is called by another method
' here.
Imports System.Data.SqlClient
Imports Garnevik.PuntoVenta.Library
Imports Garnevik.PuntoVenta.Library.Logistics
Imports System.Data
Imports System.Text
Imports System.Net
Imports System.Net.Sockets
Imports Microsoft.Win32
Imports System.IO

Public Class FirstDataIntegration

    ''' <summary>
    ''' Dataset returned by CreateRecord in each constructor. Every read and write through
    ''' DataRowView goes to its first table's first row, so that row must exist before any other
    ''' member touches it.
    ''' </summary>
    Private dsFirstData As DataSet
    Private ReadOnly Property DataRowView As DataRow
        Get
            Return dsFirstData.Tables(0).Rows(0)
        End Get
    End Property
    ''' <summary>
    ''' Field initializers run before the constructor body, so this proxy already exists when the
    ''' constructors call CreateRecord.
    ''' </summary>
    Private ReadOnly IProxyFirstData As IPinpadIntegration = FirstDataFactory.Create(My.Settings.OperationMode, My.Settings.WebServiceURL)

    ''' <summary>
    ''' Método estático para verificar si se puede ejecutar el componente
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function RunComponent() As Boolean
        Dim processInfo As New ProcessStartInfo()
        Dim proc As New Process()

        With processInfo
            .UseShellExecute = True
            .FileName = My.Settings.FirstDataComponent
            .WindowStyle = ProcessWindowStyle.Normal
            ' The runas verb asks Windows to start the component elevated, and verbs only take
            ' effect when UseShellExecute is True, as set above.
            .Verb = "runas"
        End With
        Try
            proc = Process.Start(processInfo)
            ' True only means the process was launched; the method does not wait for it or check
            ' that it is listening.
            Return True
        Catch ex As Exception
            ' Any failure to start, such as a declined elevation prompt or a missing file, is
            ' reported only as False.
            Return False
        End Try
    End Function

#Region "Token"
    ''' <summary>
    ''' Request (TR0) starts a sale or refund, and RequestTQ0 (TQ0) is the request used by the
    ''' ID-only constructor. Each constructor chooses which of these tokens go into RequestTokens,
    ''' and in what order.
    ''' </summary>
    Public Property Request As Token
    Public Property RequestTQ0 As Token
    Public Property FechaHora As Token
    Public Property Timeout As Token
    Public Property MontoTotal As Token
    Public Property Operacion As Token
    Public Property CodigoMoneda As Token

    Public Property RequestTokens As List(Of Token)

    ''' <summary>
    ''' Fixed by both constructors to REQUEST:TR1 and RESULTADO:00, and sent by SendConfirmMessage.
    ''' </summary>
    Public Property ConfirmTokens As List(Of Token)


#Region "Respuesta"

    ''' <summary>
    ''' These start as empty tokens and are replaced by BuildResponseToken with the matching token
    ''' object from the reply. A label the reply lacks keeps its empty token.
    ''' </summary>
    Public Property Response As Token
    Public Property Resultado As Token
    Public Property Info_Transaccion As Token
    Public Property Modo_Ingreso As Token
    Public Property Banco As Token
    Public Property Comercio As Token
    Public Property Direccion As Token
    Public Property Afiliacion As Token
    Public Property Terminal_id As Token
    Public Property Fecha_Hora As Token
    Public Property Pan As Token
    Public Property Info_Emisor As Token
    Public Property Tarjetahabiente As Token

    Public Property Num_autorizacion As Token
    Public Property Num_Operacion As Token
    Public Property Num_Referencia As Token
    Public Property Monto_Total As Token
    Public Property Promocion As Token
    Public Property EMV_AID As Token
    Public Property EMV_APP_LABEL As Token
    Public Property EMV_ARQC As Token
    Public Property EMV_TC As Token
    Public Property EMV_TSI As Token

    Public Property Info_Adquiriente As Token
    Public Property App_Name As Token
    Public Property Pinpad_SN As Token
    Public Property Prosa_BDU As Token
    Public Property Merch_ID As Token

    Public Property Err_Host As Token
#End Region

#End Region

    ''' <summary>
    ''' Set by sendRequest to the first character of Info_Transaccion when Resultado is 00, and to 0
    ''' otherwise.
    ''' </summary>
    Public Property ResultadoTxn As String
    Public Property ResponseTokens As List(Of Token)
    ''' <summary>
    ''' Filled by sendRequest with a readable error text, or with an exception message.
    ''' </summary>
    Public Property Message As String
    Public Property Result As Boolean

    ''' <summary>
    ''' Read from the shared record row and converted implicitly to Long, so a DBNull in that column
    ''' makes the read throw.
    ''' </summary>
    Public ReadOnly Property clv_firstdata As Long
        Get
            Return DataRowView("clv_firstdata")
        End Get
    End Property

    ''' <summary>
    ''' Builds a query rather than a sale: RequestTokens holds only the TQ0 request and the timeout,
    ''' and the record is created with type 1 instead of a TipoTransaccion value. The amount,
    ''' operation and date tokens keep their defaults and are not sent.
    ''' </summary>
    Public Sub New(ID As Integer)
        'initialize properties
        Request = New Token With {.Label = "REQUEST", .Value = "TR0"}
        RequestTQ0 = New Token With {.Label = "REQUEST", .Value = "TQ0"}
        FechaHora = New Token With {.Label = "FECHA_HORA"}
        Timeout = New Token With {.Label = "TIMEOUT", .Value = My.Settings.FirstDataTimeout.ToString}
        MontoTotal = New Token With {.Label = "MONTO_TOTAL", .Value = "100"}
        Operacion = New Token With {.Label = "OPERACION", .Value = "01"}
        CodigoMoneda = New Token With {.Label = "CODIGO_MONEDA", .Value = "484"}

        ConfirmTokens = New List(Of Token) From {
            New Token With {.Label = "REQUEST", .Value = "TR1"},
            New Token With {.Label = "RESULTADO", .Value = "00"}
        }

        Response = New Token
        Resultado = New Token
        Info_Transaccion = New Token
        Modo_Ingreso = New Token
        Banco = New Token
        Comercio = New Token
        Direccion = New Token
        Afiliacion = New Token
        Terminal_id = New Token
        Fecha_Hora = New Token
        Pan = New Token
        Info_Emisor = New Token
        Tarjetahabiente = New Token
        Num_autorizacion = New Token
        Num_Operacion = New Token
        Num_Referencia = New Token
        Monto_Total = New Token
        Promocion = New Token
        EMV_AID = New Token
        EMV_APP_LABEL = New Token
        EMV_ARQC = New Token
        EMV_TC = New Token
        EMV_TSI = New Token
        Info_Adquiriente = New Token
        App_Name = New Token
        Pinpad_SN = New Token
        Prosa_BDU = New Token
        Merch_ID = New Token
        Err_Host = New Token

        'results
        ResultadoTxn = String.Empty
        Message = String.Empty
        Result = False

        ' The id can only be written after CreateRecord, because DataRowView needs the dataset it
        ' returns.
        dsFirstData = IProxyFirstData.CreateRecord(-1, My.Settings.Sucursal, ControlApp.ControlApplication.UserLogged.clv_usuario, 1)
        DataRowView("id") = ID

        RequestTokens = New List(Of Token) From {
            RequestTQ0, Timeout
        }

    End Sub

    ''' <summary>
    ''' Builds a sale or refund request. Any codigo other than Venta is treated as a refund, both
    ''' for the OPERACION token (02) and for the record type.
    ''' </summary>
    Public Sub New(codigo As TipoOperacionPinPad, ID As Integer, Importe As Double)
        'initialize properties
        Request = New Token With {.Label = "REQUEST", .Value = "TR0"}
        RequestTQ0 = New Token With {.Label = "REQUEST", .Value = "TQ0"}
        FechaHora = New Token With {.Label = "FECHA_HORA"}
        Timeout = New Token With {.Label = "TIMEOUT", .Value = My.Settings.FirstDataTimeout.ToString}
        MontoTotal = New Token With {.Label = "MONTO_TOTAL", .Value = "100"}
        Operacion = New Token With {.Label = "OPERACION", .Value = "01"}
        CodigoMoneda = New Token With {.Label = "CODIGO_MONEDA", .Value = "484"}

        ConfirmTokens = New List(Of Token) From {
            New Token With {.Label = "REQUEST", .Value = "TR1"},
            New Token With {.Label = "RESULTADO", .Value = "00"}
        }

        Response = New Token
        Resultado = New Token
        Info_Transaccion = New Token
        Modo_Ingreso = New Token
        Banco = New Token
        Comercio = New Token
        Direccion = New Token
        Afiliacion = New Token
        Terminal_id = New Token
        Fecha_Hora = New Token
        Pan = New Token
        Info_Emisor = New Token
        Tarjetahabiente = New Token
        Num_autorizacion = New Token
        Num_Operacion = New Token
        Num_Referencia = New Token
        Monto_Total = New Token
        Promocion = New Token
        EMV_AID = New Token
        EMV_APP_LABEL = New Token
        EMV_ARQC = New Token
        EMV_TC = New Token
        EMV_TSI = New Token
        Info_Adquiriente = New Token
        App_Name = New Token
        Pinpad_SN = New Token
        Prosa_BDU = New Token
        Merch_ID = New Token
        Err_Host = New Token

        'results
        ResultadoTxn = String.Empty
        Message = String.Empty
        Result = False

        'Define a points the total amount
        Importe *= 100

        Operacion.Value = IIf(codigo = TipoOperacionPinPad.Venta, "01", "02")
        ' F0 rounds to a whole number with no separators. An Importe of 123.45 becomes 12345 after
        ' the multiplication above and is sent as 12345, and any tiny floating error from the
        ' multiplication is rounded away.
        MontoTotal.Value = Importe.ToString("F0")
        ' Fourteen digits from the local clock, from year through seconds.
        FechaHora.Value = Date.Now.ToString("yyyyMMddHHmmss")

        dsFirstData = IProxyFirstData.CreateRecord(-1, My.Settings.Sucursal, ControlApp.ControlApplication.UserLogged.clv_usuario, IIf(codigo = TipoOperacionPinPad.Venta, TipoTransaccion.Venta, TipoTransaccion.Devolucion))
        DataRowView("id") = ID

        ' This order is the order in which the fields appear in the framed message.
        RequestTokens = New List(Of Token) From {
            Request, FechaHora, Timeout, MontoTotal, Operacion,
            CodigoMoneda
        }

    End Sub
    ''' <summary>
    ''' Replaces each named property with the reply token whose label matches, keeping the same
    ''' object rather than copying its value. Unknown labels are ignored, and if a label repeats,
    ''' the last one wins. ResponseTokens must be set first, which sendRequest does.
    ''' </summary>
    Public Sub BuildResponseToken()
        For Each token As Token In ResponseTokens

            Select Case token.Label
                Case "RESPONSE"
                    Response = token
                Case "RESULTADO"
                    Resultado = token
                ' Overwrites the request's Operacion token, so SaveRequest stores the operation
                ' the reply reports whenever it reports one.
                Case "OPERACION"
                    Operacion = token
                Case "INFO_TRANSACCION"
                    Info_Transaccion = token
                Case "MODO_INGRESO"
                    Modo_Ingreso = token
                Case "BANCO"
                    Banco = token
                Case "COMERCIO"
                    Comercio = token
                Case "DIRECCION"
                    Direccion = token
                Case "AFILIACION"
                    Afiliacion = token
                Case "TERMINAL_ID"
                    Terminal_id = token
                ' FECHA_HORA from the reply goes to Fecha_Hora; the request's FechaHora token is
                ' left as it was sent.
                Case "FECHA_HORA"
                    Fecha_Hora = token
                Case "PAN"
                    Pan = token
                Case "INFO_EMISOR"
                    Info_Emisor = token
                Case "TARJETAHABIENTE"
                    Tarjetahabiente = token
                Case "NUM_AUTORIZACION"
                    Num_autorizacion = token
                Case "NUM_OPERACION"
                    Num_Operacion = token
                Case "NUM_REFERENCIA"
                    Num_Referencia = token
                ' Both properties take the same reply token. SaveRequest reads MontoTotal, so it
                ' stores the reply amount when the reply has one and the request amount otherwise.
                Case "MONTO_TOTAL"
                    Monto_Total = token
                    MontoTotal = token
                Case "PROMOCION"
                    Promocion = token
                Case "EMV_AID"
                    EMV_AID = token
                Case "EMV_APP_LABEL"
                    EMV_APP_LABEL = token
                Case "EMV_ARQC"
                    EMV_ARQC = token
                Case "EMV_TC"
                    EMV_TC = token
                Case "EMV_TSI"
                    EMV_TSI = token
                ' Labels are matched exactly as written here, including INFO_ADQUIRENTE and
                ' MERCH_ID_SOUTH, which differ from their property names.
                Case "INFO_ADQUIRENTE"
                    Info_Adquiriente = token
                Case "APP_NAME"
                    App_Name = token
                Case "PINPAD_SN"
                    Pinpad_SN = token
                Case "PROSA_BDU"
                    Prosa_BDU = token
                Case "MERCH_ID_SOUTH"
                    Merch_ID = token
                Case "ERR_HOST"
                    Err_Host = token
            End Select

        Next
    End Sub

    ''' <summary>
    ''' Opens a new connection to the helper on local port 7070 for each call and returns the parsed
    ''' reply. Connection and stream errors are not caught here; they reach the caller after Finally
    ''' closes the client. If the stream cannot both read and write, nothing is sent and an empty
    ''' list is returned.
    ''' </summary>
    Public Function SendMessage(ByVal Tokens As List(Of Token)) As List(Of Token)
        Dim strResponse As String = String.Empty
        Dim FDC As New TcpClient
        Try
            FDC.Connect(New IPEndPoint(IPAddress.Parse("127.0.0.1"), 7070))
            Dim firstDataStream As NetworkStream = FDC.GetStream()

            If firstDataStream.CanWrite And firstDataStream.CanRead Then
                Dim requestString = AssambleMessage(Tokens)

                ' The request is put in the row before sending, so it is there even if the read
                ' below fails.
                DataRowView("request") = requestString

                ' ASCII encoding turns any non-ASCII character in a token value into a question
                ' mark.
                Dim writen_buffer = Encoding.ASCII.GetBytes(requestString)
                firstDataStream.Write(writen_buffer, 0, writen_buffer.Length)

                ' The array has ReceiveBufferSize + 1 bytes. Reads continue until the reply ends with
                ' CRLF or the helper closes the connection, and only the bytes received are decoded.
                Dim readed_buffer(FDC.ReceiveBufferSize) As Byte
                Dim readed As Integer = firstDataStream.Read(readed_buffer, 0, FDC.ReceiveBufferSize)
                Dim sbResponse As New StringBuilder
                While readed > 0
                    sbResponse.Append(Encoding.ASCII.GetString(readed_buffer, 0, readed))
                    If sbResponse.ToString.EndsWith(vbCrLf) Then Exit While
                    readed = firstDataStream.Read(readed_buffer, 0, FDC.ReceiveBufferSize)
                End While

                strResponse = sbResponse.ToString
                ' Trim strips the trailing CRLF only for storage; the untrimmed text is what gets
                ' parsed.
                DataRowView("response") = strResponse.Trim
            End If

        Finally
            FDC.Close()
        End Try

        Return DisassambleMessage(strResponse)
    End Function

    ''' <summary>
    ''' Sends REQUEST:TR1|RESULTADO:00 on a fresh connection and closes it without reading a reply,
    ''' so it cannot tell whether the helper accepted the message. Connection errors propagate to
    ''' the caller.
    ''' </summary>
    Public Sub SendConfirmMessage()
        Dim FDC As New TcpClient
        Try
            FDC.Connect(New IPEndPoint(IPAddress.Parse("127.0.0.1"), 7070))
            Dim firstDataStream As NetworkStream = FDC.GetStream()

            If firstDataStream.CanWrite And firstDataStream.CanRead Then
                Dim message = AssambleMessage(ConfirmTokens)

                Dim writen_buffer = Encoding.ASCII.GetBytes(message)
                firstDataStream.Write(writen_buffer, 0, writen_buffer.Length)
            End If

        Finally
            FDC.Close()
        End Try
        Return
    End Sub

    ''' <summary>
    ''' Frames the tokens as a zero-padded four-digit length, then the body, then CRLF. For
    ''' REQUEST:TQ0 and TIMEOUT:30 the body is |REQUEST:TQ0|TIMEOUT:30|, which is 24 characters,
    ''' giving 0024|REQUEST:TQ0|TIMEOUT:30| plus CRLF. The length counts only the body, and an empty
    ''' list gives 0001|.
    ''' </summary>
    Private Function AssambleMessage(firstDataTokens As List(Of Token)) As String

        Dim requestMessage As String = ""
        For Each msgToken As Token In firstDataTokens
            requestMessage = String.Concat(requestMessage, msgToken.Label, ":", msgToken.Value, "|")
        Next
        requestMessage = "|" & requestMessage

        ' The Integer length converts implicitly to a string. Padding stops at four digits, so a
        ' body over 9999 characters gets a longer prefix.
        Dim len As String = requestMessage.Length

        While len.Length < 4
            len = len.Insert(0, "0")
        End While

        len &= requestMessage

        Return String.Concat(len, vbCrLf)
    End Function

    ''' <summary>
    ''' Returns tokens in the order received and keeps repeated labels; labels and values are not
    ''' trimmed. An empty string yields an empty list, which is what SendMessage passes when nothing
    ''' was read.
    ''' </summary>
    Private Function DisassambleMessage(firstDataMessage As String) As List(Of Token)

        Dim firstDataTokens As New List(Of Token)

        ' Segments without a colon are dropped: the length prefix, and the tail holding the CRLF.
        ' The value is only the text between the first and second colon.
        Dim _response As String() = firstDataMessage.Split("|")

        For Each tokenString As String In _response
            If tokenString.Split(":").Length > 1 Then
                Dim msgToken As New Token
                msgToken.Label = tokenString.Split(":")(0)
                msgToken.Value = tokenString.Split(":")(1)
                firstDataTokens.Add(msgToken)
            End If
        Next

        Return firstDataTokens
    End Function

    ''' <summary>
    ''' Runs one exchange and reports whether it was approved. A reply with RESULTADO 00 counts as
    ''' approved only when INFO_TRANSACCION starts with 4; otherwise Message takes ERR_HOST, and any
    ''' other RESULTADO maps to a fixed message. Every exception, including connection failures from
    ''' SendMessage, becomes False with its text in Message.
    ''' </summary>
    Public Function sendRequest() As Boolean
        Try
            Dim isValid As Boolean = False

            ResponseTokens = SendMessage(RequestTokens)

            BuildResponseToken()

            If Resultado.Value = "00" Then
                ' An empty or absent INFO_TRANSACCION value makes this indexing fail, and the
                ' Catch turns that into False with the exception text.
                Dim resultadoInfo As Char() = Info_Transaccion.Value.ToCharArray()
                ResultadoTxn = resultadoInfo(0)

                If resultadoInfo(0) = "4" Then
                    isValid = True
                Else
                    Message = Err_Host.Value
                    isValid = False
                End If
            Else
                ' A reply without RESULTADO leaves the constructor's token in place, which fails
                ' the 00 test and gets the Case Else message.
                ResultadoTxn = "0"
                Select Case Resultado.Value
                    Case "01"
                        Message = "Error en lectura de tarjeta"
                    Case "02"
                        Message = "Tarjeta Retirada"
                    Case "03"
                        Message = "Operación Cancelada"
                    Case "05"
                        Message = "Tiempo de espera de tarjeta excedido"
                    Case "06"
                        Message = "Error en datos de tarjeta"
                    Case "07"
                        Message = "Validación de últimos 4 dígitos no exitosa"
                    Case "08"
                        Message = "Error en datos o formato de mensaje"
                    Case "09"
                        Message = "Comando no reconocido"
                    Case "10"
                        Message = "Falta carga de llave para cifrado"
                    Case "11"
                        Message = "Error al cifrar datos"
                    Case "12"
                        Message = "Aplicación bloqueada en tarjeta"
                    Case "14"
                        Message = "Tarjeta expirada"
                    Case "15"
                        Message = "El pinpad no tiene datos de la última transacción"
                    Case "16"
                        Message = "Código de moneda no soportado"
                    Case "51"
                        Message = "Terminal no configurada"
                    Case "52"
                        Message = "Terminal no pudo conectarse al host"
                    Case "53"
                        Message = "Terminal no recibió respueta de host"
                    Case Else
                        Message = "Error con el pinpad - revisar consola FDSComp"
                End Select

                isValid = False
            End If
            Return isValid
        Catch ex As Exception
            Message = ex.Message
            Return False

        End Try
    End Function

    ''' <summary>
    ''' Copies the current token values into the record row and saves the whole dataset through the
    ''' proxy; call it after sendRequest so the reply tokens are in place. Fields the reply lacked
    ''' keep what the constructor set. COMERCIO, DIRECCION and FECHA_HORA stay in properties and
    ''' have no column here. Any failure, in the row or in Save, returns False with no message.
    ''' </summary>
    Public Function SaveRequest() As Boolean
        Try
            DataRowView("Operacion") = Operacion.Value
            DataRowView("Resultado") = Resultado.Value
            DataRowView("InfoTransaccion") = Info_Transaccion.Value
            DataRowView("ModoIngreso") = Modo_Ingreso.Value
            DataRowView("Banco") = Banco.Value
            DataRowView("Afiliacion") = Afiliacion.Value
            DataRowView("TerminalID") = Terminal_id.Value
            DataRowView("Pan") = Pan.Value
            DataRowView("InfoEmisor") = Info_Emisor.Value
            DataRowView("Tarjetahabiente") = Tarjetahabiente.Value
            DataRowView("NumAutorizacion") = Num_autorizacion.Value
            DataRowView("NumOperacion") = Num_Operacion.Value
            DataRowView("NumReferencia") = Num_Referencia.Value
            DataRowView("MontoTotal") = MontoTotal.Value
            DataRowView("Promocion") = Promocion.Value
            DataRowView("EMV_AID") = EMV_AID.Value
            DataRowView("EMV_AppLabel") = EMV_APP_LABEL.Value
            DataRowView("EMV_ARQC") = EMV_ARQC.Value
            DataRowView("EMV_TC") = EMV_TC.Value
            DataRowView("EMV_TSI") = EMV_TSI.Value
            DataRowView("InfoAdquiriente") = Info_Adquiriente.Value
            DataRowView("AppName") = App_Name.Value
            DataRowView("PinpadSN") = Pinpad_SN.Value
            DataRowView("Prosa_BDU") = Prosa_BDU.Value
            DataRowView("MerchID") = Merch_ID.Value
            DataRowView("ErrHost") = Err_Host.Value

            IProxyFirstData.Save(dsFirstData)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
#Region "Print"
    ''' <summary>
    ''' Prints intCopies separate single-copy jobs of the report, using the proxy's data for
    ''' clv_firstdata and changing the TipoCopia parameter each time: ORIGINAL CLIENTE first, COPIA
    ''' COMERCIO second, DUPLICADO for the rest. A count of zero or less prints nothing. Errors
    ''' appear in a balloon, and the cursor is restored after success or a caught error.
    ''' </summary>
    Public Shared Sub PrintReceipt(ByVal clv_firstdata As Long, ByVal intCopies As Integer)
        Cursor.Current = Cursors.WaitCursor
        Try
            ' This method is Shared and cannot reach the instance field, so it builds its own
            ' proxy from the same settings.
            Dim ProxyFirstData As IPinpadIntegration = FirstDataFactory.Create(My.Settings.OperationMode, My.Settings.WebServiceURL)

            Using ReporteActual As New CrystalDecisions.CrystalReports.Engine.ReportDocument

                Dim file As String = Path.Combine(My.Settings.ReportsPath, "crPagareFirstData.rpt")
                ReporteActual.Load(file)

                Dim rscor As DataSet = ProxyFirstData.GetReporte(clv_firstdata)

                ReporteActual.SetDataSource(rscor)

                For i As Integer = 1 To intCopies

                    Dim Param As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinitions
                    Dim ParamField As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition
                    Dim CurrentValue As CrystalDecisions.Shared.ParameterValues
                    Dim ParamDiscreteValue As CrystalDecisions.Shared.ParameterDiscreteValue

                    Param = ReporteActual.DataDefinition.ParameterFields
                    ParamField = Param.Item("TipoCopia")
                    CurrentValue = ParamField.CurrentValues
                    ParamDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue

                    Select Case i
                        Case 1
                            ParamDiscreteValue.Value = "ORIGINAL CLIENTE"
                        Case 2
                            ParamDiscreteValue.Value = "COPIA COMERCIO"
                        Case Else
                            ParamDiscreteValue.Value = "DUPLICADO"
                    End Select

                    ' Clearing first leaves a single value, so each copy prints only its own
                    ' label.
                    CurrentValue.Clear()
                    CurrentValue.Add(ParamDiscreteValue)
                    ParamField.ApplyCurrentValues(CurrentValue)

                    ReporteActual.PrintToPrinter(1, False, 0, 0)
                Next
            End Using

        Catch ex As Exception
            ControlApp.ControlApplication.BallonMsg(ex.Message, "", ToolTipIcon.Error)
        End Try

        Cursor.Current = Cursors.Default
    End Sub


#End Region

End Class
