' Wraps remote SOAP calls over HTTP for cyclic inventory save, validate, cancel, process and
' report operations, and defines the argument classes passed to completion events. Each
' synchronous method sends its arguments as an object array to Invoke and reads the reply array by
' position: slot 0 is the return value, and later slots hold the ByRef values in declaration
' order. Each asynchronous pair leads into one overload. That overload creates its completion
' delegate on first use and starts InvokeAsync; the callback later raises the typed event. The
' event argument classes keep the raw reply array and check for an error or a cancellation before
' any value is read.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace proxy
    
    Partial Public Class pos
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Forwards with a Nothing user state. The completion event then cannot tell overlapping
        ''' calls apart by UserState, and CancelAsync can only target this call by passing Nothing.
        ''' </summary>
        Public Overloads Sub InventarioCiclicoSaveRecordAsync(ByVal PrimaryKey As String, ByVal ds As System.Data.DataSet)
            Me.InventarioCiclicoSaveRecordAsync(PrimaryKey, ds, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call and returns at once. The reply arrives later through
        ''' OnInventarioCiclicoSaveRecordOperationCompleted and the
        ''' InventarioCiclicoSaveRecordCompleted event, not as a return value. userState comes back
        ''' unchanged in the event arguments and is also the key CancelAsync uses to find this call.
        ''' </summary>
        Public Overloads Sub InventarioCiclicoSaveRecordAsync(ByVal PrimaryKey As String, ByVal ds As System.Data.DataSet, ByVal userState As Object)
            ' The callback delegate is built once and cached in the field, so every later call
            ' reuses it instead of allocating a new one. It must exist before InvokeAsync runs,
            ' because it is the only route from the finished call back to the event.
            If (Me.InventarioCiclicoSaveRecordOperationCompleted Is Nothing) Then
                Me.InventarioCiclicoSaveRecordOperationCompleted = AddressOf Me.OnInventarioCiclicoSaveRecordOperationCompleted
            End If
            ' The array order must match the service's parameter order, PrimaryKey then ds. The
            ' base class serializes the values positionally, so swapping them sends each value
            ' under the wrong element.
            Me.InvokeAsync("InventarioCiclicoSaveRecord", New Object() {PrimaryKey, ds}, Me.InventarioCiclicoSaveRecordOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the base class finishes the call. arg is the InvokeCompletedEventArgs it
        ''' built, holding the reply array, any error, the cancelled flag and the caller's
        ''' userState.
        ''' </summary>
        Private Sub OnInventarioCiclicoSaveRecordOperationCompleted(ByVal arg As Object)
            ' InventarioCiclicoSaveRecordCompletedEvent is the delegate field Visual Basic keeps
            ' behind the event. It is Nothing while no handler is attached, and in that case the
            ' reply is dropped without building event arguments.
            If (Not (Me.InventarioCiclicoSaveRecordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed whole and indexed only when a property is read. A failed or
                ' cancelled call therefore still raises the event, and only reading a result
                ' throws.
                RaiseEvent InventarioCiclicoSaveRecordCompleted(Me, New InventarioCiclicoSaveRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binds the call to its SOAP action with literal, wrapped messages: the parameters are
        ''' written as child elements of one request element named after the method, in the given
        ''' namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.example/sucursal/DetalleInventarioCiclicoSave", RequestNamespace:="http://pos.garnevik.example/sucursal", ResponseNamespace:="http://pos.garnevik.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DetalleInventarioCiclicoSave(ByRef ds As System.Data.DataSet) As Integer
            ' ds travels both ways. It is sent in the request and the server's version comes back
            ' in slot 1, while slot 0 holds the Integer return value.
            Dim results() As Object = Me.Invoke("DetalleInventarioCiclicoSave", New Object() {ds})
            ' Replaces the caller's variable with the DataSet from the reply. After the call, the
            ' caller's variable refers to what the service sent back, not to the DataSet that was
            ' passed in.
            ds = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' In the asynchronous form ds is ByVal. The DataSet the service returns is not written to
        ''' the caller's variable and has to be taken from the completion event.
        ''' </summary>
        Public Overloads Sub DetalleInventarioCiclicoSaveAsync(ByVal ds As System.Data.DataSet)
            Me.DetalleInventarioCiclicoSaveAsync(ds, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is returned in the completion event arguments, and it is the key CancelAsync
        ''' matches when cancelling this call.
        ''' </summary>
        Public Overloads Sub DetalleInventarioCiclicoSaveAsync(ByVal ds As System.Data.DataSet, ByVal userState As Object)
            ' Lazily creates the shared callback delegate, as in the other asynchronous overloads,
            ' so InvokeAsync always has a completion route.
            If (Me.DetalleInventarioCiclicoSaveOperationCompleted Is Nothing) Then
                Me.DetalleInventarioCiclicoSaveOperationCompleted = AddressOf Me.OnDetalleInventarioCiclicoSaveOperationCompleted
            End If
            ' Only ds is sent. The Integer result and the returned DataSet come back positionally
            ' in the reply array handed to the callback.
            Me.InvokeAsync("DetalleInventarioCiclicoSave", New Object() {ds}, Me.DetalleInventarioCiclicoSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion route for DetalleInventarioCiclicoSaveAsync. It casts arg and raises the
        ''' typed event only when a handler is attached.
        ''' </summary>
        Private Sub OnDetalleInventarioCiclicoSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.DetalleInventarioCiclicoSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DetalleInventarioCiclicoSaveCompleted(Me, New DetalleInventarioCiclicoSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.example/sucursal/InventarioCiclicoValidate", RequestNamespace:="http://pos.garnevik.example/sucursal", ResponseNamespace:="http://pos.garnevik.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InventarioCiclicoValidate(ByVal ID As Integer, ByRef Mensaje As String) As Boolean
            ' Mensaje is sent with the request and also returned. Slot 0 is the Boolean outcome,
            ' and slot 1 is the message the service sends back, which then replaces the caller's
            ' string.
            Dim results() As Object = Me.Invoke("InventarioCiclicoValidate", New Object() {ID, Mensaje})
            Mensaje = CType(results(1),String)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Mensaje is ByVal here. Its current value is still sent, but the text the service returns
        ''' reaches the caller only through the completion event.
        ''' </summary>
        Public Overloads Sub InventarioCiclicoValidateAsync(ByVal ID As Integer, ByVal Mensaje As String)
            Me.InventarioCiclicoValidateAsync(ID, Mensaje, Nothing)
        End Sub
        
        ''' <summary>
        ''' Passing a distinct userState for each call lets the handler tell overlapping validations
        ''' apart and lets CancelAsync target one of them.
        ''' </summary>
        Public Overloads Sub InventarioCiclicoValidateAsync(ByVal ID As Integer, ByVal Mensaje As String, ByVal userState As Object)
            If (Me.InventarioCiclicoValidateOperationCompleted Is Nothing) Then
                Me.InventarioCiclicoValidateOperationCompleted = AddressOf Me.OnInventarioCiclicoValidateOperationCompleted
            End If
            ' Sends ID and Mensaje in the same order as the synchronous call, so both forms
            ' produce the same request.
            Me.InvokeAsync("InventarioCiclicoValidate", New Object() {ID, Mensaje}, Me.InventarioCiclicoValidateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback for InventarioCiclicoValidateAsync. The reply array, error and cancelled flag
        ''' are forwarded unchanged into the typed event arguments.
        ''' </summary>
        Private Sub OnInventarioCiclicoValidateOperationCompleted(ByVal arg As Object)
            If (Not (Me.InventarioCiclicoValidateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InventarioCiclicoValidateCompleted(Me, New InventarioCiclicoValidateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.example/sucursal/InventarioCiclicoCancelar", RequestNamespace:="http://pos.garnevik.example/sucursal", ResponseNamespace:="http://pos.garnevik.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InventarioCiclicoCancelar(ByVal PrimaryKey As Integer, ByRef strMensaje As String) As Boolean
            ' Uses the same two-way pattern as InventarioCiclicoValidate. Slot 0 is the Boolean
            ' result, and slot 1 is the returned strMensaje, copied into the caller's variable.
            Dim results() As Object = Me.Invoke("InventarioCiclicoCancelar", New Object() {PrimaryKey, strMensaje})
            strMensaje = CType(results(1),String)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state. The returned message is available only from the
        ''' InventarioCiclicoCancelarCompleted event.
        ''' </summary>
        Public Overloads Sub InventarioCiclicoCancelarAsync(ByVal PrimaryKey As Integer, ByVal strMensaje As String)
            Me.InventarioCiclicoCancelarAsync(PrimaryKey, strMensaje, Nothing)
        End Sub
        
        ''' <summary>
        ''' The cached delegate is shared by every cancellation request made through this instance.
        ''' </summary>
        Public Overloads Sub InventarioCiclicoCancelarAsync(ByVal PrimaryKey As Integer, ByVal strMensaje As String, ByVal userState As Object)
            If (Me.InventarioCiclicoCancelarOperationCompleted Is Nothing) Then
                Me.InventarioCiclicoCancelarOperationCompleted = AddressOf Me.OnInventarioCiclicoCancelarOperationCompleted
            End If
            ' PrimaryKey is sent first and strMensaje second, matching the element order of the
            ' synchronous request.
            Me.InvokeAsync("InventarioCiclicoCancelar", New Object() {PrimaryKey, strMensaje}, Me.InventarioCiclicoCancelarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises InventarioCiclicoCancelarCompleted only when a handler is attached; otherwise the
        ''' reply is discarded.
        ''' </summary>
        Private Sub OnInventarioCiclicoCancelarOperationCompleted(ByVal arg As Object)
            If (Not (Me.InventarioCiclicoCancelarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InventarioCiclicoCancelarCompleted(Me, New InventarioCiclicoCancelarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.example/sucursal/InventarioCiclicoProcesar", RequestNamespace:="http://pos.garnevik.example/sucursal", ResponseNamespace:="http://pos.garnevik.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InventarioCiclicoProcesar(ByVal ID As Integer, ByRef strMensaje As String) As ProcessResult
            ' Slot 0 is cast at run time to ProcessResult, and slot 1 is the returned strMensaje
            ' written back to the caller's variable.
            Dim results() As Object = Me.Invoke("InventarioCiclicoProcesar", New Object() {ID, strMensaje})
            strMensaje = CType(results(1),String)
            Return CType(results(0),ProcessResult)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state. The ProcessResult and message reach the caller only
        ''' through the completion event.
        ''' </summary>
        Public Overloads Sub InventarioCiclicoProcesarAsync(ByVal ID As Integer, ByVal strMensaje As String)
            Me.InventarioCiclicoProcesarAsync(ID, strMensaje, Nothing)
        End Sub
        
        ''' <summary>
        ''' The callback delegate is created on the first call and reused for each later one.
        ''' </summary>
        Public Overloads Sub InventarioCiclicoProcesarAsync(ByVal ID As Integer, ByVal strMensaje As String, ByVal userState As Object)
            If (Me.InventarioCiclicoProcesarOperationCompleted Is Nothing) Then
                Me.InventarioCiclicoProcesarOperationCompleted = AddressOf Me.OnInventarioCiclicoProcesarOperationCompleted
            End If
            ' Sends ID and strMensaje in that order. The reply slots follow the same layout as the
            ' synchronous InventarioCiclicoProcesar.
            Me.InvokeAsync("InventarioCiclicoProcesar", New Object() {ID, strMensaje}, Me.InventarioCiclicoProcesarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback for InventarioCiclicoProcesarAsync. It wraps the reply in the typed event
        ''' arguments and raises the event if anyone listens.
        ''' </summary>
        Private Sub OnInventarioCiclicoProcesarOperationCompleted(ByVal arg As Object)
            If (Not (Me.InventarioCiclicoProcesarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InventarioCiclicoProcesarCompleted(Me, New InventarioCiclicoProcesarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.example/sucursal/InventarioCiclicoGetReporte", RequestNamespace:="http://pos.garnevik.example/sucursal", ResponseNamespace:="http://pos.garnevik.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InventarioCiclicoGetReporte(ByVal PrimaryKey As Integer) As System.Data.DataSet
            ' Only the key is sent and there are no ByRef parameters, so the reply has one
            ' meaningful slot, the report DataSet.
            Dim results() As Object = Me.Invoke("InventarioCiclicoGetReporte", New Object() {PrimaryKey})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state to the full overload.
        ''' </summary>
        Public Overloads Sub InventarioCiclicoGetReporteAsync(ByVal PrimaryKey As Integer)
            Me.InventarioCiclicoGetReporteAsync(PrimaryKey, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is returned in the event arguments so the handler can match the report to its
        ''' request.
        ''' </summary>
        Public Overloads Sub InventarioCiclicoGetReporteAsync(ByVal PrimaryKey As Integer, ByVal userState As Object)
            If (Me.InventarioCiclicoGetReporteOperationCompleted Is Nothing) Then
                Me.InventarioCiclicoGetReporteOperationCompleted = AddressOf Me.OnInventarioCiclicoGetReporteOperationCompleted
            End If
            ' The reply DataSet is delivered positionally in the results array given to the
            ' callback.
            Me.InvokeAsync("InventarioCiclicoGetReporte", New Object() {PrimaryKey}, Me.InventarioCiclicoGetReporteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises InventarioCiclicoGetReporteCompleted with the reply, error, cancelled flag and
        ''' userState when a handler is attached.
        ''' </summary>
        Private Sub OnInventarioCiclicoGetReporteOperationCompleted(ByVal arg As Object)
            If (Not (Me.InventarioCiclicoGetReporteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InventarioCiclicoGetReporteCompleted(Me, New InventarioCiclicoGetReporteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base method to expose it on this class. The base class cancels the pending
        ''' asynchronous call whose userState matches; that call's completion event then reports
        ''' Cancelled, and reading its results throws.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Reports whether url points at a service on this machine. It returns True only when the
        ''' host is localhost, compared without regard to case, and the port is 1024 or above.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Returns False for Nothing or empty input before the Uri constructor runs.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed url makes the Uri constructor throw UriFormatException,
            ' which this method does not catch.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Carries the outcome of an asynchronous HelloWorld call. The reply array is kept as received,
    ''' and Result reads slot 0 as a String.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class HelloWorldCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array in the order the service returns its values. The getters check for errors
        ''' before indexing, so a failed call never reaches this array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly creates these. The base constructor stores
        ''' exception, cancelled and userState for its Error, Cancelled and UserState properties.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws before any read: a TargetInvocationException wrapping Error when the call
                ' failed, or an InvalidOperationException when it was cancelled.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of ValidateLogin. The reply has two slots: the ValidateUserResult first and the
    ''' clv_usuario value second.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ValidateLoginCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ValidateUserResult
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 0 is the main return value of the call, cast to ValidateUserResult at run
                ' time.
                Return CType(Me.results(0),ValidateUserResult)
            End Get
        End Property
        
        ''' <summary>
        ''' Reads slot 1, the value the service returns alongside the result, cast to Long. Like
        ''' Result, it throws first if the call failed or was cancelled.
        ''' </summary>
        Public ReadOnly Property clv_usuario() As Long
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Long)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of UsuariosGetSecurity. The single reply slot is a DataSet exposed through Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UsuariosGetSecurityCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of PermisosGetDataset. The DataSet is exposed as ds rather than Result, but it is
    ''' still read from slot 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PermisosGetDatasetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading ds rethrows any call error, so handlers should check Error or Cancelled before
        ''' touching it.
        ''' </summary>
        Public ReadOnly Property ds() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of ReportesGetDataset. It has the same single-slot layout as
    ''' PermisosGetDatasetCompletedEventArgs, with the DataSet in slot 0 exposed as ds.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ReportesGetDatasetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property ds() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of ChangePassword. Result reads slot 0 as a ChangePasswordResult.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ChangePasswordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ChangePasswordResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ChangePasswordResult)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of UsuariosAutorizacion. Slot 0 is the Boolean answer and slot 1 the accompanying
    ''' message.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UsuariosAutorizacionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        ''' <summary>
        ''' Reads the message from slot 1. It is available only when the call succeeded, since the
        ''' error check runs first.
        ''' </summary>
        Public ReadOnly Property Mensaje() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of LoadCatalogos. The one reply slot holds a DataSet, returned by Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LoadCatalogosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of GetTipoSucursal. Result converts slot 0 to Integer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTipoSucursalCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of GetCodigoPostal. Result returns the DataSet in slot 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCodigoPostalCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of InventariosGetDataSet. Result returns the DataSet in slot 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class InventariosGetDataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of InventariosGetRecord. Result returns the DataSet in slot 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class InventariosGetRecordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of InventariosSaveDataSet. The reply has two slots: the Integer return value first,
    ''' then the DataSet the service sent back.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class InventariosSaveDataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
        
        ''' <summary>
        ''' Slot 1 holds the returned DataSet. This is how the asynchronous caller obtains what a
        ''' ByRef parameter would give the synchronous caller.
        ''' </summary>
        Public ReadOnly Property ds() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of InventariosSaveRecord. The reply has three slots, read by fixed index: the
    ''' Boolean result, then PrimaryKey, then the DataSet.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class InventariosSaveRecordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        ''' <summary>
        ''' Slot 1 is the PrimaryKey string as returned by the service. It may differ from the one
        ''' sent, since it comes from the reply.
        ''' </summary>
        Public ReadOnly Property PrimaryKey() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Slot 2 is the returned DataSet. If this index is changed without matching the reply
        ''' order, this property reads the wrong value.
        ''' </summary>
        Public ReadOnly Property ds() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of InventariosValidate. Slot 0 is the Boolean verdict and slot 1 the message text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class InventariosValidateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        Public ReadOnly Property Mensaje() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of InventariosProcesar. The reply has three slots: a ProcessResult, a message, and a
    ''' flag exposed as HasToPrint.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class InventariosProcesarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ProcessResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ProcessResult)
            End Get
        End Property
        
        ''' <summary>
        ''' Slot 1 is the message returned alongside the ProcessResult.
        ''' </summary>
        Public ReadOnly Property Mensaje() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Slot 2 is converted to Boolean. The error check runs first, so this value is never read
        ''' from a failed call.
        ''' </summary>
        Public ReadOnly Property HasToPrint() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of InventariosCancelar. Slot 0 is the Boolean outcome and slot 1 the message.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class InventariosCancelarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        Public ReadOnly Property Mensaje() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of InventariosGetFromOrigen. Result converts the single reply slot to Integer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class InventariosGetFromOrigenCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of InventariosGetReporte. Result returns the DataSet in slot 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class InventariosGetReporteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of InventariosGetKardex. Result returns the DataSet in slot 0, and like every getter
    ''' here it throws if the call failed or was cancelled.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class InventariosGetKardexCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of InventariosGetResumen. Result returns the DataSet in slot 0 after the same error
    ''' and cancellation check.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class InventariosGetResumenCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
End Namespace
