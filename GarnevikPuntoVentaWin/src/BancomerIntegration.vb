' Builds a fixed-width transaction string for a BBVA pinpad and sends it through the
' EglobalBBVA.PinPadSC proxy. It records the outcome in a single-row DataSet that an
' IPinpadIntegration store creates and saves. A constructor loads that row, seeds the fields from
' settings, the logged user and the row. Each Get* formatter pads one field, and CreateRequest
' joins them in wire order. Callers run SendRequest, which writes codigo and leyenda to the row,
' then SaveRequest, which copies the proxy's results into the row and persists it. The shared
' PrintReceipt prints stored vouchers by clv_bancomer on its own.
Imports System.Text
Imports System.IO
Imports Garnevik.PuntoVenta.Library
Imports Garnevik.PuntoVenta.Library.Common
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class BancomerIntegration

    ''' <summary>
    ''' Pad character for numeric fields, which the protocol fills on the left with "0".
    ''' </summary>
    Const ZeroString As Char = "0"c
    ''' <summary>
    ''' One proxy per instance. SendRequest fills its request and response, so the *Response
    ''' properties and SaveRequest give meaningful values only after SendRequest has run.
    ''' </summary>
    Dim proxy As New EglobalBBVA.PinPadSC
    ''' <summary>
    ''' Created from the OperationMode and WebServiceURL settings as a field initializer, which runs
    ''' before the constructor bodies that call CreateRecord on it.
    ''' </summary>
    Private IProxyBancomer As Garnevik.PuntoVenta.Library.IPinpadIntegration = Library.Logistics.BancomerFactory.Create(My.Settings.OperationMode, My.Settings.WebServiceURL)

    ''' <summary>
    ''' Set by CreateRecord. Every read and write in the class goes to its first row, so it must
    ''' hold at least one row.
    ''' </summary>
    Dim dsBancomer As DataSet


    ''' <summary>
    ''' Shortcut to the first row of the first table. It fails if dsBancomer was not loaded or its
    ''' table is empty.
    ''' </summary>
    Private ReadOnly Property DataRowView As DataRow
        Get
            Return Me.dsBancomer.Tables(0).Rows(0)
        End Get
    End Property

#Region "Propiedades"

#Region "Constructores"
    ''' <summary>
    ''' Prepares a key-loading (CargaLlaves) transaction. The space-filled defaults give TrackII 40,
    ''' ModoIngreso 2 and SecuenciaTarjeta 3 characters, so the fixed-width request keeps its
    ''' length.
    ''' </summary>
    Sub New()
        Importe = 0.0
        TipoPromocion = TipoMesesSinIntereses.SinPromocion
        Autorizacion = String.Empty
        CCV2 = String.Empty
        TrackII = Space(40)
        Fecha = Now()
        referencia = String.Empty
        Operador = String.Empty
        Afiliacion = String.Empty
        ReferenciaFinanciera = String.Empty
        ModoIngreso = Space(2)
        SecuenciaTarjeta = Space(3)
        _Message = String.Empty

        Me.CodigoTransaccion = TipoTransaccion.CargaLlaves
        Me.Sucursal = My.Settings.Sucursal
        Me.Terminal = My.Settings.NumEstacion
        ' Adds the day of the month to clv_usuario. For example, day 15 with a clv_usuario of 20
        ' gives 35, which GetSesion sends as "0035".
        Me.Sesion = Now().Day + ControlApp.ControlApplication.UserLogged.clv_usuario
        Me.Operador = ControlApp.ControlApplication.UserLogged.clv_usuario
        ' Passes -1 instead of a clv_bancomer, as the Devolucion path below does for a fresh
        ' record.
        Me.dsBancomer = Me.IProxyBancomer.CreateRecord(-1, Me.Sucursal, Me.Operador, CodigoTransaccion)

        ' Fecha is overwritten with the row's "hoy", so the request time comes from the store
        ' rather than the local clock set above.
        Me.Secuencia = Me.DataRowView("Secuencia")
        Me.Fecha = Me.DataRowView("hoy")
        Me.Afiliacion = Me.DataRowView("Afiliacion")

    End Sub

    ''' <summary>
    ''' Loads the record for clv_bancomer, stores ID in its id column and sets the amount and months
    ''' promotion. The requested code may still become Devolucion.
    ''' </summary>
    Sub New(ByVal codigo As TipoTransaccion, ByVal clv_bancomer As Long, ByVal ID As Integer, ByVal Importe As Double, Optional ByVal PromocionMeses As TipoMesesSinIntereses = TipoMesesSinIntereses.SinPromocion)
        ' Me. is needed because the Importe parameter shadows the property. The real amount is
        ' assigned further down.
        Me.Importe = 0.0
        TipoPromocion = TipoMesesSinIntereses.SinPromocion
        Autorizacion = String.Empty
        CCV2 = String.Empty
        TrackII = Space(40)
        Fecha = Now()
        referencia = String.Empty
        Operador = String.Empty
        Afiliacion = String.Empty
        ReferenciaFinanciera = String.Empty
        ModoIngreso = Space(2)
        SecuenciaTarjeta = Space(3)
        _Message = String.Empty

        Me.CodigoTransaccion = codigo
        Me.Sucursal = My.Settings.Sucursal
        Me.Terminal = My.Settings.NumEstacion
        Me.Sesion = Now().Day + ControlApp.ControlApplication.UserLogged.clv_usuario
        Me.Operador = ControlApp.ControlApplication.UserLogged.clv_usuario
        Me.TipoPromocion = PromocionMeses
        Me.Importe = Importe
        ' The fecha and hoy columns of this row decide whether the record is replaced below.
        Me.dsBancomer = Me.IProxyBancomer.CreateRecord(clv_bancomer, Me.Sucursal, Me.Operador, CodigoTransaccion)
        ' The requested code is replaced by Devolucion, on a fresh record, only when the stored
        ' fecha falls on an earlier calendar date than hoy.
        If CDate(Me.DataRowView("fecha")).Date < CDate(Me.DataRowView("hoy")).Date Then
            Me.CodigoTransaccion = TipoTransaccion.Devolucion
            Me.dsBancomer = Me.IProxyBancomer.CreateRecord(-1, Me.Sucursal, Me.Operador, CodigoTransaccion)
        End If

        ' Read after the possible reload, so these values come from whichever record is current.
        Me.Secuencia = Me.DataRowView("Secuencia")
        Me.Fecha = Me.DataRowView("hoy")
        ' Referencia, Referencia_financiera and Autorizacion go through doZeroStringIfDBNull.
        ' Secuencia, hoy and Afiliacion are assigned directly, so a DBNull in them makes the
        ' constructor fail.
        Me.referencia = Utilities.SqlValidators.doZeroStringIfDBNull(Me.DataRowView("Referencia"))
        Me.Afiliacion = Me.DataRowView("Afiliacion")

        ' Written only to the in-memory row. It is persisted when SaveRequest calls Save.
        Me.DataRowView("id") = ID
        Me.ReferenciaFinanciera = Utilities.SqlValidators.doZeroStringIfDBNull(Me.DataRowView("Referencia_financiera"))
        Me.Autorizacion = Utilities.SqlValidators.doZeroStringIfDBNull(Me.DataRowView("Autorizacion"))
    End Sub

#End Region


#Region "Interface BBVA"

    ''' FORMATO DE TRANSACCIONES
    ''' Todos los campos que son de tamano numerico deben
    ''' ser llenados por la izquierda con el caracter "0"
    ''' ejemplo.
    ''' Codigo de Transaccion "1" debe ser enviado como "001" 

    Public Enum TipoMesesSinIntereses
        ''' <summary>
        ''' Each value equals its number of months. GetParcializacionPagos turns it into a two-digit
        ''' string.
        ''' </summary>
        SinPromocion = 0
        TresMeses = 3
        SeisMeses = 6
        DoceMeses = 12
    End Enum

    ''' <summary>
    ''' Each value equals its numeric transaction code. GetCodigoTransaccion sends it zero-padded to
    ''' three digits.
    ''' </summary>
    Public Enum TipoTransaccion
        Venta = 1
        CancelacionVenta = 201
        VentaForzada = 901
        Puntos = 18
        ConsultaPuntos = 16
        Devolucion = 2
        CancelacionDevolucion = 202
        DevolucionForzada = 902
        CashBack = 3
        CargaLlaves = 92
    End Enum

#Region "1.  Codigo de Transaccion"

    Property CodigoTransaccion As TipoTransaccion

    ''' <summary>
    ''' Any code outside the enum returns an empty string, which makes the request three characters
    ''' shorter.
    ''' </summary>
    Private Function GetCodigoTransaccion() As String
        Select Case Me.CodigoTransaccion
            Case TipoTransaccion.Venta
                Return "001"
            Case TipoTransaccion.CancelacionVenta
                Return "201"
            Case TipoTransaccion.VentaForzada
                Return "901"
            Case TipoTransaccion.Puntos
                Return "018"
            Case TipoTransaccion.ConsultaPuntos
                Return "016"
            Case TipoTransaccion.Devolucion
                Return "002"
            Case TipoTransaccion.CancelacionDevolucion
                Return "202"
            Case TipoTransaccion.DevolucionForzada
                Return "902"
            Case TipoTransaccion.CashBack
                Return "003"
            Case TipoTransaccion.CargaLlaves
                Return "092"
            Case Else
                Return ""
        End Select
    End Function

#End Region

#Region "2.  Numero de Terminal"


    Property Sucursal As Integer
    Property Terminal As Integer
    ''' <summary>
    ''' For example, Sucursal 12 and Terminal 3 give "00120003". PadLeft never truncates, so a value
    ''' over four digits widens the field.
    ''' </summary>
    Private Function GetNumeroTerminal() As String
        Return Me.Sucursal.ToString.PadLeft(4, ZeroString) + Me.Terminal.ToString.PadLeft(4, ZeroString)
    End Function

#End Region

#Region "3.  Session"

    Property Sesion As Integer

    Private Function GetSesion() As String
        ' Four digits, left-filled with zeros. Longer values are not cut.
        Return Me.Sesion.ToString.PadLeft(4, ZeroString)
    End Function

#End Region

#Region "4.  Secuencia"

    Property Secuencia As Integer

    Private Function GetSecuencia() As String
        ' Taken from the row's Secuencia column and padded to four digits like Sesion.
        Return Me.Secuencia.ToString.PadLeft(4, ZeroString)
    End Function

#End Region

#Region "5.  Importe"

    Property Importe As Double

    Private Function getImporte() As String
        ' The amount becomes cents in 12 digits. For example, 123.45 formats as "0000000123.45",
        ' and removing the point gives "000000012345".
        Return Me.Importe.ToString("0000000000.00").Replace(".", "").PadLeft(12, ZeroString)
    End Function

#End Region

#Region "6.  Otros Importes"

    ''' <summary>
    ''' Twelve zeros appended in the "other amounts" position.
    ''' </summary>
    Const Filler6 As String = "000000000000"

#End Region

#Region "18.  Parcializacion de Pagos"

    Property TipoPromocion As TipoMesesSinIntereses

    ''' <summary>
    ''' SeisMeses gives "06". No promotion or an unlisted value gives "00" through
    ''' MesesFinanciamiento.
    ''' </summary>
    Private Function GetParcializacionPagos() As String
        Select Case Me.TipoPromocion
            Case TipoMesesSinIntereses.SinPromocion
                Return MesesFinanciamiento
            Case TipoMesesSinIntereses.TresMeses
                Return "03"
            Case TipoMesesSinIntereses.SeisMeses
                Return "06"
            Case TipoMesesSinIntereses.DoceMeses
                Return "12"
            Case Else
                Return MesesFinanciamiento
        End Select
    End Function

#End Region

#Region "18.1  Promociones"

    ''' <summary>
    ''' Any of the three promotions gives "03". No promotion or an unlisted value gives "00".
    ''' </summary>
    Private Function GetPromociones() As String
        Select Case Me.TipoPromocion
            Case TipoMesesSinIntereses.SinPromocion
                Return MesesFinanciamiento
            Case TipoMesesSinIntereses.TresMeses
                Return "03"
            Case TipoMesesSinIntereses.SeisMeses
                Return "03"
            Case TipoMesesSinIntereses.DoceMeses
                Return "03"
            Case Else
                Return MesesFinanciamiento
        End Select
    End Function

#End Region

#Region "26.  Autorizacion"

    Property Autorizacion As String

    Private Function GetAutorizacion() As String
        ' Right-aligned in six characters with leading spaces, so an empty authorization becomes
        ' six spaces.
        Return Me.Autorizacion.PadLeft(6, Space(1))
    End Function

#End Region

#Region "28.1 CCV2"

    Property CCV2 As String

    Private Function getCCV2() As String
        ' Right-aligned in four spaces. Empty gives four spaces.
        Return Me.CCV2.PadLeft(4, Space(1))
    End Function

#End Region

#Region "28.2 Track II"

    ''' <summary>
    ''' Appended with no padding. The layout keeps its width only while the value stays 40
    ''' characters, as the constructors' default is.
    ''' </summary>
    Property TrackII As String

#End Region

#Region "28.3 Secuencia tarjetas"

    ''' <summary>
    ''' Set only in the constructors, to three spaces.
    ''' </summary>
    Private ReadOnly SecuenciaTarjeta As String

#End Region

#Region "Filler"

    Const Filler28 As String = "0"
    Const Filler29 As String = "000"
    Const Filler30 As String = "000"

#End Region

#Region "32   Fecha Hora"

    Property Fecha As Date

    Private Function getFecha() As String
        ' Twelve digits: two-digit year, month, day, then the hour in 24-hour form, minutes and
        ' seconds.
        Return Me.Fecha.ToString("yyMMddHHmmss")
    End Function

#End Region

#Region "33.  Referencia"

    Property referencia As String

    Private Function GetReferencia() As String
        ' Left-aligned and padded with spaces on the right to 45 characters.
        Return Me.referencia.PadRight(45, Space(1))
    End Function

#End Region

#Region "34.  Filler"

    Const Filler34 As String = "000000000000"

#End Region

#Region "42.  ID Operador"

    Property Operador As String

    Private Function GetOperador() As String
        ' Right-aligned in six characters with leading spaces.
        Return Me.Operador.PadLeft(6, Space(1))
    End Function

#End Region

#Region "44.  ID Afiliado"

    Property Afiliacion As String

    Private Function GetAfiliacion() As String
        ' Right-aligned in eight characters with leading spaces.
        Return Me.Afiliacion.PadLeft(8, Space(1))
    End Function

#End Region

#Region "1ra. Part 48. Referencia Financiera"

    ''' <summary>
    ''' Four spaces sent just before the financial reference.
    ''' </summary>
    Const Filler26 As String = "    "

#End Region

#Region "2da. Part 48. Referencia Financiera"

    Property ReferenciaFinanciera As String

    Private Function GetReferenciaFinanciera() As String
        ' Zero-filled to eight characters. The default empty value becomes "00000000".
        Return Me.ReferenciaFinanciera.PadLeft(8, "0"c)
    End Function

#End Region

#Region "Modo de Ingreso"

    Private ReadOnly ModoIngreso As String

    ''' <summary>
    ''' Key loading sends "0" and every other code sends "1".
    ''' </summary>
    Private Function GetCapacidadCVV2() As String
        If Me.CodigoTransaccion = TipoTransaccion.CargaLlaves Then
            Return "0"
        End If
        Return "1"
    End Function

    ''' <summary>
    ''' Key loading forces "01". Other codes send the two spaces set in the constructor.
    ''' </summary>
    Private Function getModoIngreso() As String
        If Me.CodigoTransaccion = TipoTransaccion.CargaLlaves Then
            Return "01"
        End If
        Return Me.ModoIngreso
    End Function

#End Region

#Region "Receive Response"

    ''' <summary>
    ''' Read from the proxy's request object, not its response, after SendRequest.
    ''' </summary>
    Public ReadOnly Property ModoIngresoResponse As String
        Get
            Return Me.proxy.ClsRequest.C16_ModoIngreso
        End Get
    End Property

    Public ReadOnly Property TarjetaResponse As String
        Get
            Return Me.proxy.ClsResponse.C11_tarjeta
        End Get
    End Property

    Public ReadOnly Property CodigoResponse As String
        Get
            Return Me.proxy.ClsResponse.C05_CodigoRespuesta
        End Get
    End Property

    Public ReadOnly Property AutorizacionResponse As String
        Get
            Return Me.proxy.ClsResponse.C06_NoAutorizacion
        End Get
    End Property

    Public ReadOnly Property LeyendaResponse As String
        Get
            Return Me.proxy.ClsResponse.C16_Leyenda
        End Get
    End Property

    Public ReadOnly Property ReferenciaFinancieraResponse As String
        Get
            Return Me.proxy.ClsResponse.C17_referenciafinan
        End Get
    End Property

#End Region

#End Region

#Region "Properties IPinpadIntegration"


#Region "clv_bancomer"

    ''' <summary>
    ''' The key of the record currently loaded, read from the row.
    ''' </summary>
    Public ReadOnly Property clv_bancomer As Long
        Get
            Return Me.DataRowView("clv_bancomer")
        End Get
    End Property

#End Region

#Region "Request"

    ''' <summary>
    ''' Fixed values appended by CreateRequest. MesesFinanciamiento "00" also serves as the approval
    ''' code in SendRequest.
    ''' </summary>
    Const CapacidadEMV As String = "2"
    Const TipoLector As String = "5"
    Const CapacidadCVV2 As String = "1"
    Const MesesFinanciamiento As String = "00"
    Const TipoMoneda As String = "0"

    ''' <summary>
    ''' Concatenates every field in wire order. Numeric fields are zero-filled on the left and text
    ''' fields space-padded. Moving, dropping or resizing any append shifts every field after it.
    ''' </summary>
    Private Function CreateRequest() As String
        Dim SB As New StringBuilder
        With SB
            .Append(Me.GetCodigoTransaccion)
            .Append(Me.GetNumeroTerminal)
            .Append(Me.GetSesion)
            .Append(Me.GetSecuencia)
            .Append(Me.getImporte)
            .Append(Filler6)
            .Append(Folio)
            .Append(CapacidadEMV) 'add Req TAG 82 BER-TLV conteniendo capacidades del POS
            .Append(TipoLector)
            .Append(Me.GetCapacidadCVV2)
            .Append(MesesFinanciamiento)
            .Append(Me.GetParcializacionPagos)
            .Append(Me.GetPromociones)
            .Append(TipoMoneda)
            .Append(Me.GetAutorizacion)
            .Append(Me.getModoIngreso)
            .Append(Me.getCCV2)
            .Append(Me.TrackII)
            .Append(SecuenciaTarjeta)
            ' This is the twelve-zero constant below, not the TipoTransaccion.CashBack member.
            .Append(CashBack)
            .Append(Me.getFecha)
            .Append(Me.GetReferencia)
            .Append(OtroImporte)
            .Append(Me.GetOperador)
            .Append(Me.GetAfiliacion)
            .Append(Filler26)
            .Append(Me.GetReferenciaFinanciera)
            .Append(Filler28)
            .Append(Filler29)
            .Append(Filler30)
            .Append(MultiPago)
        End With
        Return SB.ToString
    End Function

#Region "Campos extras"

    Const Folio As String = "0000000"
    Const CashBack As String = "000000000000"
    Const OtroImporte As String = "000000000000"
    Const MultiPago As String = "0000"

#End Region

#End Region

#Region "Respuesta"

    Private _Message As String
    ''' <summary>
    ''' Raw response text from the proxy after SendRequest.
    ''' </summary>
    Public ReadOnly Property Response As String
        Get
            Return Me.proxy.Response
        End Get
    End Property

    ''' <summary>
    ''' Set only by SendRequest. It stays empty until that runs.
    ''' </summary>
    Public ReadOnly Property Message As String
        Get
            Return _Message
        End Get
    End Property

#End Region

#End Region

#End Region

#Region "Metodos"

    ''' <summary>
    ''' Sends the request with 0 as the second argument. It returns True only when RespDLL is 0 and
    ''' the bank code equals "00". The code stored in codigo differs per failure: the DLL code, 0
    ''' when the bank code is empty, or the bank's own code.
    ''' </summary>
    Public Function SendRequest() As Boolean
        Try
            Me.proxy.fncEglobalBBVA(CreateRequest(), 0)

            ' A nonzero RespDLL is a DLL-level failure. The message is the legend, or the whole
            ' response's ToString when the legend is empty.
            If Me.proxy.RespDLL <> 0 Then
                If Me.proxy.ClsResponse.C16_Leyenda = String.Empty Then
                    _Message = Me.proxy.ClsResponse.ToString()
                Else
                    _Message = Me.proxy.ClsResponse.C16_Leyenda
                End If
                Me.DataRowView("codigo") = Me.proxy.RespDLL
                Return False
            End If

            ' RespDLL is 0 on this path, so codigo is set to 0.
            If Me.proxy.ClsResponse.C05_CodigoRespuesta = String.Empty Then
                _Message = Me.proxy.ClsResponse.ToString()
                Me.DataRowView("codigo") = Me.proxy.RespDLL
                Return False
            End If

            ' Compares with "00" through MesesFinanciamiento, which holds the same value as the
            ' approval code.
            If Me.proxy.ClsResponse.C05_CodigoRespuesta <> MesesFinanciamiento Then
                Me.DataRowView("codigo") = Me.proxy.ClsResponse.C05_CodigoRespuesta
                _Message = Me.proxy.ClsResponse.C16_Leyenda
                Return False
            End If

            Me.DataRowView("codigo") = Me.proxy.ClsResponse.C05_CodigoRespuesta
            _Message = Me.proxy.ClsResponse.C16_Leyenda
            Return True
        Catch ex As Exception
            _Message = ex.Message
            Return False
        Finally
            ' Runs on every path, including exceptions. On an exception _Message holds the
            ' exception text.
            Me.DataRowView("leyenda") = _Message
        End Try
    End Function

    ''' <summary>
    ''' Copies the proxy's request, response and card data into the row, then persists the whole
    ''' DataSet. It is meant to follow SendRequest. Any exception returns False without setting
    ''' Message.
    ''' </summary>
    Public Function SaveRequest() As Boolean
        Try
            ' Stores the code actually used, which may have been switched to Devolucion in the
            ' constructor.
            Me.DataRowView("clv_tipotransaccion") = Me.CodigoTransaccion
            Me.DataRowView("request") = Me.proxy.Request
            Me.DataRowView("response") = Me.proxy.Response
            ' Stores the eight-digit padded terminal string, not the raw Sucursal and Terminal.
            Me.DataRowView("terminal") = Me.GetNumeroTerminal
            Me.DataRowView("importe") = Me.Importe
            Me.DataRowView("autorizacion") = Me.proxy.ClsResponse.C06_NoAutorizacion
            Me.DataRowView("modoingreso") = Me.proxy.ClsRequest.C16_ModoIngreso
            Me.DataRowView("referencia_financiera") = Me.proxy.ClsResponse.C17_referenciafinan
            Me.DataRowView("tarjeta") = Me.proxy.NumeroTarjeta
            Me.DataRowView("AID") = Me.proxy.AID
            Me.DataRowView("criptograma") = Me.proxy.Criptograma.ToString()
            Me.DataRowView("firma_autografa") = Me.proxy.FirmaAutografa.ToString()
            Me.DataRowView("firma_electronica") = Me.proxy.FirmaElectronica.ToString()
            Me.DataRowView("Firma_qps") = Me.proxy.FirmaQPS.ToString()
            Me.DataRowView("emisor") = Me.proxy.NombreAplicacion
            Me.DataRowView("nombre") = Me.proxy.NombreCliente
            Me.DataRowView("tipo_promocion") = Me.TipoPromocion

            Me.IProxyBancomer.Save(Me.dsBancomer)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

#Region "Print"
    ''' <summary>
    ''' Uses its own store instance, independent of any BancomerIntegration object. It loads
    ''' crPagareBancomer.rpt from ReportsPath and fills it from GetReporte. It prints
    ''' BancomerCopiesVoucher copies, each with its own TipoCopia value.
    ''' </summary>
    Public Shared Sub PrintReceipt(ByVal clv_bancomer As Long)
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim reporteBancomer As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Try
            Dim IProxyBancomer As Garnevik.PuntoVenta.Library.IPinpadIntegration = Library.Logistics.BancomerFactory.Create(My.Settings.OperationMode, My.Settings.WebServiceURL)
            reporteBancomer = New CrystalDecisions.CrystalReports.Engine.ReportDocument
            reporteBancomer.Load(Path.Combine(My.Settings.ReportsPath, "crPagareBancomer.rpt"))
            Dim dsVouchers As DataSet

            dsVouchers = IProxyBancomer.GetReporte(clv_bancomer)
            reporteBancomer.SetDataSource(dsVouchers)
            Dim indexCopy As Integer = My.Settings.BancomerCopiesVoucher

            ' Two copies print "Original Cliente" then "Copia Comercio". Zero or fewer prints
            ' nothing, and a fourth or later copy gets a TipoCopia value that nothing assigned.
            For i As Integer = 1 To indexCopy
                Dim LugarParametro1 As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinitions
                Dim Numerocopias As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition
                Dim ValorparaStored1 As CrystalDecisions.Shared.ParameterValues
                Dim Valordeparametro1 As CrystalDecisions.Shared.ParameterDiscreteValue

                LugarParametro1 = reporteBancomer.DataDefinition.ParameterFields
                Numerocopias = LugarParametro1.Item("TipoCopia")
                ValorparaStored1 = New ParameterValues
                Valordeparametro1 = New ParameterDiscreteValue

                Select Case i
                    Case 1
                        Valordeparametro1.Value = "Original Cliente"
                    Case 2
                        Valordeparametro1.Value = "Copia Comercio"
                    Case 3
                        Valordeparametro1.Value = "Duplicado"
                End Select

                ValorparaStored1.Add(Valordeparametro1)
                Numerocopias.ApplyCurrentValues(ValorparaStored1)

                ' Prints one copy per pass so each copy carries the TipoCopia value just applied.
                reporteBancomer.PrintToPrinter(1, False, 0, 0)
            Next
        Catch ex As Exception
            ' Errors are shown as a balloon message and not rethrown, so callers cannot tell that
            ' printing failed.
            ControlApp.ControlApplication.BallonMsg(ex.Message, "", ToolTipIcon.Error)
        Finally
            ' Disposes the report on every path, including after a load or print error.
            If reporteBancomer IsNot Nothing Then reporteBancomer.Dispose()
        End Try
        ' Runs after Finally on both the success and the caught-error paths, restoring the cursor.
        Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

#End Region
End Class
