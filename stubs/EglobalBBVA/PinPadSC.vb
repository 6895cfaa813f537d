' Plain stand-in for the Bancomer (BBVA) pin pad library EglobalBBVA, a device with its bank link.
' fncEglobalBBVA reads the fixed-width request that 004 BancomerIntegration.CreateRequest builds (233
' characters) and answers from it, with no card or bank behind it: a malformed request is refused by
' the library itself (RespDLL 1, the reason in the leyenda); a well-formed sale, refund or
' cancellation with a positive amount is approved (code "00") with an authorisation number, a
' financial reference and card data derived from the request; a non-positive amount is declined
' (code "13"); key loading (code 092) is approved when well-formed.
Imports System.Globalization
Imports System.Security.Cryptography
Imports System.Text

Namespace EglobalBBVA

    ''' <summary>The request fields as the pin pad completed them.</summary>
    Public Class ClsRequest
        Public Property C16_ModoIngreso As String = ""
    End Class

    Public Class ClsResponse
        Public Property C05_CodigoRespuesta As String = ""
        Public Property C06_NoAutorizacion As String = ""
        Public Property C11_tarjeta As String = ""
        Public Property C16_Leyenda As String = ""
        Public Property C17_referenciafinan As String = ""

        Public Overrides Function ToString() As String
            Return "Codigo:" & C05_CodigoRespuesta & " Autorizacion:" & C06_NoAutorizacion & " Tarjeta:" & C11_tarjeta & " Referencia:" & C17_referenciafinan & " Leyenda:" & C16_Leyenda
        End Function
    End Class

    Public Class PinPadSC

        ''' <summary>Widths of the request's fields in order; they add up to 233.</summary>
        Private Shared ReadOnly Widths As Integer() = {3, 8, 4, 4, 12, 12, 7, 1, 1, 1, 2, 2, 2, 1, 6, 2, 4, 40, 3, 12, 12, 45, 12, 6, 8, 4, 8, 1, 3, 3, 4}
        ''' <summary>Indexes of the fields that must hold digits only.</summary>
        Private Shared ReadOnly Numeric As Integer() = {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 19, 20, 22, 26, 27, 28, 29, 30}
        Private Shared ReadOnly Codes As String() = {"001", "002", "003", "016", "018", "092", "201", "202", "901", "902"}

        Public ReadOnly Property Request As String = ""
        Public ReadOnly Property Response As String = ""
        Public ReadOnly Property RespDLL As Integer
        Public ReadOnly Property ClsRequest As New ClsRequest
        Public ReadOnly Property ClsResponse As New ClsResponse
        Public ReadOnly Property NumeroTarjeta As String = ""
        Public ReadOnly Property AID As String = ""
        Public ReadOnly Property Criptograma As String = ""
        Public ReadOnly Property FirmaAutografa As Boolean
        Public ReadOnly Property FirmaElectronica As Boolean
        Public ReadOnly Property FirmaQPS As Boolean
        Public ReadOnly Property NombreAplicacion As String = ""
        Public ReadOnly Property NombreCliente As String = ""

        Public Function fncEglobalBBVA(request As String, modo As Integer) As Integer
            _Request = If(request, "")
            _ClsRequest = New ClsRequest
            _ClsResponse = New ClsResponse
            _NumeroTarjeta = "" : _AID = "" : _Criptograma = "" : _NombreAplicacion = "" : _NombreCliente = ""
            _FirmaAutografa = False : _FirmaElectronica = False : _FirmaQPS = False

            Dim fault = Check(_Request)
            If fault <> "" Then
                _RespDLL = 1
                _ClsResponse.C16_Leyenda = fault
                _Response = ""
                Return _RespDLL
            End If
            _RespDLL = 0

            Dim fields As New List(Of String), at = 0
            For Each width In Widths
                fields.Add(_Request.Substring(at, width))
                at += width
            Next
            Dim hash As Byte()
            Using sha As SHA256 = SHA256.Create()
                hash = sha.ComputeHash(Encoding.ASCII.GetBytes(_Request))
            End Using
            Dim digits = String.Concat(hash.Select(Function(b) (b Mod 10).ToString()))
            Dim code = fields(0), amount = Long.Parse(fields(4))
            _ClsRequest.C16_ModoIngreso = If(fields(15).Trim() = "", "05", fields(15))

            If code = "092" Then
                _ClsResponse.C05_CodigoRespuesta = "00"
                _ClsResponse.C06_NoAutorizacion = digits.Substring(0, 6)
                _ClsResponse.C16_Leyenda = "CARGA DE LLAVES EXITOSA"
            ElseIf amount <= 0 Then
                _ClsResponse.C05_CodigoRespuesta = "13"
                _ClsResponse.C16_Leyenda = "DECLINADA: IMPORTE INVALIDO"
            Else
                Dim lastFour = digits.Substring(6, 4)
                _NumeroTarjeta = New String("*"c, 12) & lastFour
                _AID = "A00000" & BitConverter.ToString(hash, 0, 4).Replace("-", "")
                _Criptograma = BitConverter.ToString(hash, 4, 8).Replace("-", "")
                _FirmaElectronica = _ClsRequest.C16_ModoIngreso = "05"
                _FirmaAutografa = Not _FirmaElectronica
                _NombreAplicacion = If(hash(12) Mod 2 = 0, "DEBITO", "CREDITO")
                _NombreCliente = "TARJETAHABIENTE " & lastFour
                _ClsResponse.C05_CodigoRespuesta = "00"
                _ClsResponse.C06_NoAutorizacion = digits.Substring(0, 6)
                _ClsResponse.C11_tarjeta = _NumeroTarjeta
                ' A cancellation or refund keeps the reference of the sale it undoes, when the request gives one.
                _ClsResponse.C17_referenciafinan = If(fields(26).Trim("0"c) = "", digits.Substring(10, 8), fields(26))
                _ClsResponse.C16_Leyenda = "APROBADA " & _ClsResponse.C06_NoAutorizacion
            End If
            With _ClsResponse
                _Response = .C05_CodigoRespuesta.PadRight(2) & .C06_NoAutorizacion.PadRight(6) & .C11_tarjeta.PadRight(19) & .C17_referenciafinan.PadRight(8) & .C16_Leyenda
            End With
            Return _RespDLL
        End Function

        ''' <summary>The reason a request is malformed, or "" when it is well-formed.</summary>
        Private Shared Function Check(request As String) As String
            If request.Length <> Widths.Sum() Then Return "LONGITUD DE MENSAJE INVALIDA (" & request.Length & ")"
            If Not Codes.Contains(request.Substring(0, 3)) Then Return "CODIGO DE TRANSACCION INVALIDO"
            Dim at = 0
            For i = 0 To Widths.Length - 1
                Dim field = request.Substring(at, Widths(i))
                If Numeric.Contains(i) AndAlso Not field.All(Function(c) c >= "0"c AndAlso c <= "9"c) Then Return "CAMPO " & (i + 1) & " NO NUMERICO"
                at += Widths(i)
            Next
            Dim fecha As Date
            If Not Date.TryParseExact(request.Substring(127, 12), "yyMMddHHmmss", CultureInfo.InvariantCulture, DateTimeStyles.None, fecha) Then Return "FECHA INVALIDA"
            Return ""
        End Function

    End Class

End Namespace
