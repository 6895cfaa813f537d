' Client-side proxy methods that call a remote SOAP service for sales, payment, freight and
' loyalty-point operations, each returning the server's answer as a DataSet, a flag or a set of
' out values. Each operation has three parts. A synchronous method sends the arguments through
' Invoke and unpacks the returned object array. Two Async overloads start the same request without
' blocking, and the shorter one forwards Nothing as the user state. A private completion callback
' turns the framework's InvokeCompletedEventArgs into the operation's event. The per-operation
' callback delegate fields are created on the first async call and reused after that.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace proxy
    
    Partial Public Class pos
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Runs when an asynchronous VentasGetFromOrigen request finishes.
        ''' VentasGetFromOrigenCompletedEvent is the backing field Visual Basic generates for the
        ''' VentasGetFromOrigenCompleted event, so it is Nothing while no handler is attached, and
        ''' in that case the finished result, including any error, is discarded without notice.
        ''' </summary>
        Private Sub OnVentasGetFromOrigenOperationCompleted(ByVal arg As Object)
            If (Not (Me.VentasGetFromOrigenCompletedEvent) Is Nothing) Then
                ' The callback parameter is typed Object to fit the SendOrPostCallback delegate
                ' that InvokeAsync calls; the cast relies on InvokeAsync always passing an
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is passed on so the typed event args can pick the return
                ' value out of it; when Error is set or Cancelled is True the array holds no
                ' usable answer, so handlers should test those first.
                RaiseEvent VentasGetFromOrigenCompleted(Me, New VentasGetFromOrigenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/sucursal/VentasGetReporte", RequestNamespace:="http://pos.example/sucursal", ResponseNamespace:="http://pos.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VentasGetReporte(ByVal PrimaryKey As Integer, ByVal ListaPrecios As Integer, ByVal Sucursal As Integer) As System.Data.DataSet
            ' Invoke serializes the arguments into a SOAP request for the web method named here,
            ' using this method's SoapDocumentMethod attribute, and blocks until the reply
            ' arrives. The array must list the arguments in the declared parameter order. A SOAP
            ' fault from the server surfaces as an exception here, so nothing is returned on
            ' failure.
            Dim results() As Object = Me.Invoke("VentasGetReporte", New Object() {PrimaryKey, ListaPrecios, Sucursal})
            ' Element 0 of the results array always holds the web method's return value; if the
            ' server sends no DataSet, the cast yields Nothing and the caller receives Nothing
            ' rather than an empty DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VentasGetReporteAsync(ByVal PrimaryKey As Integer, ByVal ListaPrecios As Integer, ByVal Sucursal As Integer)
            ' Forwards Nothing as the user state, so a completion handler cannot tell apart
            ' several report requests that are in flight at once; use the four-argument overload
            ' to tag each call.
            Me.VentasGetReporteAsync(PrimaryKey, ListaPrecios, Sucursal, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VentasGetReporteAsync(ByVal PrimaryKey As Integer, ByVal ListaPrecios As Integer, ByVal Sucursal As Integer, ByVal userState As Object)
            ' The delegate is built on the first async call and kept in a field, so every later
            ' call reuses the same callback instance instead of allocating a new one.
            If (Me.VentasGetReporteOperationCompleted Is Nothing) Then
                Me.VentasGetReporteOperationCompleted = AddressOf Me.OnVentasGetReporteOperationCompleted
            End If
            ' InvokeAsync returns at once; when the reply or an error arrives, the framework posts
            ' OnVentasGetReporteOperationCompleted through the synchronization context captured at
            ' this call, so on a UI thread the event is raised back on that thread.
            Me.InvokeAsync("VentasGetReporte", New Object() {PrimaryKey, ListaPrecios, Sucursal}, Me.VentasGetReporteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for VentasGetReporte: when no handler is attached to
        ''' VentasGetReporteCompleted, the result is dropped.
        ''' </summary>
        Private Sub OnVentasGetReporteOperationCompleted(ByVal arg As Object)
            If (Not (Me.VentasGetReporteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is forwarded unchanged, so the DataSet sits at index 0 for
                ' VentasGetReporteCompletedEventArgs to read.
                RaiseEvent VentasGetReporteCompleted(Me, New VentasGetReporteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/sucursal/VentasGetKardex", RequestNamespace:="http://pos.example/sucursal", ResponseNamespace:="http://pos.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VentasGetKardex(ByVal PrimaryKey As Integer) As System.Data.DataSet
            ' Takes only the sale key, so the argument array holds a single element; its order
            ' must still match the single declared parameter for serialization to name it
            ' correctly.
            Dim results() As Object = Me.Invoke("VentasGetKardex", New Object() {PrimaryKey})
            ' A null DataSet from the service is passed through to the caller as Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VentasGetKardexAsync(ByVal PrimaryKey As Integer)
            ' Nothing as user state again leaves concurrent requests indistinguishable in the
            ' completed event.
            Me.VentasGetKardexAsync(PrimaryKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VentasGetKardexAsync(ByVal PrimaryKey As Integer, ByVal userState As Object)
            ' Created once per proxy instance, like the other operation delegates in this class.
            If (Me.VentasGetKardexOperationCompleted Is Nothing) Then
                Me.VentasGetKardexOperationCompleted = AddressOf Me.OnVentasGetKardexOperationCompleted
            End If
            ' The key is boxed into the argument array; the reply comes back through
            ' OnVentasGetKardexOperationCompleted instead of a return value.
            Me.InvokeAsync("VentasGetKardex", New Object() {PrimaryKey}, Me.VentasGetKardexOperationCompleted, userState)
        End Sub
        
        Private Sub OnVentasGetKardexOperationCompleted(ByVal arg As Object)
            ' Skips raising VentasGetKardexCompleted when nobody subscribed, which also hides any
            ' error the call produced.
            If (Not (Me.VentasGetKardexCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VentasGetKardexCompleted(Me, New VentasGetKardexCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/sucursal/VentasGetNotasCredito", RequestNamespace:="http://pos.example/sucursal", ResponseNamespace:="http://pos.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VentasGetNotasCredito(ByVal Cliente As String) As System.Data.DataSet
            ' Cliente is sent as a string; a Nothing value is passed into the argument array as it
            ' stands and left to the serializer and the server to handle.
            Dim results() As Object = Me.Invoke("VentasGetNotasCredito", New Object() {Cliente})
            ' Index 0 is the credit-note DataSet returned by the service.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VentasGetNotasCreditoAsync(ByVal Cliente As String)
            ' Short form that forwards to the overload with userState set to Nothing.
            Me.VentasGetNotasCreditoAsync(Cliente, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VentasGetNotasCreditoAsync(ByVal Cliente As String, ByVal userState As Object)
            ' The callback field persists for the lifetime of the proxy and is shared by every
            ' VentasGetNotasCreditoAsync call.
            If (Me.VentasGetNotasCreditoOperationCompleted Is Nothing) Then
                Me.VentasGetNotasCreditoOperationCompleted = AddressOf Me.OnVentasGetNotasCreditoOperationCompleted
            End If
            ' Parameter names in the request come from the synchronous VentasGetNotasCredito
            ' declaration, which the framework looks up by the method name given here.
            Me.InvokeAsync("VentasGetNotasCredito", New Object() {Cliente}, Me.VentasGetNotasCreditoOperationCompleted, userState)
        End Sub
        
        Private Sub OnVentasGetNotasCreditoOperationCompleted(ByVal arg As Object)
            ' The event fires only when a handler is attached to VentasGetNotasCreditoCompleted.
            If (Not (Me.VentasGetNotasCreditoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VentasGetNotasCreditoCompleted(Me, New VentasGetNotasCreditoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/sucursal/ValidateFlete", RequestNamespace:="http://pos.example/sucursal", ResponseNamespace:="http://pos.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ValidateFlete(ByVal PrimaryKey As Integer) As System.Data.DataSet
            ' The freight check returns its answer as a DataSet in element 0, not as a Boolean, so
            ' callers read the outcome from the table contents.
            Dim results() As Object = Me.Invoke("ValidateFlete", New Object() {PrimaryKey})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ValidateFleteAsync(ByVal PrimaryKey As Integer)
            ' Passes Nothing as user state to the full overload.
            Me.ValidateFleteAsync(PrimaryKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ValidateFleteAsync(ByVal PrimaryKey As Integer, ByVal userState As Object)
            ' Lazy creation of the completion delegate, reused on later ValidateFlete calls.
            If (Me.ValidateFleteOperationCompleted Is Nothing) Then
                Me.ValidateFleteOperationCompleted = AddressOf Me.OnValidateFleteOperationCompleted
            End If
            ' The argument array mirrors the synchronous ValidateFlete call so both paths send the
            ' same request.
            Me.InvokeAsync("ValidateFlete", New Object() {PrimaryKey}, Me.ValidateFleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnValidateFleteOperationCompleted(ByVal arg As Object)
            ' No handler on ValidateFleteCompleted means the result and any error are discarded.
            If (Not (Me.ValidateFleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ValidateFleteCompleted(Me, New ValidateFleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/sucursal/AutorizaFlete", RequestNamespace:="http://pos.example/sucursal", ResponseNamespace:="http://pos.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AutorizaFlete(ByVal PrimaryKey As Integer, ByVal Nombre As String, ByVal Motivo As String)
            ' The web method has no return value, so the results array from Invoke is ignored; the
            ' only sign of failure is an exception thrown by Invoke.
            Me.Invoke("AutorizaFlete", New Object() {PrimaryKey, Nombre, Motivo})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AutorizaFleteAsync(ByVal PrimaryKey As Integer, ByVal Nombre As String, ByVal Motivo As String)
            ' Forwards all three values with a Nothing user state.
            Me.AutorizaFleteAsync(PrimaryKey, Nombre, Motivo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AutorizaFleteAsync(ByVal PrimaryKey As Integer, ByVal Nombre As String, ByVal Motivo As String, ByVal userState As Object)
            ' Same one-time delegate setup as the other operations.
            If (Me.AutorizaFleteOperationCompleted Is Nothing) Then
                Me.AutorizaFleteOperationCompleted = AddressOf Me.OnAutorizaFleteOperationCompleted
            End If
            ' Nombre and Motivo are sent as given; nothing here checks them for Nothing or empty
            ' text.
            Me.InvokeAsync("AutorizaFlete", New Object() {PrimaryKey, Nombre, Motivo}, Me.AutorizaFleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnAutorizaFleteOperationCompleted(ByVal arg As Object)
            ' Completion is still reported, but only if a handler is attached to
            ' AutorizaFleteCompleted.
            If (Not (Me.AutorizaFleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Because the operation returns nothing, the plain AsyncCompletedEventArgs is
                ' enough: it carries only Error, Cancelled and UserState, and Results is not
                ' passed on.
                RaiseEvent AutorizaFleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/sucursal/CalculaPuntos", RequestNamespace:="http://pos.example/sucursal", ResponseNamespace:="http://pos.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub CalculaPuntos(ByVal ID As Integer, ByRef PuntosOtorgados As Double, ByRef PuntosRedimidos As Double)
            ' The two ByRef values are sent to the server as inputs as well. With no return value,
            ' the out values start at index 0 of the results, not at index 1 as in the functions
            ' that return something.
            Dim results() As Object = Me.Invoke("CalculaPuntos", New Object() {ID, PuntosOtorgados, PuntosRedimidos})
            ' Overwrites the caller's variable with the first result; for a reply array {12.5,
            ' 3.0} this sets PuntosOtorgados to 12.5.
            PuntosOtorgados = CType(results(0),Double)
            ' The second result goes to PuntosRedimidos, 3.0 in the same example. If the first
            ' cast fails, the second assignment never runs and only PuntosOtorgados has been
            ' updated.
            PuntosRedimidos = CType(results(1),Double)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CalculaPuntosAsync(ByVal ID As Integer, ByVal PuntosOtorgados As Double, ByVal PuntosRedimidos As Double)
            ' The async form takes the point values ByVal, so the caller's variables are never
            ' updated; the recalculated values reach the caller only through
            ' CalculaPuntosCompletedEventArgs.
            Me.CalculaPuntosAsync(ID, PuntosOtorgados, PuntosRedimidos, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CalculaPuntosAsync(ByVal ID As Integer, ByVal PuntosOtorgados As Double, ByVal PuntosRedimidos As Double, ByVal userState As Object)
            ' Creates the CalculaPuntos callback once and keeps it in the field.
            If (Me.CalculaPuntosOperationCompleted Is Nothing) Then
                Me.CalculaPuntosOperationCompleted = AddressOf Me.OnCalculaPuntosOperationCompleted
            End If
            ' Sends the same three-element array as the synchronous call so the server sees
            ' identical input.
            Me.InvokeAsync("CalculaPuntos", New Object() {ID, PuntosOtorgados, PuntosRedimidos}, Me.CalculaPuntosOperationCompleted, userState)
        End Sub
        
        Private Sub OnCalculaPuntosOperationCompleted(ByVal arg As Object)
            If (Not (Me.CalculaPuntosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the two point values in the same order as the synchronous path,
                ' index 0 granted and index 1 redeemed.
                RaiseEvent CalculaPuntosCompleted(Me, New CalculaPuntosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/sucursal/RegistraLealtad", RequestNamespace:="http://pos.example/sucursal", ResponseNamespace:="http://pos.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub RegistraLealtad(ByVal Id As Integer, ByVal PuntosOtorgados As Double, ByVal PuntosRedimidos As Double, ByVal Saldo As Double)
            ' The service returns nothing, so the results array is discarded and errors surface
            ' only as exceptions.
            Me.Invoke("RegistraLealtad", New Object() {Id, PuntosOtorgados, PuntosRedimidos, Saldo})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RegistraLealtadAsync(ByVal Id As Integer, ByVal PuntosOtorgados As Double, ByVal PuntosRedimidos As Double, ByVal Saldo As Double)
            ' Forwards the four values with a Nothing user state.
            Me.RegistraLealtadAsync(Id, PuntosOtorgados, PuntosRedimidos, Saldo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RegistraLealtadAsync(ByVal Id As Integer, ByVal PuntosOtorgados As Double, ByVal PuntosRedimidos As Double, ByVal Saldo As Double, ByVal userState As Object)
            ' The delegate for RegistraLealtad is built on first use and reused afterwards.
            If (Me.RegistraLealtadOperationCompleted Is Nothing) Then
                Me.RegistraLealtadOperationCompleted = AddressOf Me.OnRegistraLealtadOperationCompleted
            End If
            ' The argument order Id, granted, redeemed, balance must match the parameter order of
            ' the synchronous RegistraLealtad, which defines the request layout.
            Me.InvokeAsync("RegistraLealtad", New Object() {Id, PuntosOtorgados, PuntosRedimidos, Saldo}, Me.RegistraLealtadOperationCompleted, userState)
        End Sub
        
        Private Sub OnRegistraLealtadOperationCompleted(ByVal arg As Object)
            If (Not (Me.RegistraLealtadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Like AutorizaFlete, a void operation reports only Error, Cancelled and
                ' UserState.
                RaiseEvent RegistraLealtadCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/sucursal/VentasGetResumen", RequestNamespace:="http://pos.example/sucursal", ResponseNamespace:="http://pos.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VentasGetResumen(ByVal fecha As Date, ByVal sucursal As Integer) As System.Data.DataSet
            ' The date is serialized as an XML date-time value, so what the server receives
            ' depends on the Date value's time part and kind, not only its calendar day.
            Dim results() As Object = Me.Invoke("VentasGetResumen", New Object() {fecha, sucursal})
            ' The summary comes back as a DataSet at index 0, or Nothing if the server sends none.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VentasGetResumenAsync(ByVal fecha As Date, ByVal sucursal As Integer)
            ' Passes Nothing as user state.
            Me.VentasGetResumenAsync(fecha, sucursal, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VentasGetResumenAsync(ByVal fecha As Date, ByVal sucursal As Integer, ByVal userState As Object)
            ' One-time creation of the VentasGetResumen completion delegate.
            If (Me.VentasGetResumenOperationCompleted Is Nothing) Then
                Me.VentasGetResumenOperationCompleted = AddressOf Me.OnVentasGetResumenOperationCompleted
            End If
            ' The async request carries the same date and branch pair as the synchronous one.
            Me.InvokeAsync("VentasGetResumen", New Object() {fecha, sucursal}, Me.VentasGetResumenOperationCompleted, userState)
        End Sub
        
        Private Sub OnVentasGetResumenOperationCompleted(ByVal arg As Object)
            ' The event is raised only when a handler is attached.
            If (Not (Me.VentasGetResumenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VentasGetResumenCompleted(Me, New VentasGetResumenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/sucursal/VentasGetChartDefaultDataSource", RequestNamespace:="http://pos.example/sucursal", ResponseNamespace:="http://pos.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VentasGetChartDefaultDataSource(ByVal fecha As Date, ByVal sucursal As Integer) As System.Data.DataSet
            ' Takes the same date and branch inputs as VentasGetResumen but calls a different web
            ' method, so the two return separate DataSets.
            Dim results() As Object = Me.Invoke("VentasGetChartDefaultDataSource", New Object() {fecha, sucursal})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VentasGetChartDefaultDataSourceAsync(ByVal fecha As Date, ByVal sucursal As Integer)
            ' Forwards with a Nothing user state.
            Me.VentasGetChartDefaultDataSourceAsync(fecha, sucursal, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VentasGetChartDefaultDataSourceAsync(ByVal fecha As Date, ByVal sucursal As Integer, ByVal userState As Object)
            ' The delegate is cached after the first call.
            If (Me.VentasGetChartDefaultDataSourceOperationCompleted Is Nothing) Then
                Me.VentasGetChartDefaultDataSourceOperationCompleted = AddressOf Me.OnVentasGetChartDefaultDataSourceOperationCompleted
            End If
            ' The reply is delivered through OnVentasGetChartDefaultDataSourceOperationCompleted.
            Me.InvokeAsync("VentasGetChartDefaultDataSource", New Object() {fecha, sucursal}, Me.VentasGetChartDefaultDataSourceOperationCompleted, userState)
        End Sub
        
        Private Sub OnVentasGetChartDefaultDataSourceOperationCompleted(ByVal arg As Object)
            ' If VentasGetChartDefaultDataSourceCompleted has no handler, the reply is dropped.
            If (Not (Me.VentasGetChartDefaultDataSourceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VentasGetChartDefaultDataSourceCompleted(Me, New VentasGetChartDefaultDataSourceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/sucursal/VentasCopiar", RequestNamespace:="http://pos.example/sucursal", ResponseNamespace:="http://pos.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VentasCopiar(ByVal ID As Integer, ByRef Mensaje As String, ByRef NewID As Integer) As Boolean
            ' Mensaje and NewID are sent as inputs and read back as outputs. The reply array is
            ' laid out as return value, then the ByRef values in declared order.
            Dim results() As Object = Me.Invoke("VentasCopiar", New Object() {ID, Mensaje, NewID})
            ' Index 1 is the message. The ByRef values are assigned before the Boolean is
            ' returned, so the caller sees Mensaje and NewID filled in even when the result is
            ' False; for a reply {True, "", 57} the new copy's key becomes 57.
            Mensaje = CType(results(1),String)
            ' A missing value converts to 0 under CType, so a zero NewID is what a caller sees
            ' when the server sends none.
            NewID = CType(results(2),Integer)
            ' If either ByRef cast above throws, this line is never reached, and Mensaje may
            ' already have been overwritten.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VentasCopiarAsync(ByVal ID As Integer, ByVal Mensaje As String, ByVal NewID As Integer)
            ' The async overload takes Mensaje and NewID ByVal; their returned values arrive only
            ' through VentasCopiarCompletedEventArgs.
            Me.VentasCopiarAsync(ID, Mensaje, NewID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VentasCopiarAsync(ByVal ID As Integer, ByVal Mensaje As String, ByVal NewID As Integer, ByVal userState As Object)
            ' Builds the VentasCopiar completion delegate on first use.
            If (Me.VentasCopiarOperationCompleted Is Nothing) Then
                Me.VentasCopiarOperationCompleted = AddressOf Me.OnVentasCopiarOperationCompleted
            End If
            ' Same three-element argument array as the synchronous VentasCopiar.
            Me.InvokeAsync("VentasCopiar", New Object() {ID, Mensaje, NewID}, Me.VentasCopiarOperationCompleted, userState)
        End Sub
        
        Private Sub OnVentasCopiarOperationCompleted(ByVal arg As Object)
            If (Not (Me.VentasCopiarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array keeps the synchronous layout: flag at 0, message at 1, new key
                ' at 2.
                RaiseEvent VentasCopiarCompleted(Me, New VentasCopiarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/sucursal/VentaCobroGetRecord", RequestNamespace:="http://pos.example/sucursal", ResponseNamespace:="http://pos.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VentaCobroGetRecord(ByVal PrimaryKey As Integer) As System.Data.DataSet
            ' Reads one payment record by its integer key as a DataSet.
            Dim results() As Object = Me.Invoke("VentaCobroGetRecord", New Object() {PrimaryKey})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VentaCobroGetRecordAsync(ByVal PrimaryKey As Integer)
            ' Forwards Nothing as user state.
            Me.VentaCobroGetRecordAsync(PrimaryKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VentaCobroGetRecordAsync(ByVal PrimaryKey As Integer, ByVal userState As Object)
            ' Lazy, reused callback for VentaCobroGetRecord.
            If (Me.VentaCobroGetRecordOperationCompleted Is Nothing) Then
                Me.VentaCobroGetRecordOperationCompleted = AddressOf Me.OnVentaCobroGetRecordOperationCompleted
            End If
            ' Sends the key as the only argument.
            Me.InvokeAsync("VentaCobroGetRecord", New Object() {PrimaryKey}, Me.VentaCobroGetRecordOperationCompleted, userState)
        End Sub
        
        Private Sub OnVentaCobroGetRecordOperationCompleted(ByVal arg As Object)
            ' Drops the result when no handler is attached.
            If (Not (Me.VentaCobroGetRecordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VentaCobroGetRecordCompleted(Me, New VentaCobroGetRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/sucursal/VentaCobroSaveRecord", RequestNamespace:="http://pos.example/sucursal", ResponseNamespace:="http://pos.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VentaCobroSaveRecord(ByRef PrimaryKey As String, ByRef ds As System.Data.DataSet) As Boolean
            ' Here the key is a String, unlike the Integer key that VentaCobroGetRecord takes, and
            ' both the key and the DataSet are sent to the server and then replaced from the
            ' reply.
            Dim results() As Object = Me.Invoke("VentaCobroSaveRecord", New Object() {PrimaryKey, ds})
            ' The server may return a different key, for example the one assigned to a newly saved
            ' record, and it overwrites the caller's string.
            PrimaryKey = CType(results(1),String)
            ' The caller's DataSet reference is replaced with the DataSet read from the response,
            ' so references the caller held to the old DataSet or its tables no longer follow the
            ' saved data.
            ds = CType(results(2),System.Data.DataSet)
            ' The Boolean success flag sits at index 0, ahead of the two ByRef values.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VentaCobroSaveRecordAsync(ByVal PrimaryKey As String, ByVal ds As System.Data.DataSet)
            ' Async overloads take both values ByVal, so the saved key and the updated DataSet
            ' come back only in VentaCobroSaveRecordCompletedEventArgs.
            Me.VentaCobroSaveRecordAsync(PrimaryKey, ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VentaCobroSaveRecordAsync(ByVal PrimaryKey As String, ByVal ds As System.Data.DataSet, ByVal userState As Object)
            ' Creates the save callback once per proxy.
            If (Me.VentaCobroSaveRecordOperationCompleted Is Nothing) Then
                Me.VentaCobroSaveRecordOperationCompleted = AddressOf Me.OnVentaCobroSaveRecordOperationCompleted
            End If
            ' The DataSet is serialized into the request body along with the key.
            Me.InvokeAsync("VentaCobroSaveRecord", New Object() {PrimaryKey, ds}, Me.VentaCobroSaveRecordOperationCompleted, userState)
        End Sub
        
        Private Sub OnVentaCobroSaveRecordOperationCompleted(ByVal arg As Object)
            If (Not (Me.VentaCobroSaveRecordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results keeps the flag, key and DataSet at indexes 0, 1 and 2.
                RaiseEvent VentaCobroSaveRecordCompleted(Me, New VentaCobroSaveRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/sucursal/VentaCobroValidate", RequestNamespace:="http://pos.example/sucursal", ResponseNamespace:="http://pos.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VentaCobroValidate(ByVal ID As Integer, ByRef Mensaje As String) As Boolean
            ' Mensaje is sent and read back; the Boolean at index 0 is the validation outcome and
            ' index 1 is the message text.
            Dim results() As Object = Me.Invoke("VentaCobroValidate", New Object() {ID, Mensaje})
            ' Assigned before returning, so a False result arrives together with whatever message
            ' the server sent.
            Mensaje = CType(results(1),String)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VentaCobroValidateAsync(ByVal ID As Integer, ByVal Mensaje As String)
            ' Forwards with a Nothing user state; the returned message reaches the caller only
            ' through the event args.
            Me.VentaCobroValidateAsync(ID, Mensaje, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VentaCobroValidateAsync(ByVal ID As Integer, ByVal Mensaje As String, ByVal userState As Object)
            ' One-time creation of the VentaCobroValidate callback.
            If (Me.VentaCobroValidateOperationCompleted Is Nothing) Then
                Me.VentaCobroValidateOperationCompleted = AddressOf Me.OnVentaCobroValidateOperationCompleted
            End If
            ' Same argument pair as the synchronous VentaCobroValidate.
            Me.InvokeAsync("VentaCobroValidate", New Object() {ID, Mensaje}, Me.VentaCobroValidateOperationCompleted, userState)
        End Sub
        
        Private Sub OnVentaCobroValidateOperationCompleted(ByVal arg As Object)
            If (Not (Me.VentaCobroValidateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed on with the flag at index 0 and the message at index 1.
                RaiseEvent VentaCobroValidateCompleted(Me, New VentaCobroValidateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/sucursal/BancomerCreateRecord", RequestNamespace:="http://pos.example/sucursal", ResponseNamespace:="http://pos.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BancomerCreateRecord(ByVal PrimaryKey As Long, ByVal Sucursal As Integer, ByVal Usuario As Long, ByVal TipoTransaccion As Long) As System.Data.DataSet
            ' Three of the four inputs are Long, so values larger than the Integer range pass
            ' through without narrowing; Sucursal stays Integer.
            Dim results() As Object = Me.Invoke("BancomerCreateRecord", New Object() {PrimaryKey, Sucursal, Usuario, TipoTransaccion})
            ' The created record comes back as a DataSet at index 0.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub BancomerCreateRecordAsync(ByVal PrimaryKey As Long, ByVal Sucursal As Integer, ByVal Usuario As Long, ByVal TipoTransaccion As Long)
            ' Forwards the four values with a Nothing user state.
            Me.BancomerCreateRecordAsync(PrimaryKey, Sucursal, Usuario, TipoTransaccion, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BancomerCreateRecordAsync(ByVal PrimaryKey As Long, ByVal Sucursal As Integer, ByVal Usuario As Long, ByVal TipoTransaccion As Long, ByVal userState As Object)
            ' Builds the completion delegate for this operation on first use.
            If (Me.BancomerCreateRecordOperationCompleted Is Nothing) Then
                Me.BancomerCreateRecordOperationCompleted = AddressOf Me.OnBancomerCreateRecordOperationCompleted
            End If
            ' The argument array matches the synchronous call's parameter order.
            Me.InvokeAsync("BancomerCreateRecord", New Object() {PrimaryKey, Sucursal, Usuario, TipoTransaccion}, Me.BancomerCreateRecordOperationCompleted, userState)
        End Sub
        
        Private Sub OnBancomerCreateRecordOperationCompleted(ByVal arg As Object)
            ' Raises BancomerCreateRecordCompleted only when a handler is attached.
            If (Not (Me.BancomerCreateRecordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BancomerCreateRecordCompleted(Me, New BancomerCreateRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/sucursal/BancomerSaveDataSet", RequestNamespace:="http://pos.example/sucursal", ResponseNamespace:="http://pos.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BancomerSaveDataSet(ByRef ds As System.Data.DataSet) As Integer
            ' The DataSet is both input and output; the Integer result is at index 0 and the
            ' returned DataSet at index 1.
            Dim results() As Object = Me.Invoke("BancomerSaveDataSet", New Object() {ds})
            ' Replaces the caller's reference with the DataSet from the reply, so changes the
            ' server made are visible only through the new object.
            ds = CType(results(1),System.Data.DataSet)
            ' The Integer result is returned last, after ds has already been reassigned.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub BancomerSaveDataSetAsync(ByVal ds As System.Data.DataSet)
            ' The async form takes ds ByVal, so the caller's DataSet is not replaced; the reply
            ' arrives only through BancomerSaveDataSetCompletedEventArgs.
            Me.BancomerSaveDataSetAsync(ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BancomerSaveDataSetAsync(ByVal ds As System.Data.DataSet, ByVal userState As Object)
            ' The delegate is cached for later save calls.
            If (Me.BancomerSaveDataSetOperationCompleted Is Nothing) Then
                Me.BancomerSaveDataSetOperationCompleted = AddressOf Me.OnBancomerSaveDataSetOperationCompleted
            End If
            ' The DataSet is the single argument of the request.
            Me.InvokeAsync("BancomerSaveDataSet", New Object() {ds}, Me.BancomerSaveDataSetOperationCompleted, userState)
        End Sub
        
        Private Sub OnBancomerSaveDataSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.BancomerSaveDataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results keeps the Integer result at index 0 and the DataSet at index 1 for the
                ' typed event args.
                RaiseEvent BancomerSaveDataSetCompleted(Me, New BancomerSaveDataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
