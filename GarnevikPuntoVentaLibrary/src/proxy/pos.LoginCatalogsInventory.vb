Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace proxy
    
    Partial Public Class pos
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Event InventarioCiclicoGetReporteCompleted As InventarioCiclicoGetReporteCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.example/sucursal/HelloWorld", RequestNamespace:="http://pos.garnevik.example/sucursal", ResponseNamespace:="http://pos.garnevik.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HelloWorld() As String
            ' HelloWorld takes no arguments, so New Object(-1) {} builds an array whose upper
            ' bound is -1, which means it has zero elements; the argument array must still line up
            ' with the method's parameter list, here an empty one.
            Dim results() As Object = Me.Invoke("HelloWorld", New Object(-1) {})
            ' Element 0 of the array returned by Invoke holds the operation's return value; a SOAP
            ' fault from the service is thrown by Invoke as an exception, so this cast only runs
            ' on a normal response.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub HelloWorldAsync()
            ' Passing Nothing as userState makes the completion event's UserState Nothing, so
            ' callers that start several HelloWorld calls at once can't tell the completions apart
            ' through this overload and should use the one taking userState.
            Me.HelloWorldAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub HelloWorldAsync(ByVal userState As Object)
            ' The delegate is created once per proxy instance and reused on every later call;
            ' InvokeAsync reads the same field just below, so it has to be filled first or Nothing
            ' would be passed as the callback.
            If (Me.HelloWorldOperationCompleted Is Nothing) Then
                Me.HelloWorldOperationCompleted = AddressOf Me.OnHelloWorldOperationCompleted
            End If
            ' InvokeAsync returns at once; the result, any error and the cancellation flag arrive
            ' later through OnHelloWorldOperationCompleted, so failures show up in the event args
            ' rather than as an exception thrown here.
            Me.InvokeAsync("HelloWorld", New Object(-1) {}, Me.HelloWorldOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Takes the completion data as Object because the delegate field is a SendOrPostCallback,
        ''' whose single parameter is Object.
        ''' </summary>
        Private Sub OnHelloWorldOperationCompleted(ByVal arg As Object)
            ' HelloWorldCompletedEvent is the hidden backing field VB creates for the
            ' HelloWorldCompleted event; testing it skips building an args object when nobody is
            ' subscribed, since RaiseEvent would do nothing in that case anyway.
            If (Not (Me.HelloWorldCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs, which is why this
                ' cast from Object holds.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged; a handler
                ' should look at Error and Cancelled before reading the typed result, because
                ' Results may hold no value when the call failed or was cancelled.
                RaiseEvent HelloWorldCompleted(Me, New HelloWorldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.example/sucursal/ValidateLogin", RequestNamespace:="http://pos.garnevik.example/sucursal", ResponseNamespace:="http://pos.garnevik.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ValidateLogin(ByVal login As String, ByVal password As String, ByRef clv_usuario As Long) As ValidateUserResult
            ' clv_usuario is ByRef, so its current value goes out in the request and the response
            ' carries a value back; the order in this array must match the parameter order,
            ' because the wrapped style maps each element to a parameter.
            Dim results() As Object = Me.Invoke("ValidateLogin", New Object() {login, password, clv_usuario})
            ' With a return value at index 0, the ByRef values follow from index 1 in parameter
            ' order, so the returned clv_usuario sits at index 1; a caller that passes 0 ends up
            ' holding whatever number the response had at that position.
            clv_usuario = CType(results(1),Long)
            ' The typed result is read after the ByRef update, so by the time the caller sees the
            ' ValidateUserResult its clv_usuario variable already holds the returned value.
            Return CType(results(0),ValidateUserResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ValidateLoginAsync(ByVal login As String, ByVal password As String, ByVal clv_usuario As Long)
            ' The async form takes clv_usuario ByVal, so the caller's variable is never updated;
            ' the value the service sends back can only be read from the results carried by the
            ' ValidateLoginCompleted event.
            Me.ValidateLoginAsync(login, password, clv_usuario, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ValidateLoginAsync(ByVal login As String, ByVal password As String, ByVal clv_usuario As Long, ByVal userState As Object)
            If (Me.ValidateLoginOperationCompleted Is Nothing) Then
                Me.ValidateLoginOperationCompleted = AddressOf Me.OnValidateLoginOperationCompleted
            End If
            ' The three values are sent in the same order as in the blocking ValidateLogin, so
            ' both paths produce the same request for the same inputs.
            Me.InvokeAsync("ValidateLogin", New Object() {login, password, clv_usuario}, Me.ValidateLoginOperationCompleted, userState)
        End Sub
        
        Private Sub OnValidateLoginOperationCompleted(ByVal arg As Object)
            If (Not (Me.ValidateLoginCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The wrapped args object receives the full Results array, so both the login
                ' result and the returned user key from index 1 travel with it to the subscriber.
                RaiseEvent ValidateLoginCompleted(Me, New ValidateLoginCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.example/sucursal/UsuariosGetSecurity", RequestNamespace:="http://pos.garnevik.example/sucursal", ResponseNamespace:="http://pos.garnevik.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UsuariosGetSecurity(ByVal clv_usuario As Long) As System.Data.DataSet
            ' UsuariosGetSecurity sends only the user key and gets a whole DataSet back, built
            ' from the response by deserialization.
            Dim results() As Object = Me.Invoke("UsuariosGetSecurity", New Object() {clv_usuario})
            ' The cast gives the caller the deserialized DataSet; its tables and columns are
            ' whatever the response contained, because nothing here checks the schema.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UsuariosGetSecurityAsync(ByVal clv_usuario As Long)
            ' The userState-less overload forwards Nothing, so concurrent security lookups for
            ' different users can't be matched to their completions by UserState.
            Me.UsuariosGetSecurityAsync(clv_usuario, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UsuariosGetSecurityAsync(ByVal clv_usuario As Long, ByVal userState As Object)
            If (Me.UsuariosGetSecurityOperationCompleted Is Nothing) Then
                Me.UsuariosGetSecurityOperationCompleted = AddressOf Me.OnUsuariosGetSecurityOperationCompleted
            End If
            ' Only the user key is sent, matching the blocking call; the resulting DataSet reaches
            ' subscribers through UsuariosGetSecurityCompleted.
            Me.InvokeAsync("UsuariosGetSecurity", New Object() {clv_usuario}, Me.UsuariosGetSecurityOperationCompleted, userState)
        End Sub
        
        Private Sub OnUsuariosGetSecurityOperationCompleted(ByVal arg As Object)
            If (Not (Me.UsuariosGetSecurityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler runs only when the call has finished, so subscribers read the
                ' DataSet from the args and not from any return value of the Async method.
                RaiseEvent UsuariosGetSecurityCompleted(Me, New UsuariosGetSecurityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.example/sucursal/PermisosGetDataset", RequestNamespace:="http://pos.garnevik.example/sucursal", ResponseNamespace:="http://pos.garnevik.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub PermisosGetDataset(ByRef ds As System.Data.DataSet, ByVal clv_usuario As Long, ByVal clv_grupousuario As Long)
            ' ds is ByRef, so the caller's DataSet is serialized into the request as well as being
            ' replaced by the response; a large DataSet passed in adds to the request size even
            ' when only the returned one is used.
            Dim results() As Object = Me.Invoke("PermisosGetDataset", New Object() {ds, clv_usuario, clv_grupousuario})
            ' PermisosGetDataset is a Sub, so there is no return value at index 0, and its first
            ' ByRef parameter, ds, takes index 0; compare InventariosSaveDataSet, where the
            ' Integer return pushes ds to index 1.
            ds = CType(results(0),System.Data.DataSet)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PermisosGetDatasetAsync(ByVal ds As System.Data.DataSet, ByVal clv_usuario As Long, ByVal clv_grupousuario As Long)
            ' Here ds is ByVal, so the caller's variable keeps pointing at the DataSet it passed
            ' in; the permissions DataSet from the service is read from the completion event's
            ' results.
            Me.PermisosGetDatasetAsync(ds, clv_usuario, clv_grupousuario, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PermisosGetDatasetAsync(ByVal ds As System.Data.DataSet, ByVal clv_usuario As Long, ByVal clv_grupousuario As Long, ByVal userState As Object)
            If (Me.PermisosGetDatasetOperationCompleted Is Nothing) Then
                Me.PermisosGetDatasetOperationCompleted = AddressOf Me.OnPermisosGetDatasetOperationCompleted
            End If
            ' The same three values as the blocking call are sent, including the caller's DataSet,
            ' in parameter order.
            Me.InvokeAsync("PermisosGetDataset", New Object() {ds, clv_usuario, clv_grupousuario}, Me.PermisosGetDatasetOperationCompleted, userState)
        End Sub
        
        Private Sub OnPermisosGetDatasetOperationCompleted(ByVal arg As Object)
            If (Not (Me.PermisosGetDatasetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PermisosGetDatasetCompleted(Me, New PermisosGetDatasetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.example/sucursal/ReportesGetDataset", RequestNamespace:="http://pos.garnevik.example/sucursal", ResponseNamespace:="http://pos.garnevik.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ReportesGetDataset(ByRef ds As System.Data.DataSet, ByVal clv_usuario As Long, ByVal clv_grupousuario As Long)
            ' ReportesGetDataset has the same shape as PermisosGetDataset: the DataSet is sent out
            ' and a new one comes back, with the user and group keys as plain inputs.
            Dim results() As Object = Me.Invoke("ReportesGetDataset", New Object() {ds, clv_usuario, clv_grupousuario})
            ' The caller's variable is replaced by the DataSet built from the response; the
            ' instance that was passed in is not filled in place, so other references to it don't
            ' see the returned rows.
            ds = CType(results(0),System.Data.DataSet)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ReportesGetDatasetAsync(ByVal ds As System.Data.DataSet, ByVal clv_usuario As Long, ByVal clv_grupousuario As Long)
            ' The caller's ds stays unchanged on this path; the returned DataSet is carried by the
            ' ReportesGetDatasetCompleted event.
            Me.ReportesGetDatasetAsync(ds, clv_usuario, clv_grupousuario, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ReportesGetDatasetAsync(ByVal ds As System.Data.DataSet, ByVal clv_usuario As Long, ByVal clv_grupousuario As Long, ByVal userState As Object)
            If (Me.ReportesGetDatasetOperationCompleted Is Nothing) Then
                Me.ReportesGetDatasetOperationCompleted = AddressOf Me.OnReportesGetDatasetOperationCompleted
            End If
            ' Each call passes the stored callback and its own userState, so the one delegate
            ' field serves any number of calls.
            Me.InvokeAsync("ReportesGetDataset", New Object() {ds, clv_usuario, clv_grupousuario}, Me.ReportesGetDatasetOperationCompleted, userState)
        End Sub
        
        Private Sub OnReportesGetDatasetOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReportesGetDatasetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReportesGetDatasetCompleted(Me, New ReportesGetDatasetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.example/sucursal/ChangePassword", RequestNamespace:="http://pos.garnevik.example/sucursal", ResponseNamespace:="http://pos.garnevik.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ChangePassword(ByVal clv_usuario As Long, ByVal old_password As String, ByVal new_password As String) As ChangePasswordResult
            ' Both passwords are String parameters side by side, so swapping them at a call site
            ' still compiles; only their position in this array decides which one the service
            ' receives as old and which as new.
            Dim results() As Object = Me.Invoke("ChangePassword", New Object() {clv_usuario, old_password, new_password})
            ' The response's return value at index 0 is cast to ChangePasswordResult; there are no
            ' ByRef parameters, so the array holds nothing else that is read.
            Return CType(results(0),ChangePasswordResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ChangePasswordAsync(ByVal clv_usuario As Long, ByVal old_password As String, ByVal new_password As String)
            ' The userState-less form passes Nothing, so a subscriber can't tell which password
            ' change a completion belongs to when several are pending.
            Me.ChangePasswordAsync(clv_usuario, old_password, new_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ChangePasswordAsync(ByVal clv_usuario As Long, ByVal old_password As String, ByVal new_password As String, ByVal userState As Object)
            If (Me.ChangePasswordOperationCompleted Is Nothing) Then
                Me.ChangePasswordOperationCompleted = AddressOf Me.OnChangePasswordOperationCompleted
            End If
            ' The passwords go out in the same order as in the blocking call; the outcome arrives
            ' later as ChangePasswordCompleted.
            Me.InvokeAsync("ChangePassword", New Object() {clv_usuario, old_password, new_password}, Me.ChangePasswordOperationCompleted, userState)
        End Sub
        
        Private Sub OnChangePasswordOperationCompleted(ByVal arg As Object)
            If (Not (Me.ChangePasswordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ChangePasswordCompleted(Me, New ChangePasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.example/sucursal/UsuariosAutorizacion", RequestNamespace:="http://pos.garnevik.example/sucursal", ResponseNamespace:="http://pos.garnevik.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UsuariosAutorizacion(ByVal clv_usuario As Long, ByVal id As Long, ByVal TipoAutorizacion As Integer, ByVal Sucursal As String, ByVal Motivo As String, ByRef Mensaje As String) As Boolean
            ' Six values are sent, including Mensaje, which is ByRef: its current text goes out
            ' with the request and the text from the response replaces it.
            Dim results() As Object = Me.Invoke("UsuariosAutorizacion", New Object() {clv_usuario, id, TipoAutorizacion, Sucursal, Motivo, Mensaje})
            ' The results are {Boolean, Mensaje}, so the text from the response is at index 1; it
            ' is copied back before the Boolean is returned, so the caller has both the outcome
            ' and its message together.
            Mensaje = CType(results(1),String)
            ' Under VB's conversion rules, casting a Nothing element to Boolean yields False
            ' rather than throwing.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UsuariosAutorizacionAsync(ByVal clv_usuario As Long, ByVal id As Long, ByVal TipoAutorizacion As Integer, ByVal Sucursal As String, ByVal Motivo As String, ByVal Mensaje As String)
            ' Mensaje is ByVal on this path, so the text from the response never reaches the
            ' caller's variable and must be read from the completion event's results.
            Me.UsuariosAutorizacionAsync(clv_usuario, id, TipoAutorizacion, Sucursal, Motivo, Mensaje, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UsuariosAutorizacionAsync(ByVal clv_usuario As Long, ByVal id As Long, ByVal TipoAutorizacion As Integer, ByVal Sucursal As String, ByVal Motivo As String, ByVal Mensaje As String, ByVal userState As Object)
            If (Me.UsuariosAutorizacionOperationCompleted Is Nothing) Then
                Me.UsuariosAutorizacionOperationCompleted = AddressOf Me.OnUsuariosAutorizacionOperationCompleted
            End If
            ' The argument order matches the blocking UsuariosAutorizacion exactly, including the
            ' outgoing Mensaje text at the end.
            Me.InvokeAsync("UsuariosAutorizacion", New Object() {clv_usuario, id, TipoAutorizacion, Sucursal, Motivo, Mensaje}, Me.UsuariosAutorizacionOperationCompleted, userState)
        End Sub
        
        Private Sub OnUsuariosAutorizacionOperationCompleted(ByVal arg As Object)
            If (Not (Me.UsuariosAutorizacionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UsuariosAutorizacionCompleted(Me, New UsuariosAutorizacionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.example/sucursal/LoadCatalogos", RequestNamespace:="http://pos.garnevik.example/sucursal", ResponseNamespace:="http://pos.garnevik.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoadCatalogos(ByVal Sucursal As Integer) As System.Data.DataSet
            ' Sucursal is declared Integer here but String in InventariosGetDataSet; the value
            ' sent for each operation follows that method's declared type.
            Dim results() As Object = Me.Invoke("LoadCatalogos", New Object() {Sucursal})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoadCatalogosAsync(ByVal Sucursal As Integer)
            ' The branch number is forwarded with a Nothing userState, so the completion can only
            ' be told apart from others by timing.
            Me.LoadCatalogosAsync(Sucursal, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoadCatalogosAsync(ByVal Sucursal As Integer, ByVal userState As Object)
            If (Me.LoadCatalogosOperationCompleted Is Nothing) Then
                Me.LoadCatalogosOperationCompleted = AddressOf Me.OnLoadCatalogosOperationCompleted
            End If
            ' The catalogs DataSet for the requested branch is delivered only through
            ' LoadCatalogosCompleted.
            Me.InvokeAsync("LoadCatalogos", New Object() {Sucursal}, Me.LoadCatalogosOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadCatalogosOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoadCatalogosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoadCatalogosCompleted(Me, New LoadCatalogosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.example/sucursal/GetTipoSucursal", RequestNamespace:="http://pos.garnevik.example/sucursal", ResponseNamespace:="http://pos.garnevik.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTipoSucursal(ByVal Sucursal As Integer) As Integer
            ' A single Integer branch number is sent, and a single Integer comes back.
            Dim results() As Object = Me.Invoke("GetTipoSucursal", New Object() {Sucursal})
            ' The return value sits at index 0; there are no ByRef parameters, so the result array
            ' has nothing else of use.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetTipoSucursalAsync(ByVal Sucursal As Integer)
            Me.GetTipoSucursalAsync(Sucursal, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetTipoSucursalAsync(ByVal Sucursal As Integer, ByVal userState As Object)
            If (Me.GetTipoSucursalOperationCompleted Is Nothing) Then
                Me.GetTipoSucursalOperationCompleted = AddressOf Me.OnGetTipoSucursalOperationCompleted
            End If
            ' Like the other operations, the callback field is filled just above before it is
            ' passed to InvokeAsync.
            Me.InvokeAsync("GetTipoSucursal", New Object() {Sucursal}, Me.GetTipoSucursalOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTipoSucursalOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTipoSucursalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTipoSucursalCompleted(Me, New GetTipoSucursalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.example/sucursal/GetCodigoPostal", RequestNamespace:="http://pos.garnevik.example/sucursal", ResponseNamespace:="http://pos.garnevik.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCodigoPostal(ByVal CodigoPostal As String) As System.Data.DataSet
            ' CodigoPostal is sent as a String, so a value such as "01234" keeps its leading zero,
            ' which an Integer parameter would drop.
            Dim results() As Object = Me.Invoke("GetCodigoPostal", New Object() {CodigoPostal})
            ' The matching rows come back as a DataSet; an empty or unknown code still yields
            ' whatever DataSet the response holds, because nothing here checks the row count.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCodigoPostalAsync(ByVal CodigoPostal As String)
            Me.GetCodigoPostalAsync(CodigoPostal, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCodigoPostalAsync(ByVal CodigoPostal As String, ByVal userState As Object)
            If (Me.GetCodigoPostalOperationCompleted Is Nothing) Then
                Me.GetCodigoPostalOperationCompleted = AddressOf Me.OnGetCodigoPostalOperationCompleted
            End If
            ' The postal code string is sent unchanged; the lookup result reaches subscribers
            ' through GetCodigoPostalCompleted.
            Me.InvokeAsync("GetCodigoPostal", New Object() {CodigoPostal}, Me.GetCodigoPostalOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCodigoPostalOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCodigoPostalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCodigoPostalCompleted(Me, New GetCodigoPostalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.example/sucursal/InventariosGetDataSet", RequestNamespace:="http://pos.garnevik.example/sucursal", ResponseNamespace:="http://pos.garnevik.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InventariosGetDataSet(ByVal sucursal As String, ByVal FilterCriteria As String) As System.Data.DataSet
            ' Both arguments are strings passed as given; FilterCriteria goes into the request
            ' only after XML serialization, and this proxy does no other checking or escaping.
            Dim results() As Object = Me.Invoke("InventariosGetDataSet", New Object() {sucursal, FilterCriteria})
            ' The inventory rows come back at index 0 as a DataSet; their shape depends on the
            ' response alone.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub InventariosGetDataSetAsync(ByVal sucursal As String, ByVal FilterCriteria As String)
            Me.InventariosGetDataSetAsync(sucursal, FilterCriteria, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub InventariosGetDataSetAsync(ByVal sucursal As String, ByVal FilterCriteria As String, ByVal userState As Object)
            If (Me.InventariosGetDataSetOperationCompleted Is Nothing) Then
                Me.InventariosGetDataSetOperationCompleted = AddressOf Me.OnInventariosGetDataSetOperationCompleted
            End If
            ' The branch and filter are sent in the same order as in the blocking
            ' InventariosGetDataSet.
            Me.InvokeAsync("InventariosGetDataSet", New Object() {sucursal, FilterCriteria}, Me.InventariosGetDataSetOperationCompleted, userState)
        End Sub
        
        Private Sub OnInventariosGetDataSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.InventariosGetDataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InventariosGetDataSetCompleted(Me, New InventariosGetDataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.example/sucursal/InventariosGetRecord", RequestNamespace:="http://pos.garnevik.example/sucursal", ResponseNamespace:="http://pos.garnevik.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InventariosGetRecord(ByVal PrimaryKey As Integer) As System.Data.DataSet
            ' PrimaryKey is an Integer here but a String in InventariosSaveRecord, so a key read
            ' through one call may need converting before it is passed to the other.
            Dim results() As Object = Me.Invoke("InventariosGetRecord", New Object() {PrimaryKey})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub InventariosGetRecordAsync(ByVal PrimaryKey As Integer)
            Me.InventariosGetRecordAsync(PrimaryKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub InventariosGetRecordAsync(ByVal PrimaryKey As Integer, ByVal userState As Object)
            If (Me.InventariosGetRecordOperationCompleted Is Nothing) Then
                Me.InventariosGetRecordOperationCompleted = AddressOf Me.OnInventariosGetRecordOperationCompleted
            End If
            ' The single key is sent with the caller's userState, which comes back unchanged in
            ' the completion event.
            Me.InvokeAsync("InventariosGetRecord", New Object() {PrimaryKey}, Me.InventariosGetRecordOperationCompleted, userState)
        End Sub
        
        Private Sub OnInventariosGetRecordOperationCompleted(ByVal arg As Object)
            If (Not (Me.InventariosGetRecordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InventariosGetRecordCompleted(Me, New InventariosGetRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.example/sucursal/InventariosSaveDataSet", RequestNamespace:="http://pos.garnevik.example/sucursal", ResponseNamespace:="http://pos.garnevik.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InventariosSaveDataSet(ByRef ds As System.Data.DataSet) As Integer
            ' ds is ByRef, so the DataSet is sent and a DataSet comes back; the results are
            ' {Integer, ds}, which puts the returned DataSet at index 1.
            Dim results() As Object = Me.Invoke("InventariosSaveDataSet", New Object() {ds})
            ' The caller's variable now refers to the returned DataSet, not the one that was sent,
            ' so code holding the old instance elsewhere won't see changes made by the service.
            ds = CType(results(1),System.Data.DataSet)
            ' The Integer return at index 0 is read last; if the response lacked it, VB's
            ' conversion of Nothing to Integer would give 0.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub InventariosSaveDataSetAsync(ByVal ds As System.Data.DataSet)
            ' On the async path ds is ByVal, so the caller keeps the DataSet it sent, and the
            ' returned one must be taken from the completion results.
            Me.InventariosSaveDataSetAsync(ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub InventariosSaveDataSetAsync(ByVal ds As System.Data.DataSet, ByVal userState As Object)
            If (Me.InventariosSaveDataSetOperationCompleted Is Nothing) Then
                Me.InventariosSaveDataSetOperationCompleted = AddressOf Me.OnInventariosSaveDataSetOperationCompleted
            End If
            ' The DataSet is serialized into the request at the time the call is made.
            Me.InvokeAsync("InventariosSaveDataSet", New Object() {ds}, Me.InventariosSaveDataSetOperationCompleted, userState)
        End Sub
        
        Private Sub OnInventariosSaveDataSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.InventariosSaveDataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InventariosSaveDataSetCompleted(Me, New InventariosSaveDataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.example/sucursal/InventariosSaveRecord", RequestNamespace:="http://pos.garnevik.example/sucursal", ResponseNamespace:="http://pos.garnevik.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InventariosSaveRecord(ByRef PrimaryKey As String, ByRef ds As System.Data.DataSet) As Boolean
            ' Both PrimaryKey and ds are ByRef, so the results are {Boolean, PrimaryKey, ds}, with
            ' the two returned values at indexes 1 and 2 following parameter order.
            Dim results() As Object = Me.Invoke("InventariosSaveRecord", New Object() {PrimaryKey, ds})
            ' These indexes are tied to the parameter order in the signature; reordering
            ' PrimaryKey and ds there means swapping indexes 1 and 2 here as well.
            PrimaryKey = CType(results(1),String)
            ' The returned DataSet replaces the caller's reference, just as the returned key
            ' replaced PrimaryKey on the line before.
            ds = CType(results(2),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub InventariosSaveRecordAsync(ByVal PrimaryKey As String, ByVal ds As System.Data.DataSet)
            ' Both values are ByVal on this path, so neither the caller's key nor its DataSet is
            ' updated; the values the service returns arrive in the completion event's results.
            Me.InventariosSaveRecordAsync(PrimaryKey, ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub InventariosSaveRecordAsync(ByVal PrimaryKey As String, ByVal ds As System.Data.DataSet, ByVal userState As Object)
            If (Me.InventariosSaveRecordOperationCompleted Is Nothing) Then
                Me.InventariosSaveRecordOperationCompleted = AddressOf Me.OnInventariosSaveRecordOperationCompleted
            End If
            ' The key and DataSet are sent in the same order as in the blocking
            ' InventariosSaveRecord.
            Me.InvokeAsync("InventariosSaveRecord", New Object() {PrimaryKey, ds}, Me.InventariosSaveRecordOperationCompleted, userState)
        End Sub
        
        Private Sub OnInventariosSaveRecordOperationCompleted(ByVal arg As Object)
            If (Not (Me.InventariosSaveRecordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InventariosSaveRecordCompleted(Me, New InventariosSaveRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.example/sucursal/InventariosValidate", RequestNamespace:="http://pos.garnevik.example/sucursal", ResponseNamespace:="http://pos.garnevik.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InventariosValidate(ByVal ID As Integer, ByVal Sucursal As Integer, ByVal clv_usuario As Long, ByRef Mensaje As String) As Boolean
            ' ID, Sucursal and clv_usuario are plain inputs, while Mensaje is ByRef, so the
            ' results are {Boolean, Mensaje}.
            Dim results() As Object = Me.Invoke("InventariosValidate", New Object() {ID, Sucursal, clv_usuario, Mensaje})
            ' The message from the response is copied into the caller's variable before the
            ' Boolean is returned, so a failed check and its text reach the caller together.
            Mensaje = CType(results(1),String)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub InventariosValidateAsync(ByVal ID As Integer, ByVal Sucursal As Integer, ByVal clv_usuario As Long, ByVal Mensaje As String)
            ' Mensaje is ByVal on this path, so the message text from the service is available
            ' only through the completion results.
            Me.InventariosValidateAsync(ID, Sucursal, clv_usuario, Mensaje, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub InventariosValidateAsync(ByVal ID As Integer, ByVal Sucursal As Integer, ByVal clv_usuario As Long, ByVal Mensaje As String, ByVal userState As Object)
            ' The delegate is stored on first use and then reused by every later
            ' InventariosValidate call on this proxy instance.
            If (Me.InventariosValidateOperationCompleted Is Nothing) Then
                Me.InventariosValidateOperationCompleted = AddressOf Me.OnInventariosValidateOperationCompleted
            End If
            ' The four values go out in the same order as in the blocking InventariosValidate,
            ' with the stored delegate as the completion callback and the caller's userState
            ' passed through unchanged.
            Me.InvokeAsync("InventariosValidate", New Object() {ID, Sucursal, clv_usuario, Mensaje}, Me.InventariosValidateOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
