' Calls a remote SOAP loyalty service over HTTP on behalf of the point-of-sale client, exposing
' each remote operation as a blocking method plus a pair of asynchronous overloads. Each blocking
' method packs its arguments, in order, into an object array for the inherited Invoke and reads
' the reply array back: the return value is at index 0 and any ByRef outputs follow. The
' asynchronous overloads pass the same array to InvokeAsync with a callback that is created once
' and cached per operation. That callback turns the base class's completion data into a typed
' event. The service URL comes from application settings, and a flag decides whether default
' Windows credentials follow the URL when it moves off the local machine.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace policies
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="loyaltySoap", [Namespace]:="http://pos.example/lealtad")>  _
    Public Class loyalty
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these SendOrPostCallback fields caches the completion delegate for one
        ''' operation, so repeated async calls reuse one delegate instead of allocating a new one
        ''' each time; each stays Nothing until that operation's first async call.
        ''' </summary>
        Private HelloWorldOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSaldoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SelectLealtadOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AltaClienteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AplicacionPuntosValidacionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RenovacionTarjetaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EnviarEmailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRemoteClientOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ValidaDisponibleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RegistraTransaccionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private KardexLealtadOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has set UseDefaultCredentials through the shadowing property; while
        ''' it is False, the Url setter may switch default credentials off when the address leaves
        ''' the local machine.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
    ''' <summary>
    ''' The Url and UseDefaultCredentials assignments here go through this class's shadowing
    ''' properties, so their side effects run during construction.
    ''' </summary>
    Public Sub New()
        MyBase.New
        ' The Url setter checks the current base URL before replacing it;
        ' IsLocalFileSystemWebService returns False for a Nothing or empty base URL, so the
        ' credential reset cannot fire on this first assignment in that case.
        Me.Url = My.MySettings.Default.Garnevik_PuntoVenta_policies_loyalty
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            ' Assigning through the shadowing property also sets
            ' useDefaultCredentialsSetExplicitly to True, so the next line must run after it to
            ' mark these credentials as automatic rather than chosen by a caller.
            Me.UseDefaultCredentials = true
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            ' For a remote address the current credential setting counts as explicit, so later Url
            ' changes never turn default credentials off.
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' Shadows the base Url so that moving from a local-machine address to another host can drop
    ''' default credentials that were only turned on automatically for the local case.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' All three conditions must hold. For example, with localhost:8080 as the base URL,
            ' the flag still False from the constructor, and a new value on port 80 of another
            ' host, default credentials go off. If any caller had set UseDefaultCredentials, the
            ' flag is True and nothing changes.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' Writes through MyBase so the flag stays False; a later move back to a remote
                ' address leaves credentials off, and nothing here turns them on again.
                MyBase.UseDefaultCredentials = false
            End If
            MyBase.Url = value
        End Set
    End Property
    
    ''' <summary>
    ''' Shadows the base property only to record that the caller made an explicit choice, which the
    ''' Url setter then respects.
    ''' </summary>
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            MyBase.UseDefaultCredentials = value
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    ''' <summary>
    ''' Each event is raised on completion of the matching async call; handlers read results,
    ''' errors, cancellation and the caller's userState from the event arguments.
    ''' </summary>
    Public Event HelloWorldCompleted As HelloWorldCompletedEventHandler
    
    Public Event GetSaldoCompleted As GetSaldoCompletedEventHandler
    
    Public Event SelectLealtadCompleted As SelectLealtadCompletedEventHandler
    
    Public Event AltaClienteCompleted As AltaClienteCompletedEventHandler
    
    Public Event AplicacionPuntosValidacionCompleted As AplicacionPuntosValidacionCompletedEventHandler
    
    Public Event RenovacionTarjetaCompleted As RenovacionTarjetaCompletedEventHandler
    
    Public Event EnviarEmailCompleted As EnviarEmailCompletedEventHandler
    
    Public Event GetRemoteClientCompleted As GetRemoteClientCompletedEventHandler
    
    Public Event ValidaDisponibleCompleted As ValidaDisponibleCompletedEventHandler
    
    Public Event RegistraTransaccionCompleted As RegistraTransaccionCompletedEventHandler
    
    Public Event KardexLealtadCompleted As KardexLealtadCompletedEventHandler
    
    ''' <summary>
    ''' The attribute gives the SOAP action and namespaces, with literal, wrapped parameters: the
    ''' arguments travel inside one element named after the operation.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/lealtad/HelloWorld", RequestNamespace:="http://pos.example/lealtad", ResponseNamespace:="http://pos.example/lealtad", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function HelloWorld() As String
        ' Invoke finds this method's SOAP metadata by the name string, so the string must match
        ' the method's own name if the method is renamed; an empty array sends no parameters.
        Dim results() As Object = Me.Invoke("HelloWorld", New Object(-1) {})
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Passes Nothing as userState, so handlers of HelloWorldCompleted cannot tell calls made
    ''' through this overload apart by their state.
    ''' </summary>
    Public Overloads Sub HelloWorldAsync()
        Me.HelloWorldAsync(Nothing)
    End Sub
    
    Public Overloads Sub HelloWorldAsync(ByVal userState As Object)
        ' Creates the completion delegate on the first async call only and reuses it afterwards.
        If (Me.HelloWorldOperationCompleted Is Nothing) Then
            Me.HelloWorldOperationCompleted = AddressOf Me.OnHelloWorldOperationCompleted
        End If
        ' Returns at once; the reply, or any fault, reaches OnHelloWorldOperationCompleted and is
        ' not thrown here.
        Me.InvokeAsync("HelloWorld", New Object(-1) {}, Me.HelloWorldOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Receives the base class's completion data as Object and converts it into the typed event.
    ''' </summary>
    Private Sub OnHelloWorldOperationCompleted(ByVal arg As Object)
        ' HelloWorldCompletedEvent is the hidden backing field Visual Basic creates for the event;
        ' when no handler is attached it is Nothing and the result is dropped without building
        ' event arguments.
        If (Not (Me.HelloWorldCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The whole Results array is handed on, so the event arguments read the return value
            ' from index 0, as the blocking method does.
            RaiseEvent HelloWorldCompleted(Me, New HelloWorldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/lealtad/GetSaldo", RequestNamespace:="http://pos.example/lealtad", ResponseNamespace:="http://pos.example/lealtad", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetSaldo(ByVal Cliente As String, ByVal Sucursal As Long) As System.Data.DataSet
        ' The order of the array must match the parameter order of GetSaldo, because the values
        ' are matched to the SOAP parameters by position.
        Dim results() As Object = Me.Invoke("GetSaldo", New Object() {Cliente, Sucursal})
        ' The reply's first element is cast to DataSet; a reply whose first element is not a
        ' DataSet makes the cast throw InvalidCastException.
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    Public Overloads Sub GetSaldoAsync(ByVal Cliente As String, ByVal Sucursal As Long)
        Me.GetSaldoAsync(Cliente, Sucursal, Nothing)
    End Sub
    
    Public Overloads Sub GetSaldoAsync(ByVal Cliente As String, ByVal Sucursal As Long, ByVal userState As Object)
        If (Me.GetSaldoOperationCompleted Is Nothing) Then
            Me.GetSaldoOperationCompleted = AddressOf Me.OnGetSaldoOperationCompleted
        End If
        ' Cliente and Sucursal are placed in the same positions as in the blocking call so both
        ' paths send identical requests.
        Me.InvokeAsync("GetSaldo", New Object() {Cliente, Sucursal}, Me.GetSaldoOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetSaldoOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetSaldoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' A failed or cancelled call still raises the event; invokeArgs.Error and
            ' invokeArgs.Cancelled tell handlers to ignore the results.
            RaiseEvent GetSaldoCompleted(Me, New GetSaldoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/lealtad/SelectLealtad", RequestNamespace:="http://pos.example/lealtad", ResponseNamespace:="http://pos.example/lealtad", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function SelectLealtad(ByVal criteria As String) As System.Data.DataSet
        ' criteria is sent as a single string element, and whatever tables the service returns
        ' come back in the DataSet.
        Dim results() As Object = Me.Invoke("SelectLealtad", New Object() {criteria})
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    Public Overloads Sub SelectLealtadAsync(ByVal criteria As String)
        Me.SelectLealtadAsync(criteria, Nothing)
    End Sub
    
    Public Overloads Sub SelectLealtadAsync(ByVal criteria As String, ByVal userState As Object)
        If (Me.SelectLealtadOperationCompleted Is Nothing) Then
            Me.SelectLealtadOperationCompleted = AddressOf Me.OnSelectLealtadOperationCompleted
        End If
        ' The cached delegate routes the reply to OnSelectLealtadOperationCompleted on the context
        ' captured by the base class when the call began.
        Me.InvokeAsync("SelectLealtad", New Object() {criteria}, Me.SelectLealtadOperationCompleted, userState)
    End Sub
    
    Private Sub OnSelectLealtadOperationCompleted(ByVal arg As Object)
        If (Not (Me.SelectLealtadCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SelectLealtadCompleted(Me, New SelectLealtadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/lealtad/AltaCliente", RequestNamespace:="http://pos.example/lealtad", ResponseNamespace:="http://pos.example/lealtad", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function AltaCliente(ByVal ds As System.Data.DataSet, ByVal cliente As String, ByVal tarjeta As String, ByRef strMessage As String, ByVal Sucursal As Integer, ByRef Disponible As Integer) As Boolean
        ' strMessage and Disponible are ByRef, so their current values go out in the request and
        ' the reply returns them after the return value.
        Dim results() As Object = Me.Invoke("AltaCliente", New Object() {ds, cliente, tarjeta, strMessage, Sucursal, Disponible})
        ' Reply layout: index 0 is the Boolean result, 1 the message, 2 the Disponible count,
        ' matching the order of the ByRef parameters in the signature.
        strMessage = CType(results(1),String)
        Disponible = CType(results(2),Integer)
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' The async form takes strMessage and Disponible ByVal, because the caller's variables cannot
    ''' be updated later; the returned values are only available through the Results carried by
    ''' AltaClienteCompleted.
    ''' </summary>
    Public Overloads Sub AltaClienteAsync(ByVal ds As System.Data.DataSet, ByVal cliente As String, ByVal tarjeta As String, ByVal strMessage As String, ByVal Sucursal As Integer, ByVal Disponible As Integer)
        Me.AltaClienteAsync(ds, cliente, tarjeta, strMessage, Sucursal, Disponible, Nothing)
    End Sub
    
    Public Overloads Sub AltaClienteAsync(ByVal ds As System.Data.DataSet, ByVal cliente As String, ByVal tarjeta As String, ByVal strMessage As String, ByVal Sucursal As Integer, ByVal Disponible As Integer, ByVal userState As Object)
        If (Me.AltaClienteOperationCompleted Is Nothing) Then
            Me.AltaClienteOperationCompleted = AddressOf Me.OnAltaClienteOperationCompleted
        End If
        ' The ds DataSet is serialized into the request with the other five values, in signature
        ' order.
        Me.InvokeAsync("AltaCliente", New Object() {ds, cliente, tarjeta, strMessage, Sucursal, Disponible}, Me.AltaClienteOperationCompleted, userState)
    End Sub
    
    Private Sub OnAltaClienteOperationCompleted(ByVal arg As Object)
        If (Not (Me.AltaClienteCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent AltaClienteCompleted(Me, New AltaClienteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/lealtad/AplicacionPuntosValidacion", RequestNamespace:="http://pos.example/lealtad", ResponseNamespace:="http://pos.example/lealtad", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function AplicacionPuntosValidacion(ByVal clv_venta As Integer, ByVal clv_usuario As Integer, ByRef strMessage As String) As Boolean
        ' The array has three slots for the three parameters; strMessage is sent and then replaced
        ' from index 1 of the reply.
        Dim results() As Object = Me.Invoke("AplicacionPuntosValidacion", New Object() {clv_venta, clv_usuario, strMessage})
        strMessage = CType(results(1),String)
        ' The Boolean at index 0 is the operation's result; strMessage has already been
        ' overwritten by this point, even when the result is False.
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub AplicacionPuntosValidacionAsync(ByVal clv_venta As Integer, ByVal clv_usuario As Integer, ByVal strMessage As String)
        Me.AplicacionPuntosValidacionAsync(clv_venta, clv_usuario, strMessage, Nothing)
    End Sub
    
    Public Overloads Sub AplicacionPuntosValidacionAsync(ByVal clv_venta As Integer, ByVal clv_usuario As Integer, ByVal strMessage As String, ByVal userState As Object)
        If (Me.AplicacionPuntosValidacionOperationCompleted Is Nothing) Then
            Me.AplicacionPuntosValidacionOperationCompleted = AddressOf Me.OnAplicacionPuntosValidacionOperationCompleted
        End If
        ' The outgoing strMessage is whatever the caller passes; any reply message appears only in
        ' the event's Results.
        Me.InvokeAsync("AplicacionPuntosValidacion", New Object() {clv_venta, clv_usuario, strMessage}, Me.AplicacionPuntosValidacionOperationCompleted, userState)
    End Sub
    
    Private Sub OnAplicacionPuntosValidacionOperationCompleted(ByVal arg As Object)
        If (Not (Me.AplicacionPuntosValidacionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent AplicacionPuntosValidacionCompleted(Me, New AplicacionPuntosValidacionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/lealtad/RenovacionTarjeta", RequestNamespace:="http://pos.example/lealtad", ResponseNamespace:="http://pos.example/lealtad", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function RenovacionTarjeta(ByVal cliente As String, ByVal tarjeta As String, ByRef strMessage As String, ByVal Sucursal As Integer, ByRef Disponible As Integer) As Boolean
        ' Same in-and-out layout as AltaCliente without the DataSet: five values sent, reply holds
        ' the result, the message and the Disponible count in that order.
        Dim results() As Object = Me.Invoke("RenovacionTarjeta", New Object() {cliente, tarjeta, strMessage, Sucursal, Disponible})
        strMessage = CType(results(1),String)
        ' The Integer cast is applied to the reply value at index 2; a missing element would make
        ' the array indexing throw before the method returns.
        Disponible = CType(results(2),Integer)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub RenovacionTarjetaAsync(ByVal cliente As String, ByVal tarjeta As String, ByVal strMessage As String, ByVal Sucursal As Integer, ByVal Disponible As Integer)
        Me.RenovacionTarjetaAsync(cliente, tarjeta, strMessage, Sucursal, Disponible, Nothing)
    End Sub
    
    Public Overloads Sub RenovacionTarjetaAsync(ByVal cliente As String, ByVal tarjeta As String, ByVal strMessage As String, ByVal Sucursal As Integer, ByVal Disponible As Integer, ByVal userState As Object)
        If (Me.RenovacionTarjetaOperationCompleted Is Nothing) Then
            Me.RenovacionTarjetaOperationCompleted = AddressOf Me.OnRenovacionTarjetaOperationCompleted
        End If
        ' The async form sends the caller's strMessage and Disponible as plain inputs and cannot
        ' write the reply values back to the caller.
        Me.InvokeAsync("RenovacionTarjeta", New Object() {cliente, tarjeta, strMessage, Sucursal, Disponible}, Me.RenovacionTarjetaOperationCompleted, userState)
    End Sub
    
    Private Sub OnRenovacionTarjetaOperationCompleted(ByVal arg As Object)
        If (Not (Me.RenovacionTarjetaCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent RenovacionTarjetaCompleted(Me, New RenovacionTarjetaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' A Sub with no return value: Invoke still waits for the service's reply and throws on a SOAP
    ''' fault, but the reply array is discarded.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/lealtad/EnviarEmail", RequestNamespace:="http://pos.example/lealtad", ResponseNamespace:="http://pos.example/lealtad", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub EnviarEmail(ByVal cliente As String, ByVal tarjeta As String)
        ' The result of Invoke is ignored because the operation declares no outputs.
        Me.Invoke("EnviarEmail", New Object() {cliente, tarjeta})
    End Sub
    
    Public Overloads Sub EnviarEmailAsync(ByVal cliente As String, ByVal tarjeta As String)
        Me.EnviarEmailAsync(cliente, tarjeta, Nothing)
    End Sub
    
    Public Overloads Sub EnviarEmailAsync(ByVal cliente As String, ByVal tarjeta As String, ByVal userState As Object)
        If (Me.EnviarEmailOperationCompleted Is Nothing) Then
            Me.EnviarEmailOperationCompleted = AddressOf Me.OnEnviarEmailOperationCompleted
        End If
        ' Completion still goes through OnEnviarEmailOperationCompleted, so callers learn of a
        ' failure only through the event's Error property.
        Me.InvokeAsync("EnviarEmail", New Object() {cliente, tarjeta}, Me.EnviarEmailOperationCompleted, userState)
    End Sub
    
    Private Sub OnEnviarEmailOperationCompleted(ByVal arg As Object)
        If (Not (Me.EnviarEmailCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Uses the plain AsyncCompletedEventArgs, which carries no Results, because there is
            ' no return value to expose.
            RaiseEvent EnviarEmailCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/lealtad/GetRemoteClient", RequestNamespace:="http://pos.example/lealtad", ResponseNamespace:="http://pos.example/lealtad", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetRemoteClient(ByVal cliente As String) As System.Data.DataSet
        ' cliente is the only request value; the reply DataSet at index 0 is the method's result.
        Dim results() As Object = Me.Invoke("GetRemoteClient", New Object() {cliente})
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    Public Overloads Sub GetRemoteClientAsync(ByVal cliente As String)
        Me.GetRemoteClientAsync(cliente, Nothing)
    End Sub
    
    Public Overloads Sub GetRemoteClientAsync(ByVal cliente As String, ByVal userState As Object)
        If (Me.GetRemoteClientOperationCompleted Is Nothing) Then
            Me.GetRemoteClientOperationCompleted = AddressOf Me.OnGetRemoteClientOperationCompleted
        End If
        ' The userState given here comes back unchanged in GetRemoteClientCompleted, letting one
        ' handler match several concurrent lookups.
        Me.InvokeAsync("GetRemoteClient", New Object() {cliente}, Me.GetRemoteClientOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetRemoteClientOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetRemoteClientCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetRemoteClientCompleted(Me, New GetRemoteClientCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/lealtad/ValidaDisponible", RequestNamespace:="http://pos.example/lealtad", ResponseNamespace:="http://pos.example/lealtad", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ValidaDisponible(ByVal Sucursal As Integer, ByRef Disponible As Integer) As Integer
        ' Disponible is ByRef: the value passed in is sent, then replaced with the value at index
        ' 1 of the reply; the Integer at index 0 is the return value.
        Dim results() As Object = Me.Invoke("ValidaDisponible", New Object() {Sucursal, Disponible})
        Disponible = CType(results(1),Integer)
        Return CType(results(0),Integer)
    End Function
    
    ''' <summary>
    ''' Disponible is ByVal here, so the reply's updated value is reachable only through the
    ''' completed event's Results, at index 1.
    ''' </summary>
    Public Overloads Sub ValidaDisponibleAsync(ByVal Sucursal As Integer, ByVal Disponible As Integer)
        Me.ValidaDisponibleAsync(Sucursal, Disponible, Nothing)
    End Sub
    
    Public Overloads Sub ValidaDisponibleAsync(ByVal Sucursal As Integer, ByVal Disponible As Integer, ByVal userState As Object)
        If (Me.ValidaDisponibleOperationCompleted Is Nothing) Then
            Me.ValidaDisponibleOperationCompleted = AddressOf Me.OnValidaDisponibleOperationCompleted
        End If
        Me.InvokeAsync("ValidaDisponible", New Object() {Sucursal, Disponible}, Me.ValidaDisponibleOperationCompleted, userState)
    End Sub
    
    Private Sub OnValidaDisponibleOperationCompleted(ByVal arg As Object)
        If (Not (Me.ValidaDisponibleCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ValidaDisponibleCompleted(Me, New ValidaDisponibleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/lealtad/RegistraTransaccion", RequestNamespace:="http://pos.example/lealtad", ResponseNamespace:="http://pos.example/lealtad", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function RegistraTransaccion(ByVal BasedeDatosOriginal As String, ByVal Sucursal As Integer, ByVal Mov As String, ByVal MovID As String, ByVal ModuloID As Integer, ByVal Estatus As String, ByVal Cliente As String, ByVal Importe As Double, ByVal Puntos As Double, ByVal Tipo As String) As Boolean
        ' The ten values are positional and must keep the signature's order; swapping Importe and
        ' Puntos, both Double, would still serialize without error but send each amount under the
        ' other's name.
        Dim results() As Object = Me.Invoke("RegistraTransaccion", New Object() {BasedeDatosOriginal, Sucursal, Mov, MovID, ModuloID, Estatus, Cliente, Importe, Puntos, Tipo})
        ' Only the Boolean at index 0 is read, because this operation has no ByRef parameters.
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub RegistraTransaccionAsync(ByVal BasedeDatosOriginal As String, ByVal Sucursal As Integer, ByVal Mov As String, ByVal MovID As String, ByVal ModuloID As Integer, ByVal Estatus As String, ByVal Cliente As String, ByVal Importe As Double, ByVal Puntos As Double, ByVal Tipo As String)
        Me.RegistraTransaccionAsync(BasedeDatosOriginal, Sucursal, Mov, MovID, ModuloID, Estatus, Cliente, Importe, Puntos, Tipo, Nothing)
    End Sub
    
    Public Overloads Sub RegistraTransaccionAsync(ByVal BasedeDatosOriginal As String, ByVal Sucursal As Integer, ByVal Mov As String, ByVal MovID As String, ByVal ModuloID As Integer, ByVal Estatus As String, ByVal Cliente As String, ByVal Importe As Double, ByVal Puntos As Double, ByVal Tipo As String, ByVal userState As Object)
        If (Me.RegistraTransaccionOperationCompleted Is Nothing) Then
            Me.RegistraTransaccionOperationCompleted = AddressOf Me.OnRegistraTransaccionOperationCompleted
        End If
        ' The same ten-element array as the blocking call, so a change to the parameter list must
        ' be made in both places and in the shorter overload.
        Me.InvokeAsync("RegistraTransaccion", New Object() {BasedeDatosOriginal, Sucursal, Mov, MovID, ModuloID, Estatus, Cliente, Importe, Puntos, Tipo}, Me.RegistraTransaccionOperationCompleted, userState)
    End Sub
    
    Private Sub OnRegistraTransaccionOperationCompleted(ByVal arg As Object)
        If (Not (Me.RegistraTransaccionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent RegistraTransaccionCompleted(Me, New RegistraTransaccionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/lealtad/KardexLealtad", RequestNamespace:="http://pos.example/lealtad", ResponseNamespace:="http://pos.example/lealtad", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function KardexLealtad(ByVal PrimaryKey As String) As System.Data.DataSet
        ' PrimaryKey is sent as a single string, and the service's rows come back as a DataSet at
        ' index 0.
        Dim results() As Object = Me.Invoke("KardexLealtad", New Object() {PrimaryKey})
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    Public Overloads Sub KardexLealtadAsync(ByVal PrimaryKey As String)
        Me.KardexLealtadAsync(PrimaryKey, Nothing)
    End Sub
    
    Public Overloads Sub KardexLealtadAsync(ByVal PrimaryKey As String, ByVal userState As Object)
        If (Me.KardexLealtadOperationCompleted Is Nothing) Then
            Me.KardexLealtadOperationCompleted = AddressOf Me.OnKardexLealtadOperationCompleted
        End If
        ' Calls still pending when the form closes can be stopped through CancelAsync with the
        ' same userState.
        Me.InvokeAsync("KardexLealtad", New Object() {PrimaryKey}, Me.KardexLealtadOperationCompleted, userState)
    End Sub
    
    Private Sub OnKardexLealtadOperationCompleted(ByVal arg As Object)
        If (Not (Me.KardexLealtadCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent KardexLealtadCompleted(Me, New KardexLealtadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Forwards to the base class, which cancels a pending async call started with this userState;
    ''' its completed event then reports Cancelled.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub
    
    ''' <summary>
    ''' Treats an address as local when its host is localhost in any letter case and its port is
    ''' 1024 or higher: localhost on port 8080 counts as local, while localhost on port 80 does not.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        ' Is compares references here, so this test catches Nothing and the shared empty-string
        ' instance.
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        ' The Uri constructor throws UriFormatException for a relative or malformed address, so
        ' this method and the Url setter that calls it fail on such values.
        Dim wsUri As System.Uri = New System.Uri(url)
        ' Both conditions must hold; a high port on any other host name, including an IP address
        ' for the same machine, returns False.
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        Return false
    End Function
    End Class
    
End Namespace
