' Makes blocking and event-based SOAP calls to a remote service for customer, article,
' stock-level, user-group and user records, exchanged mostly as DataSets. Each blocking function
' calls Invoke with its arguments in parameter order and casts the returned object array: element
' 0 is the return value, and any ByRef parameters follow in order. Each Async overload creates its
' callback delegate the first time it runs, stores it on the instance, and passes it to
' InvokeAsync. When the reply arrives, the matching On...Completed handler wraps the
' InvokeCompletedEventArgs in an operation-specific args object and raises the ...Completed event.
' Callers must subscribe to that event before starting the call, or the result is lost.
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
        ''' Starts AsociadosGetRecord without blocking the caller; the record comes back only
        ''' through the AsociadosGetRecordCompleted event, and userState is passed through untouched
        ''' so several pending requests can be told apart.
        ''' </summary>
        Public Overloads Sub AsociadosGetRecordAsync(ByVal PrimaryKey As String, ByVal userState As Object)
            ' The delegate is created on the first async call and kept in the field, so every
            ' later AsociadosGetRecord request reuses the same callback object.
            If (Me.AsociadosGetRecordOperationCompleted Is Nothing) Then
                Me.AsociadosGetRecordOperationCompleted = AddressOf Me.OnAsociadosGetRecordOperationCompleted
            End If
            ' The operation name must match the SoapDocumentMethod name of the blocking
            ' counterpart, because the base class finds the serialization metadata by that name.
            ' PrimaryKey is the only value serialized.
            Me.InvokeAsync("AsociadosGetRecord", New Object() {PrimaryKey}, Me.AsociadosGetRecordOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback for InvokeAsync, run when the reply, a failure or a cancellation arrives; arg
        ''' is the InvokeCompletedEventArgs built by the base class.
        ''' </summary>
        Private Sub OnAsociadosGetRecordOperationCompleted(ByVal arg As Object)
            ' With no handler attached to AsociadosGetRecordCompleted, the reply, including any
            ' error, is discarded without notice.
            If (Not (Me.AsociadosGetRecordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are handed on exactly as the base class
                ' produced them, so a handler must check Error and Cancelled itself.
                RaiseEvent AsociadosGetRecordCompleted(Me, New AsociadosGetRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Document/literal wrapped binding: the request body is one element named after the
        ''' operation, with criteria and Sucursal as child elements in declaration order. The
        ''' calling thread blocks until the reply arrives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/ClientesSearch", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ClientesSearch(ByVal criteria As String, ByVal Sucursal As Integer) As System.Data.DataSet
            ' Invoke serializes the array by position, so its order must follow the parameter
            ' list; a SOAP fault returned by the server is raised here as an exception.
            Dim results() As Object = Me.Invoke("ClientesSearch", New Object() {criteria, Sucursal})
            ' Element 0 holds the return value; if the service sends none, the caller receives
            ' Nothing rather than an empty DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Overload without userState; it forwards Nothing, so the completion event reports Nothing
        ''' as UserState.
        ''' </summary>
        Public Overloads Sub ClientesSearchAsync(ByVal criteria As String, ByVal Sucursal As Integer)
            Me.ClientesSearchAsync(criteria, Sucursal, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking ClientesSearch; criteria and Sucursal are captured into the request now, so
        ''' changing the caller's values afterwards has no effect on this call.
        ''' </summary>
        Public Overloads Sub ClientesSearchAsync(ByVal criteria As String, ByVal Sucursal As Integer, ByVal userState As Object)
            ' The callback delegate is built once per proxy instance and reused for every later
            ' ClientesSearch request.
            If (Me.ClientesSearchOperationCompleted Is Nothing) Then
                Me.ClientesSearchOperationCompleted = AddressOf Me.OnClientesSearchOperationCompleted
            End If
            ' The argument array mirrors the blocking ClientesSearch exactly, so both forms put
            ' the same request on the wire.
            Me.InvokeAsync("ClientesSearch", New Object() {criteria, Sucursal}, Me.ClientesSearchOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the finished ClientesSearch call and converts the base-class args into the
        ''' operation's own event args.
        ''' </summary>
        Private Sub OnClientesSearchOperationCompleted(ByVal arg As Object)
            ' No subscriber means nothing is raised, and neither the search result nor any error
            ' is seen.
            If (Not (Me.ClientesSearchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array is passed on; the DataSet the handler needs sits at
                ' element 0, as in the blocking form.
                RaiseEvent ClientesSearchCompleted(Me, New ClientesSearchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cliente and Mensaje are both sent in the request and overwritten from the reply, so
        ''' whatever the caller leaves in them is transmitted too.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/ClientesExists", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ClientesExists(ByVal criteria As String, ByRef Cliente As String, ByRef Mensaje As String, ByVal sucursal As String) As String
            ' The ByRef Cliente and Mensaje go out in the request array in parameter order, with
            ' criteria first and sucursal last.
            Dim results() As Object = Me.Invoke("ClientesExists", New Object() {criteria, Cliente, Mensaje, sucursal})
            ' Out values follow the return value in the results array in parameter order: element
            ' 1 is Cliente and element 2 is Mensaje. Adding or reordering ByRef parameters would
            ' shift these indexes.
            Cliente = CType(results(1),String)
            Mensaje = CType(results(2),String)
            ' By the time this cast runs, the caller's Cliente and Mensaje have already been
            ' replaced with the server's values.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The async form takes Cliente and Mensaje by value, so the caller's variables are never
        ''' updated; the server's values must be read from the completion event's results.
        ''' </summary>
        Public Overloads Sub ClientesExistsAsync(ByVal criteria As String, ByVal Cliente As String, ByVal Mensaje As String, ByVal sucursal As String)
            Me.ClientesExistsAsync(criteria, Cliente, Mensaje, sucursal, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts ClientesExists in the background with an explicit userState that will come back
        ''' in ClientesExistsCompleted.
        ''' </summary>
        Public Overloads Sub ClientesExistsAsync(ByVal criteria As String, ByVal Cliente As String, ByVal Mensaje As String, ByVal sucursal As String, ByVal userState As Object)
            ' The delegate is created on first use and kept, so repeated existence checks share
            ' one callback.
            If (Me.ClientesExistsOperationCompleted Is Nothing) Then
                Me.ClientesExistsOperationCompleted = AddressOf Me.OnClientesExistsOperationCompleted
            End If
            ' Cliente and Mensaje still travel in the request, in the same positions the blocking
            ' form uses.
            Me.InvokeAsync("ClientesExists", New Object() {criteria, Cliente, Mensaje, sucursal}, Me.ClientesExistsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for ClientesExists; the InvokeCompletedEventArgs it receives carries
        ''' the return value and both out strings in Results.
        ''' </summary>
        Private Sub OnClientesExistsOperationCompleted(ByVal arg As Object)
            ' Without a handler, the existence answer and its message are dropped.
            If (Not (Me.ClientesExistsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results keeps the same layout as the blocking call (0 return, 1 Cliente, 2
                ' Mensaje), so handlers index it the same way.
                RaiseEvent ClientesExistsCompleted(Me, New ClientesExistsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a customer key together with a whole DataSet; the entire DataSet is serialized
        ''' into the request, so its size sets the message size.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/ClientesSaveLocalClient", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ClientesSaveLocalClient(ByVal cliente As String, ByVal dataset As System.Data.DataSet) As Boolean
            ' Both the customer key string and the DataSet are passed by position and serialized
            ' together into a single SOAP request body.
            Dim results() As Object = Me.Invoke("ClientesSaveLocalClient", New Object() {cliente, dataset})
            ' Converting a Nothing element with CType to Boolean gives False in Visual Basic, so
            ' an empty reply reads as False instead of throwing.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState; the DataSet reference is captured for serialization
        ''' when the call starts.
        ''' </summary>
        Public Overloads Sub ClientesSaveLocalClientAsync(ByVal cliente As String, ByVal dataset As System.Data.DataSet)
            Me.ClientesSaveLocalClientAsync(cliente, dataset, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking save; the success flag arrives only through
        ''' ClientesSaveLocalClientCompleted.
        ''' </summary>
        Public Overloads Sub ClientesSaveLocalClientAsync(ByVal cliente As String, ByVal dataset As System.Data.DataSet, ByVal userState As Object)
            ' Lazy one-time creation of the completion delegate for this operation.
            If (Me.ClientesSaveLocalClientOperationCompleted Is Nothing) Then
                Me.ClientesSaveLocalClientOperationCompleted = AddressOf Me.OnClientesSaveLocalClientOperationCompleted
            End If
            ' Same two-element argument array as the blocking save, so both forms produce an
            ' identical request.
            Me.InvokeAsync("ClientesSaveLocalClient", New Object() {cliente, dataset}, Me.ClientesSaveLocalClientOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles the finished save and converts the base-class args into ClientesSaveLocalClient
        ''' event args.
        ''' </summary>
        Private Sub OnClientesSaveLocalClientOperationCompleted(ByVal arg As Object)
            ' If nobody listens, the save outcome, success or error, goes unreported.
            If (Not (Me.ClientesSaveLocalClientCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Boolean flag is element 0 of Results, passed on unchanged.
                RaiseEvent ClientesSaveLocalClientCompleted(Me, New ClientesSaveLocalClientCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Fetches a DataSet filtered by a criteria string, a warehouse string and an integer
        ''' price-list number.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/ArticulosGetDataSet", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ArticulosGetDataSet(ByVal Criteria As String, ByVal Almacen As String, ByVal ListaPrecios As Integer) As System.Data.DataSet
            ' The parameter types set the XML types sent: ListaPrecios goes out as an integer and
            ' Almacen as a string, so changing a type here must match the service.
            Dim results() As Object = Me.Invoke("ArticulosGetDataSet", New Object() {Criteria, Almacen, ListaPrecios})
            ' Only element 0 is used because this operation has no ByRef parameters.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Overload that omits userState and forwards Nothing.
        ''' </summary>
        Public Overloads Sub ArticulosGetDataSetAsync(ByVal Criteria As String, ByVal Almacen As String, ByVal ListaPrecios As Integer)
            Me.ArticulosGetDataSetAsync(Criteria, Almacen, ListaPrecios, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background version; the three arguments are fixed into the request at call time.
        ''' </summary>
        Public Overloads Sub ArticulosGetDataSetAsync(ByVal Criteria As String, ByVal Almacen As String, ByVal ListaPrecios As Integer, ByVal userState As Object)
            ' Creates the ArticulosGetDataSet callback only if none is stored yet.
            If (Me.ArticulosGetDataSetOperationCompleted Is Nothing) Then
                Me.ArticulosGetDataSetOperationCompleted = AddressOf Me.OnArticulosGetDataSetOperationCompleted
            End If
            ' Argument order Criteria, Almacen, ListaPrecios matches the blocking call and the
            ' service's element order.
            Me.InvokeAsync("ArticulosGetDataSet", New Object() {Criteria, Almacen, ListaPrecios}, Me.ArticulosGetDataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for ArticulosGetDataSet.
        ''' </summary>
        Private Sub OnArticulosGetDataSetOperationCompleted(ByVal arg As Object)
            ' Skips all work when ArticulosGetDataSetCompleted has no subscribers.
            If (Not (Me.ArticulosGetDataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState flow through unchanged alongside the raw results.
                RaiseEvent ArticulosGetDataSetCompleted(Me, New ArticulosGetDataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Six positional inputs build a single record query; Total is a Double and is serialized
        ''' as an XML double.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/ArticulosGetRecord", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ArticulosGetRecord(ByVal PrimaryKey As String, ByVal Categoria As String, ByVal ListaPrecios As Integer, ByVal Sucursal As Integer, ByVal Almacen As String, ByVal Total As Double) As System.Data.DataSet
            ' The array must keep exactly the parameter order PrimaryKey, Categoria, ListaPrecios,
            ' Sucursal, Almacen, Total, because wrapped serialization maps by position.
            Dim results() As Object = Me.Invoke("ArticulosGetRecord", New Object() {PrimaryKey, Categoria, ListaPrecios, Sucursal, Almacen, Total})
            ' The reply's DataSet is element 0; a Nothing reply gives Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Overload that supplies Nothing for userState after the six query values.
        ''' </summary>
        Public Overloads Sub ArticulosGetRecordAsync(ByVal PrimaryKey As String, ByVal Categoria As String, ByVal ListaPrecios As Integer, ByVal Sucursal As Integer, ByVal Almacen As String, ByVal Total As Double)
            Me.ArticulosGetRecordAsync(PrimaryKey, Categoria, ListaPrecios, Sucursal, Almacen, Total, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking record query; with several outstanding calls, a distinct userState is how
        ''' the handler matches each reply to its request.
        ''' </summary>
        Public Overloads Sub ArticulosGetRecordAsync(ByVal PrimaryKey As String, ByVal Categoria As String, ByVal ListaPrecios As Integer, ByVal Sucursal As Integer, ByVal Almacen As String, ByVal Total As Double, ByVal userState As Object)
            ' One delegate per instance, created on the first ArticulosGetRecord async call.
            If (Me.ArticulosGetRecordOperationCompleted Is Nothing) Then
                Me.ArticulosGetRecordOperationCompleted = AddressOf Me.OnArticulosGetRecordOperationCompleted
            End If
            ' Same six values in the same order as the blocking ArticulosGetRecord.
            Me.InvokeAsync("ArticulosGetRecord", New Object() {PrimaryKey, Categoria, ListaPrecios, Sucursal, Almacen, Total}, Me.ArticulosGetRecordOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for the ArticulosGetRecord request.
        ''' </summary>
        Private Sub OnArticulosGetRecordOperationCompleted(ByVal arg As Object)
            ' No handler, no event: the record and any fault are dropped.
            If (Not (Me.ArticulosGetRecordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the reply's raw data into ArticulosGetRecordCompletedEventArgs.
                RaiseEvent ArticulosGetRecordCompleted(Me, New ArticulosGetRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Queries by article key, an integer branch number and an integer quantity, returning a
        ''' DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/ArticulosGetExistencias", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ArticulosGetExistencias(ByVal Articulo As String, ByVal Sucursal As Integer, ByVal Cantidad As Integer) As System.Data.DataSet
            ' Articulo, Sucursal and Cantidad are serialized in that order.
            Dim results() As Object = Me.Invoke("ArticulosGetExistencias", New Object() {Articulo, Sucursal, Cantidad})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub ArticulosGetExistenciasAsync(ByVal Articulo As String, ByVal Sucursal As Integer, ByVal Cantidad As Integer)
            Me.ArticulosGetExistenciasAsync(Articulo, Sucursal, Cantidad, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background version of ArticulosGetExistencias; the reply arrives in
        ''' ArticulosGetExistenciasCompleted.
        ''' </summary>
        Public Overloads Sub ArticulosGetExistenciasAsync(ByVal Articulo As String, ByVal Sucursal As Integer, ByVal Cantidad As Integer, ByVal userState As Object)
            ' Delegate cached after its first creation.
            If (Me.ArticulosGetExistenciasOperationCompleted Is Nothing) Then
                Me.ArticulosGetExistenciasOperationCompleted = AddressOf Me.OnArticulosGetExistenciasOperationCompleted
            End If
            ' Argument layout identical to the blocking call.
            Me.InvokeAsync("ArticulosGetExistencias", New Object() {Articulo, Sucursal, Cantidad}, Me.ArticulosGetExistenciasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for ArticulosGetExistencias.
        ''' </summary>
        Private Sub OnArticulosGetExistenciasOperationCompleted(ByVal arg As Object)
            ' Does nothing unless a handler is attached.
            If (Not (Me.ArticulosGetExistenciasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataSet stays inside Results at index 0 for the event args.
                RaiseEvent ArticulosGetExistenciasCompleted(Me, New ArticulosGetExistenciasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Queries by article key and warehouse string, returning a DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/ArticulosGetKardex", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ArticulosGetKardex(ByVal Articulo As String, ByVal Almacen As String) As System.Data.DataSet
            ' Two positional string arguments, Articulo then Almacen.
            Dim results() As Object = Me.Invoke("ArticulosGetKardex", New Object() {Articulo, Almacen})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Overload with Nothing as userState.
        ''' </summary>
        Public Overloads Sub ArticulosGetKardexAsync(ByVal Articulo As String, ByVal Almacen As String)
            Me.ArticulosGetKardexAsync(Articulo, Almacen, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking ArticulosGetKardex.
        ''' </summary>
        Public Overloads Sub ArticulosGetKardexAsync(ByVal Articulo As String, ByVal Almacen As String, ByVal userState As Object)
            ' Callback delegate built on first use and then reused.
            If (Me.ArticulosGetKardexOperationCompleted Is Nothing) Then
                Me.ArticulosGetKardexOperationCompleted = AddressOf Me.OnArticulosGetKardexOperationCompleted
            End If
            ' Same two-element array as the blocking form.
            Me.InvokeAsync("ArticulosGetKardex", New Object() {Articulo, Almacen}, Me.ArticulosGetKardexOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for ArticulosGetKardex.
        ''' </summary>
        Private Sub OnArticulosGetKardexOperationCompleted(ByVal arg As Object)
            ' Skipped when ArticulosGetKardexCompleted has no subscriber.
            If (Not (Me.ArticulosGetKardexCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the raw reply data and status to the operation's event args.
                RaiseEvent ArticulosGetKardexCompleted(Me, New ArticulosGetKardexCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Queries by article key and integer branch number, returning a DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/ArticulosGetTradeIn", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ArticulosGetTradeIn(ByVal Articulo As String, ByVal Sucursal As Integer) As System.Data.DataSet
            ' Articulo goes first and Sucursal second in the request body.
            Dim results() As Object = Me.Invoke("ArticulosGetTradeIn", New Object() {Articulo, Sucursal})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub ArticulosGetTradeInAsync(ByVal Articulo As String, ByVal Sucursal As Integer)
            Me.ArticulosGetTradeInAsync(Articulo, Sucursal, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background ArticulosGetTradeIn; the result is delivered via
        ''' ArticulosGetTradeInCompleted.
        ''' </summary>
        Public Overloads Sub ArticulosGetTradeInAsync(ByVal Articulo As String, ByVal Sucursal As Integer, ByVal userState As Object)
            ' One cached delegate serves all ArticulosGetTradeIn async calls on this instance.
            If (Me.ArticulosGetTradeInOperationCompleted Is Nothing) Then
                Me.ArticulosGetTradeInOperationCompleted = AddressOf Me.OnArticulosGetTradeInOperationCompleted
            End If
            ' The request matches the blocking call's arguments and order.
            Me.InvokeAsync("ArticulosGetTradeIn", New Object() {Articulo, Sucursal}, Me.ArticulosGetTradeInOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for ArticulosGetTradeIn.
        ''' </summary>
        Private Sub OnArticulosGetTradeInOperationCompleted(ByVal arg As Object)
            ' No listener means the reply is dropped.
            If (Not (Me.ArticulosGetTradeInCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through as received.
                RaiseEvent ArticulosGetTradeInCompleted(Me, New ArticulosGetTradeInCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Reads a DataSet filtered by criteria and warehouse; the read counterpart of
        ''' MaximosMinimosSaveDataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/MaximosMinimosGetDataSet", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MaximosMinimosGetDataSet(ByVal Criteria As String, ByVal Almacen As String) As System.Data.DataSet
            ' Criteria and Almacen are sent positionally as strings.
            Dim results() As Object = Me.Invoke("MaximosMinimosGetDataSet", New Object() {Criteria, Almacen})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Overload supplying Nothing for userState.
        ''' </summary>
        Public Overloads Sub MaximosMinimosGetDataSetAsync(ByVal Criteria As String, ByVal Almacen As String)
            Me.MaximosMinimosGetDataSetAsync(Criteria, Almacen, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking MaximosMinimosGetDataSet.
        ''' </summary>
        Public Overloads Sub MaximosMinimosGetDataSetAsync(ByVal Criteria As String, ByVal Almacen As String, ByVal userState As Object)
            ' Delegate created once, then reused.
            If (Me.MaximosMinimosGetDataSetOperationCompleted Is Nothing) Then
                Me.MaximosMinimosGetDataSetOperationCompleted = AddressOf Me.OnMaximosMinimosGetDataSetOperationCompleted
            End If
            ' Same arguments as the blocking read.
            Me.InvokeAsync("MaximosMinimosGetDataSet", New Object() {Criteria, Almacen}, Me.MaximosMinimosGetDataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for MaximosMinimosGetDataSet.
        ''' </summary>
        Private Sub OnMaximosMinimosGetDataSetOperationCompleted(ByVal arg As Object)
            ' Skips raising when no handler is attached.
            If (Not (Me.MaximosMinimosGetDataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw reply is wrapped into MaximosMinimosGetDataSetCompletedEventArgs.
                RaiseEvent MaximosMinimosGetDataSetCompleted(Me, New MaximosMinimosGetDataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ds is sent and then replaced by the service's returned DataSet. After the call the
        ''' caller holds a new object deserialized from the reply, and other references to the old
        ''' DataSet do not see the server's changes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/MaximosMinimosSaveDataSet", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MaximosMinimosSaveDataSet(ByRef ds As System.Data.DataSet) As Integer
            ' The whole DataSet is serialized as the only request element.
            Dim results() As Object = Me.Invoke("MaximosMinimosSaveDataSet", New Object() {ds})
            ' Element 1 is the ByRef ds coming back; it replaces the caller's reference before the
            ' Integer result is read.
            ds = CType(results(1),System.Data.DataSet)
            ' CType of a Nothing element to Integer gives 0, so a missing return value reads as
            ' zero.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' The async form takes ds by value, so the caller's reference is never swapped; the
        ''' returned DataSet must be taken from the completion event's results.
        ''' </summary>
        Public Overloads Sub MaximosMinimosSaveDataSetAsync(ByVal ds As System.Data.DataSet)
            Me.MaximosMinimosSaveDataSetAsync(ds, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background save of the DataSet passed in.
        ''' </summary>
        Public Overloads Sub MaximosMinimosSaveDataSetAsync(ByVal ds As System.Data.DataSet, ByVal userState As Object)
            ' The completion delegate is created lazily once.
            If (Me.MaximosMinimosSaveDataSetOperationCompleted Is Nothing) Then
                Me.MaximosMinimosSaveDataSetOperationCompleted = AddressOf Me.OnMaximosMinimosSaveDataSetOperationCompleted
            End If
            ' Only the DataSet is sent, as in the blocking form.
            Me.InvokeAsync("MaximosMinimosSaveDataSet", New Object() {ds}, Me.MaximosMinimosSaveDataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for MaximosMinimosSaveDataSet; its Results hold the Integer at 0 and
        ''' the DataSet at 1.
        ''' </summary>
        Private Sub OnMaximosMinimosSaveDataSetOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the save result and any error are discarded.
            If (Not (Me.MaximosMinimosSaveDataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array is handed on, keeping the same index layout as the
                ' blocking call.
                RaiseEvent MaximosMinimosSaveDataSetCompleted(Me, New MaximosMinimosSaveDataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Reads a DataSet filtered by a single filter string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/GruposUsuarioGetDataSet", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GruposUsuarioGetDataSet(ByVal FilterCriteria As String) As System.Data.DataSet
            ' FilterCriteria is serialized unchanged as the only request element.
            Dim results() As Object = Me.Invoke("GruposUsuarioGetDataSet", New Object() {FilterCriteria})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GruposUsuarioGetDataSetAsync(ByVal FilterCriteria As String)
            Me.GruposUsuarioGetDataSetAsync(FilterCriteria, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking GruposUsuarioGetDataSet.
        ''' </summary>
        Public Overloads Sub GruposUsuarioGetDataSetAsync(ByVal FilterCriteria As String, ByVal userState As Object)
            ' The delegate is stored after its first creation.
            If (Me.GruposUsuarioGetDataSetOperationCompleted Is Nothing) Then
                Me.GruposUsuarioGetDataSetOperationCompleted = AddressOf Me.OnGruposUsuarioGetDataSetOperationCompleted
            End If
            ' One-element argument array, matching the blocking call.
            Me.InvokeAsync("GruposUsuarioGetDataSet", New Object() {FilterCriteria}, Me.GruposUsuarioGetDataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for GruposUsuarioGetDataSet.
        ''' </summary>
        Private Sub OnGruposUsuarioGetDataSetOperationCompleted(ByVal arg As Object)
            ' Returns quietly when no handler is attached.
            If (Not (Me.GruposUsuarioGetDataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raw reply data flows into GruposUsuarioGetDataSetCompletedEventArgs.
                RaiseEvent GruposUsuarioGetDataSetCompleted(Me, New GruposUsuarioGetDataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Reads the DataSet for one key.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/GruposUsuarioGetRecord", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GruposUsuarioGetRecord(ByVal PrimaryKey As String) As System.Data.DataSet
            ' PrimaryKey is the sole request element.
            Dim results() As Object = Me.Invoke("GruposUsuarioGetRecord", New Object() {PrimaryKey})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Overload that forwards Nothing as userState.
        ''' </summary>
        Public Overloads Sub GruposUsuarioGetRecordAsync(ByVal PrimaryKey As String)
            Me.GruposUsuarioGetRecordAsync(PrimaryKey, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background GruposUsuarioGetRecord.
        ''' </summary>
        Public Overloads Sub GruposUsuarioGetRecordAsync(ByVal PrimaryKey As String, ByVal userState As Object)
            ' Delegate cached on the instance after first use.
            If (Me.GruposUsuarioGetRecordOperationCompleted Is Nothing) Then
                Me.GruposUsuarioGetRecordOperationCompleted = AddressOf Me.OnGruposUsuarioGetRecordOperationCompleted
            End If
            ' Same single argument as the blocking form.
            Me.InvokeAsync("GruposUsuarioGetRecord", New Object() {PrimaryKey}, Me.GruposUsuarioGetRecordOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for GruposUsuarioGetRecord.
        ''' </summary>
        Private Sub OnGruposUsuarioGetRecordOperationCompleted(ByVal arg As Object)
            ' No subscriber, no event.
            If (Not (Me.GruposUsuarioGetRecordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the reply data and status into the event args unchanged.
                RaiseEvent GruposUsuarioGetRecordCompleted(Me, New GruposUsuarioGetRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same round-trip pattern as MaximosMinimosSaveDataSet: ds is sent and then replaced by
        ''' the DataSet in the reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/GruposUsuarioSaveDataSet", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GruposUsuarioSaveDataSet(ByRef ds As System.Data.DataSet) As Integer
            ' The DataSet is the single request element.
            Dim results() As Object = Me.Invoke("GruposUsuarioSaveDataSet", New Object() {ds})
            ' Element 1 replaces the caller's ds before the Integer result at element 0 is read.
            ds = CType(results(1),System.Data.DataSet)
            ' A Nothing element converts to 0 through CType.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' By-value overload; the caller's ds reference is left unchanged.
        ''' </summary>
        Public Overloads Sub GruposUsuarioSaveDataSetAsync(ByVal ds As System.Data.DataSet)
            Me.GruposUsuarioSaveDataSetAsync(ds, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking GruposUsuarioSaveDataSet with a caller-chosen userState.
        ''' </summary>
        Public Overloads Sub GruposUsuarioSaveDataSetAsync(ByVal ds As System.Data.DataSet, ByVal userState As Object)
            ' One-time creation of the completion delegate.
            If (Me.GruposUsuarioSaveDataSetOperationCompleted Is Nothing) Then
                Me.GruposUsuarioSaveDataSetOperationCompleted = AddressOf Me.OnGruposUsuarioSaveDataSetOperationCompleted
            End If
            ' Same argument as the blocking save.
            Me.InvokeAsync("GruposUsuarioSaveDataSet", New Object() {ds}, Me.GruposUsuarioSaveDataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for GruposUsuarioSaveDataSet.
        ''' </summary>
        Private Sub OnGruposUsuarioSaveDataSetOperationCompleted(ByVal arg As Object)
            ' Drops the outcome when no handler listens.
            If (Not (Me.GruposUsuarioSaveDataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results keeps index 0 for the Integer and index 1 for the DataSet.
                RaiseEvent GruposUsuarioSaveDataSetCompleted(Me, New GruposUsuarioSaveDataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Both PrimaryKey and ds are ByRef: each is sent in the request and overwritten from the
        ''' reply, so the caller's key string may differ from the one it passed in.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/GruposUsuarioSaveRecord", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GruposUsuarioSaveRecord(ByRef PrimaryKey As String, ByRef ds As System.Data.DataSet) As Boolean
            ' PrimaryKey and ds go out in parameter order.
            Dim results() As Object = Me.Invoke("GruposUsuarioSaveRecord", New Object() {PrimaryKey, ds})
            ' Out values follow the Boolean return: element 1 is PrimaryKey and element 2 is ds.
            PrimaryKey = CType(results(1),String)
            ' The caller's DataSet reference is replaced by a new object deserialized from the
            ' reply.
            ds = CType(results(2),System.Data.DataSet)
            ' A Nothing element converts to False; both ByRef values are already assigned by this
            ' point.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' By-value overload: the caller's key and DataSet are not updated, and the returned values
        ''' are found in the completion event's Results at indexes 1 and 2.
        ''' </summary>
        Public Overloads Sub GruposUsuarioSaveRecordAsync(ByVal PrimaryKey As String, ByVal ds As System.Data.DataSet)
            Me.GruposUsuarioSaveRecordAsync(PrimaryKey, ds, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background GruposUsuarioSaveRecord.
        ''' </summary>
        Public Overloads Sub GruposUsuarioSaveRecordAsync(ByVal PrimaryKey As String, ByVal ds As System.Data.DataSet, ByVal userState As Object)
            ' The delegate is created once and kept.
            If (Me.GruposUsuarioSaveRecordOperationCompleted Is Nothing) Then
                Me.GruposUsuarioSaveRecordOperationCompleted = AddressOf Me.OnGruposUsuarioSaveRecordOperationCompleted
            End If
            ' Same two arguments in the same order as the blocking save.
            Me.InvokeAsync("GruposUsuarioSaveRecord", New Object() {PrimaryKey, ds}, Me.GruposUsuarioSaveRecordOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for GruposUsuarioSaveRecord.
        ''' </summary>
        Private Sub OnGruposUsuarioSaveRecordOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the returned key, DataSet and flag are lost.
            If (Not (Me.GruposUsuarioSaveRecordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed on with the same layout as the blocking call (0 Boolean, 1
                ' key, 2 DataSet).
                RaiseEvent GruposUsuarioSaveRecordCompleted(Me, New GruposUsuarioSaveRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Reads a DataSet filtered by a filter string, mirroring GruposUsuarioGetDataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/UsuariosGetDataSet", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UsuariosGetDataSet(ByVal FilterCriteria As String) As System.Data.DataSet
            ' FilterCriteria is the only serialized element.
            Dim results() As Object = Me.Invoke("UsuariosGetDataSet", New Object() {FilterCriteria})
            ' Element 0 is the DataSet; a Nothing reply gives Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Overload without userState.
        ''' </summary>
        Public Overloads Sub UsuariosGetDataSetAsync(ByVal FilterCriteria As String)
            ' Forwards to the two-argument form with Nothing, so the completion event reports
            ' Nothing as UserState.
            Me.UsuariosGetDataSetAsync(FilterCriteria, Nothing)
        End Sub
        
    End Class
    
End Namespace
