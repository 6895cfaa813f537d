' Client-side SOAP calls for inventory and sales operations on a remote point-of-sale service:
' each operation has a blocking function, a pair of async overloads and a private completion
' callback. The blocking function packs its arguments into an object array and hands it to the
' base class Invoke. It then unpacks the returned array, where slot 0 is the return value and the
' later slots hold only the ByRef parameters, in declaration order. The async overloads lazily
' cache one completion delegate per operation and pass the caller's userState to InvokeAsync. The
' callback wraps the InvokeCompletedEventArgs in an operation-specific args object and raises the
' matching event only when something has subscribed. Every call goes through this one instance, so
' whatever Url, credentials and timeout are set on it apply to all operations alike.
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
        ''' Completion callback for the InventariosValidate async call, handed to InvokeAsync
        ''' through its cached delegate field. It runs once per finished call, whether the call
        ''' succeeded, failed or was cancelled. The outcome arrives in invokeArgs rather than as a
        ''' thrown exception.
        ''' </summary>
        Private Sub OnInventariosValidateOperationCompleted(ByVal arg As Object)
            ' InventariosValidateCompletedEvent is the hidden delegate field that VB creates for
            ' the InventariosValidateCompleted event. It is Nothing while no handler is attached,
            ' and in that case the result is dropped without building any event args.
            If (Not (Me.InventariosValidateCompletedEvent) Is Nothing) Then
                ' The base class always passes an InvokeCompletedEventArgs here, so the cast only
                ' recovers the static type. The object's Results array has the same layout as the
                ' one the blocking call gets back from Invoke.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are forwarded unchanged, so a handler must check
                ' Error and Cancelled before it reads any result. UserState is what lets it tell
                ' apart overlapping calls on the same proxy.
                RaiseEvent InventariosValidateCompleted(Me, New InventariosValidateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Document/literal wrapped binding: the request is one element named after the operation,
        ''' and each parameter becomes a child element carrying the parameter's own name. Renaming a
        ''' parameter therefore changes the wire contract, not just this code. The first string is
        ''' sent as the SOAPAction header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/InventariosProcesar", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InventariosProcesar(ByVal ID As Integer, ByRef Mensaje As String, ByRef HasToPrint As Boolean) As ProcessResult
            ' Mensaje and HasToPrint are ByRef, so their current values go out with the request as
            ' well as coming back in the response.
            Dim results() As Object = Me.Invoke("InventariosProcesar", New Object() {ID, Mensaje, HasToPrint})
            ' Slots 1 and 2 line up with the ByRef parameters in order. If the service returns no
            ' value for HasToPrint, the VB conversion of Nothing to Boolean yields False.
            Mensaje = CType(results(1),String)
            HasToPrint = CType(results(2),Boolean)
            ' A SOAP fault makes Invoke throw before this point, so the ByRef assignments above
            ' only happen when a response was received.
            Return CType(results(0),ProcessResult)
        End Function
        
        ''' <summary>
        ''' Same as the overload below with a Nothing userState; the call returns at once and the
        ''' outcome comes through InventariosProcesarCompleted.
        ''' </summary>
        Public Overloads Sub InventariosProcesarAsync(ByVal ID As Integer, ByVal Mensaje As String, ByVal HasToPrint As Boolean)
            Me.InventariosProcesarAsync(ID, Mensaje, HasToPrint, Nothing)
        End Sub
        
        ''' <summary>
        ''' Mensaje and HasToPrint are ByVal here because an async call cannot write back into the
        ''' caller's variables. Their returned values sit in the Results array handed to
        ''' InventariosProcesarCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub InventariosProcesarAsync(ByVal ID As Integer, ByVal Mensaje As String, ByVal HasToPrint As Boolean, ByVal userState As Object)
            ' The delegate is created on the first async call and reused afterwards, so repeated
            ' calls do not allocate a new callback each time.
            If (Me.InventariosProcesarOperationCompleted Is Nothing) Then
                Me.InventariosProcesarOperationCompleted = AddressOf Me.OnInventariosProcesarOperationCompleted
            End If
            ' InvokeAsync starts the request and returns immediately. When the response, a fault
            ' or a cancellation arrives, it calls the cached delegate with userState attached.
            Me.InvokeAsync("InventariosProcesar", New Object() {ID, Mensaje, HasToPrint}, Me.InventariosProcesarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the raw completion into InventariosProcesarCompleted, skipping all work when no
        ''' handler is attached, in the same way as the other completion callbacks in this class.
        ''' </summary>
        Private Sub OnInventariosProcesarOperationCompleted(ByVal arg As Object)
            If (Not (Me.InventariosProcesarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InventariosProcesarCompleted(Me, New InventariosProcesarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same wrapped literal binding, so the parameter names ID, clv_usuario, Motivo, Mensaje
        ''' and Sucursal are the element names the service expects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/InventariosCancelar", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InventariosCancelar(ByVal ID As Integer, ByVal clv_usuario As Long, ByVal Motivo As String, ByRef Mensaje As String, ByVal Sucursal As Integer) As Boolean
            ' All five arguments are sent, but only Mensaje is ByRef. The response array is
            ' therefore {Boolean result, Mensaje}, even though Mensaje is the fourth argument.
            Dim results() As Object = Me.Invoke("InventariosCancelar", New Object() {ID, clv_usuario, Motivo, Mensaje, Sucursal})
            ' Index 1 is the first ByRef parameter, not the second argument. For example, a reply
            ' of {False, text} sets Mensaje to text, and the function returns False.
            Mensaje = CType(results(1),String)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Fire-and-forget form with no userState; handlers then cannot tell apart two overlapping
        ''' cancellations on this proxy.
        ''' </summary>
        Public Overloads Sub InventariosCancelarAsync(ByVal ID As Integer, ByVal clv_usuario As Long, ByVal Motivo As String, ByVal Mensaje As String, ByVal Sucursal As Integer)
            Me.InventariosCancelarAsync(ID, clv_usuario, Motivo, Mensaje, Sucursal, Nothing)
        End Sub
        
        ''' <summary>
        ''' Mensaje is passed by value here, so any message the service returns is only available
        ''' through the InventariosCancelarCompleted event args.
        ''' </summary>
        Public Overloads Sub InventariosCancelarAsync(ByVal ID As Integer, ByVal clv_usuario As Long, ByVal Motivo As String, ByVal Mensaje As String, ByVal Sucursal As Integer, ByVal userState As Object)
            If (Me.InventariosCancelarOperationCompleted Is Nothing) Then
                Me.InventariosCancelarOperationCompleted = AddressOf Me.OnInventariosCancelarOperationCompleted
            End If
            ' The argument order must match the blocking call exactly, because the array is
            ' serialized positionally against the operation's parameter list.
            Me.InvokeAsync("InventariosCancelar", New Object() {ID, clv_usuario, Motivo, Mensaje, Sucursal}, Me.InventariosCancelarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises InventariosCancelarCompleted with the result, error, cancellation flag and
        ''' userState of the finished request.
        ''' </summary>
        Private Sub OnInventariosCancelarOperationCompleted(ByVal arg As Object)
            If (Not (Me.InventariosCancelarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InventariosCancelarCompleted(Me, New InventariosCancelarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The service returns a single integer for an ID, and no ByRef parameters are involved.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/InventariosGetFromOrigen", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InventariosGetFromOrigen(ByVal ID As Integer) As Integer
            ' With no ByRef parameters, the results array holds only the return value.
            Dim results() As Object = Me.Invoke("InventariosGetFromOrigen", New Object() {ID})
            ' If the service returns no value, converting Nothing to Integer yields 0. A missing
            ' value is therefore indistinguishable from a real 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Delegates to the userState overload with Nothing.
        ''' </summary>
        Public Overloads Sub InventariosGetFromOrigenAsync(ByVal ID As Integer)
            Me.InventariosGetFromOrigenAsync(ID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the completion delegate on first use, then starts the request without blocking.
        ''' </summary>
        Public Overloads Sub InventariosGetFromOrigenAsync(ByVal ID As Integer, ByVal userState As Object)
            If (Me.InventariosGetFromOrigenOperationCompleted Is Nothing) Then
                Me.InventariosGetFromOrigenOperationCompleted = AddressOf Me.OnInventariosGetFromOrigenOperationCompleted
            End If
            Me.InvokeAsync("InventariosGetFromOrigen", New Object() {ID}, Me.InventariosGetFromOrigenOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises InventariosGetFromOrigenCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnInventariosGetFromOrigenOperationCompleted(ByVal arg As Object)
            If (Not (Me.InventariosGetFromOrigenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InventariosGetFromOrigenCompleted(Me, New InventariosGetFromOrigenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Report lookup by key, returned as a DataSet deserialized from the literal XML response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/InventariosGetReporte", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InventariosGetReporte(ByVal PrimaryKey As Integer) As System.Data.DataSet
            ' A single key goes out, and slot 0 comes back as a DataSet. A nil response gives
            ' Nothing rather than an empty DataSet, so callers must test for it.
            Dim results() As Object = Me.Invoke("InventariosGetReporte", New Object() {PrimaryKey})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Shortcut that passes no userState.
        ''' </summary>
        Public Overloads Sub InventariosGetReporteAsync(ByVal PrimaryKey As Integer)
            Me.InventariosGetReporteAsync(PrimaryKey, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate caching and non-blocking start as the other async pairs in this
        ''' class.
        ''' </summary>
        Public Overloads Sub InventariosGetReporteAsync(ByVal PrimaryKey As Integer, ByVal userState As Object)
            If (Me.InventariosGetReporteOperationCompleted Is Nothing) Then
                Me.InventariosGetReporteOperationCompleted = AddressOf Me.OnInventariosGetReporteOperationCompleted
            End If
            Me.InvokeAsync("InventariosGetReporte", New Object() {PrimaryKey}, Me.InventariosGetReporteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the completed report request to InventariosGetReporteCompleted subscribers.
        ''' </summary>
        Private Sub OnInventariosGetReporteOperationCompleted(ByVal arg As Object)
            If (Not (Me.InventariosGetReporteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InventariosGetReporteCompleted(Me, New InventariosGetReporteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Kardex lookup by key, using the same request and response shape as
        ''' InventariosGetReporte.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/InventariosGetKardex", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InventariosGetKardex(ByVal PrimaryKey As Integer) As System.Data.DataSet
            ' Slot 0 is the DataSet. Schema and rows come from the response XML, so the table
            ' layout is whatever the service sends.
            Dim results() As Object = Me.Invoke("InventariosGetKardex", New Object() {PrimaryKey})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub InventariosGetKardexAsync(ByVal PrimaryKey As Integer)
            Me.InventariosGetKardexAsync(PrimaryKey, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches OnInventariosGetKardexOperationCompleted as the callback on first use, then
        ''' starts the call.
        ''' </summary>
        Public Overloads Sub InventariosGetKardexAsync(ByVal PrimaryKey As Integer, ByVal userState As Object)
            If (Me.InventariosGetKardexOperationCompleted Is Nothing) Then
                Me.InventariosGetKardexOperationCompleted = AddressOf Me.OnInventariosGetKardexOperationCompleted
            End If
            Me.InvokeAsync("InventariosGetKardex", New Object() {PrimaryKey}, Me.InventariosGetKardexOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises InventariosGetKardexCompleted only if a handler exists.
        ''' </summary>
        Private Sub OnInventariosGetKardexOperationCompleted(ByVal arg As Object)
            If (Not (Me.InventariosGetKardexCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InventariosGetKardexCompleted(Me, New InventariosGetKardexCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a date and a branch number and returns a DataSet, with the date serialized by the
        ''' XML serializer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/InventariosGetResumen", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InventariosGetResumen(ByVal fecha As Date, ByVal sucursal As Integer) As System.Data.DataSet
            ' fecha goes out as a Date element, and any time-of-day part it holds is sent along
            ' with it.
            Dim results() As Object = Me.Invoke("InventariosGetResumen", New Object() {fecha, sucursal})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub InventariosGetResumenAsync(ByVal fecha As Date, ByVal sucursal As Integer)
            Me.InventariosGetResumenAsync(fecha, sucursal, Nothing)
        End Sub
        
        ''' <summary>
        ''' Both arguments are captured by value at call time, so changing the caller's variables
        ''' afterwards does not affect the request.
        ''' </summary>
        Public Overloads Sub InventariosGetResumenAsync(ByVal fecha As Date, ByVal sucursal As Integer, ByVal userState As Object)
            If (Me.InventariosGetResumenOperationCompleted Is Nothing) Then
                Me.InventariosGetResumenOperationCompleted = AddressOf Me.OnInventariosGetResumenOperationCompleted
            End If
            Me.InvokeAsync("InventariosGetResumen", New Object() {fecha, sucursal}, Me.InventariosGetResumenOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises InventariosGetResumenCompleted when subscribed.
        ''' </summary>
        Private Sub OnInventariosGetResumenOperationCompleted(ByVal arg As Object)
            If (Not (Me.InventariosGetResumenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InventariosGetResumenCompleted(Me, New InventariosGetResumenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameters as InventariosGetResumen but a different server operation; the two
        ''' cannot be swapped just because their signatures match.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/InventariosGetChartDefaultDataSource", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InventariosGetChartDefaultDataSource(ByVal fecha As Date, ByVal sucursal As Integer) As System.Data.DataSet
            ' Slot 0 is the returned DataSet; no other values come back.
            Dim results() As Object = Me.Invoke("InventariosGetChartDefaultDataSource", New Object() {fecha, sucursal})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub InventariosGetChartDefaultDataSourceAsync(ByVal fecha As Date, ByVal sucursal As Integer)
            Me.InventariosGetChartDefaultDataSourceAsync(fecha, sucursal, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the chart data request in the background after caching its completion delegate.
        ''' </summary>
        Public Overloads Sub InventariosGetChartDefaultDataSourceAsync(ByVal fecha As Date, ByVal sucursal As Integer, ByVal userState As Object)
            If (Me.InventariosGetChartDefaultDataSourceOperationCompleted Is Nothing) Then
                Me.InventariosGetChartDefaultDataSourceOperationCompleted = AddressOf Me.OnInventariosGetChartDefaultDataSourceOperationCompleted
            End If
            Me.InvokeAsync("InventariosGetChartDefaultDataSource", New Object() {fecha, sucursal}, Me.InventariosGetChartDefaultDataSourceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises InventariosGetChartDefaultDataSourceCompleted with the DataSet result wrapped in
        ''' its event args.
        ''' </summary>
        Private Sub OnInventariosGetChartDefaultDataSourceOperationCompleted(ByVal arg As Object)
            If (Not (Me.InventariosGetChartDefaultDataSourceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InventariosGetChartDefaultDataSourceCompleted(Me, New InventariosGetChartDefaultDataSourceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' sucursal is a String here, unlike the Integer used by the other operations in this
        ''' class. The wire type is therefore xs:string, and the value must be passed as text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/VentasGetDataSet", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VentasGetDataSet(ByVal sucursal As String, ByVal FilterCriteria As String) As System.Data.DataSet
            ' The FilterCriteria text is sent as it stands; nothing here checks or escapes it
            ' beyond normal XML encoding.
            Dim results() As Object = Me.Invoke("VentasGetDataSet", New Object() {sucursal, FilterCriteria})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub VentasGetDataSetAsync(ByVal sucursal As String, ByVal FilterCriteria As String)
            Me.VentasGetDataSetAsync(sucursal, FilterCriteria, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily caches the delegate, then starts the query without blocking the caller.
        ''' </summary>
        Public Overloads Sub VentasGetDataSetAsync(ByVal sucursal As String, ByVal FilterCriteria As String, ByVal userState As Object)
            If (Me.VentasGetDataSetOperationCompleted Is Nothing) Then
                Me.VentasGetDataSetOperationCompleted = AddressOf Me.OnVentasGetDataSetOperationCompleted
            End If
            Me.InvokeAsync("VentasGetDataSet", New Object() {sucursal, FilterCriteria}, Me.VentasGetDataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises VentasGetDataSetCompleted if anyone is listening.
        ''' </summary>
        Private Sub OnVentasGetDataSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.VentasGetDataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VentasGetDataSetCompleted(Me, New VentasGetDataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Fetches one sale by key, together with a price list number and a branch number, all as
        ''' Integers.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/VentasGetRecord", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VentasGetRecord(ByVal PrimaryKey As Integer, ByVal ListaPrecios As Integer, ByVal Sucursal As Integer) As System.Data.DataSet
            ' The argument order PrimaryKey, ListaPrecios, Sucursal must match the parameter
            ' order, because the array is matched by position.
            Dim results() As Object = Me.Invoke("VentasGetRecord", New Object() {PrimaryKey, ListaPrecios, Sucursal})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub VentasGetRecordAsync(ByVal PrimaryKey As Integer, ByVal ListaPrecios As Integer, ByVal Sucursal As Integer)
            Me.VentasGetRecordAsync(PrimaryKey, ListaPrecios, Sucursal, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking form; the DataSet arrives through VentasGetRecordCompleted.
        ''' </summary>
        Public Overloads Sub VentasGetRecordAsync(ByVal PrimaryKey As Integer, ByVal ListaPrecios As Integer, ByVal Sucursal As Integer, ByVal userState As Object)
            If (Me.VentasGetRecordOperationCompleted Is Nothing) Then
                Me.VentasGetRecordOperationCompleted = AddressOf Me.OnVentasGetRecordOperationCompleted
            End If
            Me.InvokeAsync("VentasGetRecord", New Object() {PrimaryKey, ListaPrecios, Sucursal}, Me.VentasGetRecordOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the finished VentasGetRecord request and raises VentasGetRecordCompleted.
        ''' </summary>
        Private Sub OnVentasGetRecordOperationCompleted(ByVal arg As Object)
            If (Not (Me.VentasGetRecordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VentasGetRecordCompleted(Me, New VentasGetRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ds is ByRef: the caller's DataSet is serialized out, and the caller's variable is then
        ''' replaced by the DataSet the service sends back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/VentasSaveDataSet", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VentasSaveDataSet(ByRef ds As System.Data.DataSet) As Integer
            Dim results() As Object = Me.Invoke("VentasSaveDataSet", New Object() {ds})
            ' After this line the caller's variable points to the deserialized reply, not the
            ' object that was passed in. Other references to the original DataSet do not see any
            ' changes made by the server.
            ds = CType(results(1),System.Data.DataSet)
            ' The Integer result sits in slot 0. If the service returns no value, the conversion
            ' yields 0.
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub VentasSaveDataSetAsync(ByVal ds As System.Data.DataSet)
            Me.VentasSaveDataSetAsync(ds, Nothing)
        End Sub
        
        ''' <summary>
        ''' Here ds is ByVal, so the server's updated DataSet only reaches the caller through
        ''' VentasSaveDataSetCompleted.
        ''' </summary>
        Public Overloads Sub VentasSaveDataSetAsync(ByVal ds As System.Data.DataSet, ByVal userState As Object)
            If (Me.VentasSaveDataSetOperationCompleted Is Nothing) Then
                Me.VentasSaveDataSetOperationCompleted = AddressOf Me.OnVentasSaveDataSetOperationCompleted
            End If
            Me.InvokeAsync("VentasSaveDataSet", New Object() {ds}, Me.VentasSaveDataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises VentasSaveDataSetCompleted only when subscribed.
        ''' </summary>
        Private Sub OnVentasSaveDataSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.VentasSaveDataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VentasSaveDataSetCompleted(Me, New VentasSaveDataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Both PrimaryKey and ds are ByRef. The service can hand back a key, for example one it
        ''' assigned to a new record, along with the saved data.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/VentasSaveRecord", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VentasSaveRecord(ByRef PrimaryKey As String, ByRef ds As System.Data.DataSet) As Boolean
            ' The response array is {Boolean, PrimaryKey, ds}, in the order the ByRef parameters
            ' are declared.
            Dim results() As Object = Me.Invoke("VentasSaveRecord", New Object() {PrimaryKey, ds})
            ' PrimaryKey is overwritten even when the result is False, since it is taken from the
            ' reply whatever the Boolean says.
            PrimaryKey = CType(results(1),String)
            ' ds is replaced with the returned DataSet, so the caller's reference changes in the
            ' same way as in VentasSaveDataSet.
            ds = CType(results(2),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub VentasSaveRecordAsync(ByVal PrimaryKey As String, ByVal ds As System.Data.DataSet)
            Me.VentasSaveRecordAsync(PrimaryKey, ds, Nothing)
        End Sub
        
        ''' <summary>
        ''' ByVal copies of the key and DataSet are sent. The returned key and data only appear in
        ''' the VentasSaveRecordCompleted args.
        ''' </summary>
        Public Overloads Sub VentasSaveRecordAsync(ByVal PrimaryKey As String, ByVal ds As System.Data.DataSet, ByVal userState As Object)
            If (Me.VentasSaveRecordOperationCompleted Is Nothing) Then
                Me.VentasSaveRecordOperationCompleted = AddressOf Me.OnVentasSaveRecordOperationCompleted
            End If
            Me.InvokeAsync("VentasSaveRecord", New Object() {PrimaryKey, ds}, Me.VentasSaveRecordOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises VentasSaveRecordCompleted if a handler is attached.
        ''' </summary>
        Private Sub OnVentasSaveRecordOperationCompleted(ByVal arg As Object)
            If (Not (Me.VentasSaveRecordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VentasSaveRecordCompleted(Me, New VentasSaveRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Mensaje is ByRef, so the service can return a message with the Boolean result.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/VentasValidate", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VentasValidate(ByVal ID As Integer, ByRef Mensaje As String) As Boolean
            Dim results() As Object = Me.Invoke("VentasValidate", New Object() {ID, Mensaje})
            ' Slot 1 is Mensaje, the only ByRef parameter. The Boolean in slot 0 is the validation
            ' outcome.
            Mensaje = CType(results(1),String)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub VentasValidateAsync(ByVal ID As Integer, ByVal Mensaje As String)
            Me.VentasValidateAsync(ID, Mensaje, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts validation in the background after caching the completion delegate.
        ''' </summary>
        Public Overloads Sub VentasValidateAsync(ByVal ID As Integer, ByVal Mensaje As String, ByVal userState As Object)
            If (Me.VentasValidateOperationCompleted Is Nothing) Then
                Me.VentasValidateOperationCompleted = AddressOf Me.OnVentasValidateOperationCompleted
            End If
            Me.InvokeAsync("VentasValidate", New Object() {ID, Mensaje}, Me.VentasValidateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises VentasValidateCompleted only when someone has subscribed.
        ''' </summary>
        Private Sub OnVentasValidateOperationCompleted(ByVal arg As Object)
            If (Not (Me.VentasValidateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VentasValidateCompleted(Me, New VentasValidateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Mensaje, HasToPrint and OtorgaPuntos are ByRef, while ID and GeneraMov are sent only.
        ''' Changing any of these to ByVal or ByRef shifts the result indexes used below.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/VentasProcesar", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VentasProcesar(ByVal ID As Integer, ByRef Mensaje As String, ByRef HasToPrint As Boolean, ByRef OtorgaPuntos As Boolean, ByVal GeneraMov As String) As ProcessResult
            ' Five values go out, but only the three ByRef ones return, so the reply is
            ' {ProcessResult, Mensaje, HasToPrint, OtorgaPuntos}.
            Dim results() As Object = Me.Invoke("VentasProcesar", New Object() {ID, Mensaje, HasToPrint, OtorgaPuntos, GeneraMov})
            Mensaje = CType(results(1),String)
            ' Index 2 is HasToPrint, the second ByRef parameter, even though it is the third
            ' argument.
            HasToPrint = CType(results(2),Boolean)
            ' Index 3 is OtorgaPuntos. GeneraMov is ByVal and has no slot, so there is no index 4.
            OtorgaPuntos = CType(results(3),Boolean)
            Return CType(results(0),ProcessResult)
        End Function
        
        Public Overloads Sub VentasProcesarAsync(ByVal ID As Integer, ByVal Mensaje As String, ByVal HasToPrint As Boolean, ByVal OtorgaPuntos As Boolean, ByVal GeneraMov As String)
            Me.VentasProcesarAsync(ID, Mensaje, HasToPrint, OtorgaPuntos, GeneraMov, Nothing)
        End Sub
        
        ''' <summary>
        ''' All three ByRef values become ByVal inputs here; their returned values come through
        ''' VentasProcesarCompleted.
        ''' </summary>
        Public Overloads Sub VentasProcesarAsync(ByVal ID As Integer, ByVal Mensaje As String, ByVal HasToPrint As Boolean, ByVal OtorgaPuntos As Boolean, ByVal GeneraMov As String, ByVal userState As Object)
            If (Me.VentasProcesarOperationCompleted Is Nothing) Then
                Me.VentasProcesarOperationCompleted = AddressOf Me.OnVentasProcesarOperationCompleted
            End If
            Me.InvokeAsync("VentasProcesar", New Object() {ID, Mensaje, HasToPrint, OtorgaPuntos, GeneraMov}, Me.VentasProcesarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises VentasProcesarCompleted with the full Results array, which holds the process
        ''' result and the three returned values.
        ''' </summary>
        Private Sub OnVentasProcesarOperationCompleted(ByVal arg As Object)
            If (Not (Me.VentasProcesarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VentasProcesarCompleted(Me, New VentasProcesarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as InventariosCancelar without the Sucursal argument.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/VentasCancelar", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VentasCancelar(ByVal ID As Integer, ByVal clv_usuario As Long, ByVal Motivo As String, ByRef Mensaje As String) As Boolean
            Dim results() As Object = Me.Invoke("VentasCancelar", New Object() {ID, clv_usuario, Motivo, Mensaje})
            ' Mensaje is the only ByRef parameter, so it sits at index 1 even though it is the
            ' fourth argument.
            Mensaje = CType(results(1),String)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub VentasCancelarAsync(ByVal ID As Integer, ByVal clv_usuario As Long, ByVal Motivo As String, ByVal Mensaje As String)
            Me.VentasCancelarAsync(ID, clv_usuario, Motivo, Mensaje, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the completion delegate, then starts the cancellation without blocking.
        ''' </summary>
        Public Overloads Sub VentasCancelarAsync(ByVal ID As Integer, ByVal clv_usuario As Long, ByVal Motivo As String, ByVal Mensaje As String, ByVal userState As Object)
            If (Me.VentasCancelarOperationCompleted Is Nothing) Then
                Me.VentasCancelarOperationCompleted = AddressOf Me.OnVentasCancelarOperationCompleted
            End If
            Me.InvokeAsync("VentasCancelar", New Object() {ID, clv_usuario, Motivo, Mensaje}, Me.VentasCancelarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises VentasCancelarCompleted when a handler is attached.
        ''' </summary>
        Private Sub OnVentasCancelarOperationCompleted(ByVal arg As Object)
            If (Not (Me.VentasCancelarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VentasCancelarCompleted(Me, New VentasCancelarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns one Integer for a sale ID, mirroring InventariosGetFromOrigen.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/VentasGetFromOrigen", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VentasGetFromOrigen(ByVal ID As Integer) As Integer
            Dim results() As Object = Me.Invoke("VentasGetFromOrigen", New Object() {ID})
            ' A missing return value converts to 0.
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub VentasGetFromOrigenAsync(ByVal ID As Integer)
            Me.VentasGetFromOrigenAsync(ID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the lookup asynchronously, using OnVentasGetFromOrigenOperationCompleted as its
        ''' cached callback.
        ''' </summary>
        Public Overloads Sub VentasGetFromOrigenAsync(ByVal ID As Integer, ByVal userState As Object)
            If (Me.VentasGetFromOrigenOperationCompleted Is Nothing) Then
                Me.VentasGetFromOrigenOperationCompleted = AddressOf Me.OnVentasGetFromOrigenOperationCompleted
            End If
            ' The result is delivered through that callback with userState attached, in the same
            ' way as every other async call in this class.
            Me.InvokeAsync("VentasGetFromOrigen", New Object() {ID}, Me.VentasGetFromOrigenOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
