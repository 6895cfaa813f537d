' Wraps the operations of a SOAP web service that returns and saves DataSets of reports, card
' transaction records, agents, clients and their memberships, so callers can use them as ordinary
' methods. Each operation has a blocking function, built on the base class's Invoke, that packs
' its arguments into an object array and unpacks the reply array. It also has two Async overloads,
' built on InvokeAsync, where the shorter one forwards Nothing as the user state. Each operation's
' completion callback is created on first use, kept in a field and reused; when the call finishes
' it raises that operation's Completed event only if a handler is attached. Subscribe to that
' event before starting an Async call, or the result is dropped.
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
        ''' The document/literal wrapped binding turns the method name and each parameter name into
        ''' XML element names in the request. Renaming a parameter therefore changes the message the
        ''' service receives. Invoke finds this attribute through the method name string it is
        ''' given, so that string must stay identical to the name of this function.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/sucursal/BancomerGetReporte", RequestNamespace:="http://pos.example/sucursal", ResponseNamespace:="http://pos.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BancomerGetReporte(ByVal PrimaryKey As Long) As System.Data.DataSet
            ' Invoke blocks until the reply arrives. It throws a SoapException when the service
            ' returns a fault and a WebException when the transport fails; no value is returned in
            ' either case. The argument array must list the parameters in their declared order.
            Dim results() As Object = Me.Invoke("BancomerGetReporte", New Object() {PrimaryKey})
            ' Index 0 of the reply array holds the operation's return value. Later indexes are
            ' used only by operations with ByRef parameters.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Because Nothing is passed as the user state, this call cannot be singled out by
        ''' CancelAsync, and a handler cannot tell it apart from other pending calls of the same
        ''' operation.
        ''' </summary>
        Public Overloads Sub BancomerGetReporteAsync(ByVal PrimaryKey As Long)
            Me.BancomerGetReporteAsync(PrimaryKey, Nothing)
        End Sub
        
        ''' <summary>
        ''' A non-null userState travels unchanged to the completed event and identifies the call
        ''' for CancelAsync. The base class rejects a second pending call that reuses the same
        ''' non-null state.
        ''' </summary>
        Public Overloads Sub BancomerGetReporteAsync(ByVal PrimaryKey As Long, ByVal userState As Object)
            ' The callback delegate is built only once, on the first Async call, and the same
            ' instance is reused by every later call of this operation.
            If (Me.BancomerGetReporteOperationCompleted Is Nothing) Then
                Me.BancomerGetReporteOperationCompleted = AddressOf Me.OnBancomerGetReporteOperationCompleted
            End If
            ' InvokeAsync returns at once. The reply, or any failure, is delivered to the callback
            ' on the synchronization context that was current here, for example the UI thread of a
            ' forms application. Errors are not thrown from this line; they arrive in the Error
            ' property of the completion arguments.
            Me.InvokeAsync("BancomerGetReporte", New Object() {PrimaryKey}, Me.BancomerGetReporteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base class's completion object typed as Object, converts it to the
        ''' operation's own event arguments and forwards it to subscribers.
        ''' </summary>
        Private Sub OnBancomerGetReporteOperationCompleted(ByVal arg As Object)
            ' BancomerGetReporteCompletedEvent is the hidden delegate field behind the event. It
            ' is Nothing while no handler is attached, and in that case the reply, including any
            ' error, is silently discarded.
            If (Not (Me.BancomerGetReporteCompletedEvent) Is Nothing) Then
                ' The cast cannot fail here, because InvokeAsync always hands its callback an
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is passed along untouched, together with Error,
                ' Cancelled and the caller's UserState. The event arguments class decides which
                ' index to read, so that index must agree with the one used by the blocking
                ' method.
                RaiseEvent BancomerGetReporteCompleted(Me, New BancomerGetReporteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends four scalar inputs. Sucursal is declared Integer while the other three are Long,
        ''' so each is serialized with the width written here and must match what the service
        ''' expects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/sucursal/FirstDataCreateRecord", RequestNamespace:="http://pos.example/sucursal", ResponseNamespace:="http://pos.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FirstDataCreateRecord(ByVal PrimaryKey As Long, ByVal Sucursal As Integer, ByVal Usuario As Long, ByVal TipoTransaccion As Long) As System.Data.DataSet
            ' The order PrimaryKey, Sucursal, Usuario, TipoTransaccion must match the declared
            ' parameter order, which the serializer pairs with the argument array by position.
            Dim results() As Object = Me.Invoke("FirstDataCreateRecord", New Object() {PrimaryKey, Sucursal, Usuario, TipoTransaccion})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as the user state, so concurrent calls of this operation are
        ''' indistinguishable in the handler.
        ''' </summary>
        Public Overloads Sub FirstDataCreateRecordAsync(ByVal PrimaryKey As Long, ByVal Sucursal As Integer, ByVal Usuario As Long, ByVal TipoTransaccion As Long)
            Me.FirstDataCreateRecordAsync(PrimaryKey, Sucursal, Usuario, TipoTransaccion, Nothing)
        End Sub
        
        Public Overloads Sub FirstDataCreateRecordAsync(ByVal PrimaryKey As Long, ByVal Sucursal As Integer, ByVal Usuario As Long, ByVal TipoTransaccion As Long, ByVal userState As Object)
            ' Lazily creates the callback delegate once and reuses it for later calls.
            If (Me.FirstDataCreateRecordOperationCompleted Is Nothing) Then
                Me.FirstDataCreateRecordOperationCompleted = AddressOf Me.OnFirstDataCreateRecordOperationCompleted
            End If
            ' The same four arguments are passed in the same order as the blocking version. The
            ' result reaches the caller only through FirstDataCreateRecordCompleted.
            Me.InvokeAsync("FirstDataCreateRecord", New Object() {PrimaryKey, Sucursal, Usuario, TipoTransaccion}, Me.FirstDataCreateRecordOperationCompleted, userState)
        End Sub
        
        Private Sub OnFirstDataCreateRecordOperationCompleted(ByVal arg As Object)
            ' If no handler is attached to FirstDataCreateRecordCompleted, the outcome is dropped.
            If (Not (Me.FirstDataCreateRecordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FirstDataCreateRecordCompleted(Me, New FirstDataCreateRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Because ds is ByRef, the DataSet is sent as input and the DataSet the service sends back
        ''' replaces the caller's reference. After the call, the caller's variable points to the
        ''' returned object, not to the one it passed in.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/sucursal/FirstDataSaveDataSet", RequestNamespace:="http://pos.example/sucursal", ResponseNamespace:="http://pos.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FirstDataSaveDataSet(ByRef ds As System.Data.DataSet) As Integer
            ' A ByRef parameter appears once in the input array. The wrapped format also lists it
            ' again among the response's output values.
            Dim results() As Object = Me.Invoke("FirstDataSaveDataSet", New Object() {ds})
            ' ByRef outputs follow the return value in the reply array, in the order they are
            ' declared. For a reply of {3, returnedSet}, ds becomes returnedSet and the function
            ' returns 3.
            ds = CType(results(1),System.Data.DataSet)
            ' The Integer is read from index 0. Its meaning is defined by the service and is not
            ' interpreted here.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' The Async forms take ds ByVal, so the caller's variable is never replaced. The returned
        ''' DataSet exists only inside the Results array handed to the completed event.
        ''' </summary>
        Public Overloads Sub FirstDataSaveDataSetAsync(ByVal ds As System.Data.DataSet)
            Me.FirstDataSaveDataSetAsync(ds, Nothing)
        End Sub
        
        Public Overloads Sub FirstDataSaveDataSetAsync(ByVal ds As System.Data.DataSet, ByVal userState As Object)
            If (Me.FirstDataSaveDataSetOperationCompleted Is Nothing) Then
                Me.FirstDataSaveDataSetOperationCompleted = AddressOf Me.OnFirstDataSaveDataSetOperationCompleted
            End If
            ' Only the input DataSet is sent. The returned DataSet and the Integer result both
            ' travel inside the completion arguments.
            Me.InvokeAsync("FirstDataSaveDataSet", New Object() {ds}, Me.FirstDataSaveDataSetOperationCompleted, userState)
        End Sub
        
        Private Sub OnFirstDataSaveDataSetOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the returned DataSet and any error are lost.
            If (Not (Me.FirstDataSaveDataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FirstDataSaveDataSetCompleted(Me, New FirstDataSaveDataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as the other report lookup: one Long key in, one DataSet out at index 0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/sucursal/FirstDataGetReporte", RequestNamespace:="http://pos.example/sucursal", ResponseNamespace:="http://pos.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FirstDataGetReporte(ByVal PrimaryKey As Long) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("FirstDataGetReporte", New Object() {PrimaryKey})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Starts the lookup without a user state. Its result is available only through
        ''' FirstDataGetReporteCompleted.
        ''' </summary>
        Public Overloads Sub FirstDataGetReporteAsync(ByVal PrimaryKey As Long)
            Me.FirstDataGetReporteAsync(PrimaryKey, Nothing)
        End Sub
        
        Public Overloads Sub FirstDataGetReporteAsync(ByVal PrimaryKey As Long, ByVal userState As Object)
            ' Builds the completion delegate on first use only.
            If (Me.FirstDataGetReporteOperationCompleted Is Nothing) Then
                Me.FirstDataGetReporteOperationCompleted = AddressOf Me.OnFirstDataGetReporteOperationCompleted
            End If
            Me.InvokeAsync("FirstDataGetReporte", New Object() {PrimaryKey}, Me.FirstDataGetReporteOperationCompleted, userState)
        End Sub
        
        Private Sub OnFirstDataGetReporteOperationCompleted(ByVal arg As Object)
            ' Skips raising when nothing is subscribed, so a handler must be attached before
            ' FirstDataGetReporteAsync is called.
            If (Not (Me.FirstDataGetReporteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FirstDataGetReporteCompleted(Me, New FirstDataGetReporteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Both inputs are strings. FilterCriteria is sent as given, and how it is interpreted is
        ''' up to the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/sucursal/AgentesGetDataSet", RequestNamespace:="http://pos.example/sucursal", ResponseNamespace:="http://pos.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AgentesGetDataSet(ByVal sucursal As String, ByVal FilterCriteria As String) As System.Data.DataSet
            ' The array order sucursal, FilterCriteria must follow the declared parameter order.
            Dim results() As Object = Me.Invoke("AgentesGetDataSet", New Object() {sucursal, FilterCriteria})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub AgentesGetDataSetAsync(ByVal sucursal As String, ByVal FilterCriteria As String)
            ' Passes Nothing as the user state to the three-argument overload.
            Me.AgentesGetDataSetAsync(sucursal, FilterCriteria, Nothing)
        End Sub
        
        Public Overloads Sub AgentesGetDataSetAsync(ByVal sucursal As String, ByVal FilterCriteria As String, ByVal userState As Object)
            ' Shares one lazily created callback across every AgentesGetDataSet call on this
            ' instance.
            If (Me.AgentesGetDataSetOperationCompleted Is Nothing) Then
                Me.AgentesGetDataSetOperationCompleted = AddressOf Me.OnAgentesGetDataSetOperationCompleted
            End If
            Me.InvokeAsync("AgentesGetDataSet", New Object() {sucursal, FilterCriteria}, Me.AgentesGetDataSetOperationCompleted, userState)
        End Sub
        
        Private Sub OnAgentesGetDataSetOperationCompleted(ByVal arg As Object)
            ' No event is raised when the backing field is Nothing.
            If (Not (Me.AgentesGetDataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AgentesGetDataSetCompleted(Me, New AgentesGetDataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Here the key is a String, while the report lookups take a Long key. Each must match the
        ''' element type the service declares.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/sucursal/AgentesGetRecord", RequestNamespace:="http://pos.example/sucursal", ResponseNamespace:="http://pos.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AgentesGetRecord(ByVal PrimaryKey As String) As System.Data.DataSet
            ' One input, one DataSet result at index 0, and no outputs written back.
            Dim results() As Object = Me.Invoke("AgentesGetRecord", New Object() {PrimaryKey})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub AgentesGetRecordAsync(ByVal PrimaryKey As String)
            Me.AgentesGetRecordAsync(PrimaryKey, Nothing)
        End Sub
        
        Public Overloads Sub AgentesGetRecordAsync(ByVal PrimaryKey As String, ByVal userState As Object)
            ' Lazily creates the callback once.
            If (Me.AgentesGetRecordOperationCompleted Is Nothing) Then
                Me.AgentesGetRecordOperationCompleted = AddressOf Me.OnAgentesGetRecordOperationCompleted
            End If
            Me.InvokeAsync("AgentesGetRecord", New Object() {PrimaryKey}, Me.AgentesGetRecordOperationCompleted, userState)
        End Sub
        
        Private Sub OnAgentesGetRecordOperationCompleted(ByVal arg As Object)
            ' Raises AgentesGetRecordCompleted only when a handler exists.
            If (Not (Me.AgentesGetRecordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AgentesGetRecordCompleted(Me, New AgentesGetRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Follows the same ByRef round trip as the other save methods: the DataSet goes out, and
        ''' the reply's DataSet replaces the caller's reference.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/sucursal/AgentesSaveDataSet", RequestNamespace:="http://pos.example/sucursal", ResponseNamespace:="http://pos.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AgentesSaveDataSet(ByRef ds As System.Data.DataSet) As Integer
            Dim results() As Object = Me.Invoke("AgentesSaveDataSet", New Object() {ds})
            ' Reads the returned DataSet at index 1, right after the Integer result.
            ds = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' The ByVal DataSet means the caller's variable keeps the original object. The service's
        ''' version is reachable only from the event arguments.
        ''' </summary>
        Public Overloads Sub AgentesSaveDataSetAsync(ByVal ds As System.Data.DataSet)
            Me.AgentesSaveDataSetAsync(ds, Nothing)
        End Sub
        
        Public Overloads Sub AgentesSaveDataSetAsync(ByVal ds As System.Data.DataSet, ByVal userState As Object)
            If (Me.AgentesSaveDataSetOperationCompleted Is Nothing) Then
                Me.AgentesSaveDataSetOperationCompleted = AddressOf Me.OnAgentesSaveDataSetOperationCompleted
            End If
            ' Sends the DataSet without waiting. Failures surface in the Error property of the
            ' completion arguments rather than as an exception here.
            Me.InvokeAsync("AgentesSaveDataSet", New Object() {ds}, Me.AgentesSaveDataSetOperationCompleted, userState)
        End Sub
        
        Private Sub OnAgentesSaveDataSetOperationCompleted(ByVal arg As Object)
            ' A missing subscriber discards both the returned DataSet and the Integer result.
            If (Not (Me.AgentesSaveDataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AgentesSaveDataSetCompleted(Me, New AgentesSaveDataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as AgentesGetDataSet: two strings in, a DataSet out at index 0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/sucursal/ClientesGetDataSet", RequestNamespace:="http://pos.example/sucursal", ResponseNamespace:="http://pos.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ClientesGetDataSet(ByVal Sucursal As String, ByVal FilterCriteria As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("ClientesGetDataSet", New Object() {Sucursal, FilterCriteria})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub ClientesGetDataSetAsync(ByVal Sucursal As String, ByVal FilterCriteria As String)
            Me.ClientesGetDataSetAsync(Sucursal, FilterCriteria, Nothing)
        End Sub
        
        Public Overloads Sub ClientesGetDataSetAsync(ByVal Sucursal As String, ByVal FilterCriteria As String, ByVal userState As Object)
            ' The delegate field is filled the first time only.
            If (Me.ClientesGetDataSetOperationCompleted Is Nothing) Then
                Me.ClientesGetDataSetOperationCompleted = AddressOf Me.OnClientesGetDataSetOperationCompleted
            End If
            Me.InvokeAsync("ClientesGetDataSet", New Object() {Sucursal, FilterCriteria}, Me.ClientesGetDataSetOperationCompleted, userState)
        End Sub
        
        Private Sub OnClientesGetDataSetOperationCompleted(ByVal arg As Object)
            ' Raises ClientesGetDataSetCompleted only when someone listens.
            If (Not (Me.ClientesGetDataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ClientesGetDataSetCompleted(Me, New ClientesGetDataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike AgentesGetRecord, this lookup also sends the branch as an Integer after the
        ''' String key, in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/sucursal/ClientesGetRecord", RequestNamespace:="http://pos.example/sucursal", ResponseNamespace:="http://pos.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ClientesGetRecord(ByVal PrimaryKey As String, ByVal Sucursal As Integer) As System.Data.DataSet
            ' The order of PrimaryKey and Sucursal in the array must follow the declaration.
            Dim results() As Object = Me.Invoke("ClientesGetRecord", New Object() {PrimaryKey, Sucursal})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub ClientesGetRecordAsync(ByVal PrimaryKey As String, ByVal Sucursal As Integer)
            Me.ClientesGetRecordAsync(PrimaryKey, Sucursal, Nothing)
        End Sub
        
        Public Overloads Sub ClientesGetRecordAsync(ByVal PrimaryKey As String, ByVal Sucursal As Integer, ByVal userState As Object)
            ' Creates the callback once and reuses it.
            If (Me.ClientesGetRecordOperationCompleted Is Nothing) Then
                Me.ClientesGetRecordOperationCompleted = AddressOf Me.OnClientesGetRecordOperationCompleted
            End If
            Me.InvokeAsync("ClientesGetRecord", New Object() {PrimaryKey, Sucursal}, Me.ClientesGetRecordOperationCompleted, userState)
        End Sub
        
        Private Sub OnClientesGetRecordOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the record lookup result is dropped.
            If (Not (Me.ClientesGetRecordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ClientesGetRecordCompleted(Me, New ClientesGetRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The caller's ds is replaced by the DataSet the service returns, and the function's value
        ''' comes from index 0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/sucursal/ClientesSaveDataSet", RequestNamespace:="http://pos.example/sucursal", ResponseNamespace:="http://pos.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ClientesSaveDataSet(ByRef ds As System.Data.DataSet) As Integer
            Dim results() As Object = Me.Invoke("ClientesSaveDataSet", New Object() {ds})
            ' Index 1 holds the returned DataSet because it is the only ByRef parameter.
            ds = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub ClientesSaveDataSetAsync(ByVal ds As System.Data.DataSet)
            Me.ClientesSaveDataSetAsync(ds, Nothing)
        End Sub
        
        ''' <summary>
        ''' The ByVal DataSet is not written back; the returned copy reaches the caller only through
        ''' the completed event.
        ''' </summary>
        Public Overloads Sub ClientesSaveDataSetAsync(ByVal ds As System.Data.DataSet, ByVal userState As Object)
            If (Me.ClientesSaveDataSetOperationCompleted Is Nothing) Then
                Me.ClientesSaveDataSetOperationCompleted = AddressOf Me.OnClientesSaveDataSetOperationCompleted
            End If
            Me.InvokeAsync("ClientesSaveDataSet", New Object() {ds}, Me.ClientesSaveDataSetOperationCompleted, userState)
        End Sub
        
        Private Sub OnClientesSaveDataSetOperationCompleted(ByVal arg As Object)
            ' No subscriber means no notification of a save that succeeded or failed.
            If (Not (Me.ClientesSaveDataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ClientesSaveDataSetCompleted(Me, New ClientesSaveDataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Both parameters are ByRef, so the service can send back a different key and a different
        ''' DataSet alongside the Boolean result.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/sucursal/ClientesSaveRecord", RequestNamespace:="http://pos.example/sucursal", ResponseNamespace:="http://pos.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ClientesSaveRecord(ByRef PrimaryKey As String, ByRef ds As System.Data.DataSet) As Boolean
            ' The current key and DataSet are sent as inputs in declared order.
            Dim results() As Object = Me.Invoke("ClientesSaveRecord", New Object() {PrimaryKey, ds})
            ' Outputs follow declaration order after the return value. For a reply of {True, "K2",
            ' set2}, PrimaryKey becomes "K2", ds becomes set2, and the function returns True.
            PrimaryKey = CType(results(1),String)
            ' Index 2 is the DataSet because PrimaryKey is declared before it.
            ds = CType(results(2),System.Data.DataSet)
            ' Both ByRef arguments have already been overwritten before this Boolean is returned,
            ' whatever its value.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' In the Async forms both arguments are ByVal, so a key assigned by the service is not
        ''' written back to the caller. It is only inside the Results array of the completed event.
        ''' </summary>
        Public Overloads Sub ClientesSaveRecordAsync(ByVal PrimaryKey As String, ByVal ds As System.Data.DataSet)
            Me.ClientesSaveRecordAsync(PrimaryKey, ds, Nothing)
        End Sub
        
        Public Overloads Sub ClientesSaveRecordAsync(ByVal PrimaryKey As String, ByVal ds As System.Data.DataSet, ByVal userState As Object)
            If (Me.ClientesSaveRecordOperationCompleted Is Nothing) Then
                Me.ClientesSaveRecordOperationCompleted = AddressOf Me.OnClientesSaveRecordOperationCompleted
            End If
            ' Both inputs are sent in the same order as in the blocking version.
            Me.InvokeAsync("ClientesSaveRecord", New Object() {PrimaryKey, ds}, Me.ClientesSaveRecordOperationCompleted, userState)
        End Sub
        
        Private Sub OnClientesSaveRecordOperationCompleted(ByVal arg As Object)
            ' If nobody is subscribed, both the returned key and the returned DataSet are lost.
            If (Not (Me.ClientesSaveRecordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ClientesSaveRecordCompleted(Me, New ClientesSaveRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has no ByRef parameters, so the reply holds just the Boolean at index 0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/sucursal/ClientesRecordExists", RequestNamespace:="http://pos.example/sucursal", ResponseNamespace:="http://pos.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ClientesRecordExists(ByVal PrimaryKey As String) As Boolean
            Dim results() As Object = Me.Invoke("ClientesRecordExists", New Object() {PrimaryKey})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub ClientesRecordExistsAsync(ByVal PrimaryKey As String)
            Me.ClientesRecordExistsAsync(PrimaryKey, Nothing)
        End Sub
        
        Public Overloads Sub ClientesRecordExistsAsync(ByVal PrimaryKey As String, ByVal userState As Object)
            ' Lazily assigns the callback once.
            If (Me.ClientesRecordExistsOperationCompleted Is Nothing) Then
                Me.ClientesRecordExistsOperationCompleted = AddressOf Me.OnClientesRecordExistsOperationCompleted
            End If
            Me.InvokeAsync("ClientesRecordExists", New Object() {PrimaryKey}, Me.ClientesRecordExistsOperationCompleted, userState)
        End Sub
        
        Private Sub OnClientesRecordExistsOperationCompleted(ByVal arg As Object)
            ' Raises ClientesRecordExistsCompleted only when a handler is attached.
            If (Not (Me.ClientesRecordExistsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ClientesRecordExistsCompleted(Me, New ClientesRecordExistsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' strMessage is ByRef, so whatever the caller holds is sent to the service as input, and
        ''' it is then overwritten with the text the service returns.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/sucursal/ClientesValidaMembresia", RequestNamespace:="http://pos.example/sucursal", ResponseNamespace:="http://pos.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ClientesValidaMembresia(ByVal Cliente As String, ByRef strMessage As String) As Boolean
            ' The caller's current strMessage is sent even if it is Nothing or left over from an
            ' earlier call.
            Dim results() As Object = Me.Invoke("ClientesValidaMembresia", New Object() {Cliente, strMessage})
            ' The message comes from index 1 and replaces the caller's string before the Boolean
            ' is returned.
            strMessage = CType(results(1),String)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' strMessage is ByVal here, so the service's message never reaches the caller's variable.
        ''' It can only be read from the completed event's Results.
        ''' </summary>
        Public Overloads Sub ClientesValidaMembresiaAsync(ByVal Cliente As String, ByVal strMessage As String)
            Me.ClientesValidaMembresiaAsync(Cliente, strMessage, Nothing)
        End Sub
        
        Public Overloads Sub ClientesValidaMembresiaAsync(ByVal Cliente As String, ByVal strMessage As String, ByVal userState As Object)
            If (Me.ClientesValidaMembresiaOperationCompleted Is Nothing) Then
                Me.ClientesValidaMembresiaOperationCompleted = AddressOf Me.OnClientesValidaMembresiaOperationCompleted
            End If
            ' Sends both strings without waiting for the reply.
            Me.InvokeAsync("ClientesValidaMembresia", New Object() {Cliente, strMessage}, Me.ClientesValidaMembresiaOperationCompleted, userState)
        End Sub
        
        Private Sub OnClientesValidaMembresiaOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, both the validation result and its message are dropped.
            If (Not (Me.ClientesValidaMembresiaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ClientesValidaMembresiaCompleted(Me, New ClientesValidaMembresiaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Only strMessage is ByRef. NewEmail is input only and gets no slot in the reply array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/sucursal/ClientesReactivaMembresia", RequestNamespace:="http://pos.example/sucursal", ResponseNamespace:="http://pos.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ClientesReactivaMembresia(ByVal Cliente As String, ByVal NewEmail As String, ByRef strMessage As String) As Boolean
            ' All three values go out in declared order, including the caller's current
            ' strMessage.
            Dim results() As Object = Me.Invoke("ClientesReactivaMembresia", New Object() {Cliente, NewEmail, strMessage})
            ' Index 1 is strMessage, not NewEmail, because only ByRef parameters take slots after
            ' the return value. A reply of {False, "text"} sets strMessage to "text" and returns
            ' False.
            strMessage = CType(results(1),String)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state. The message comes back only through the event.
        ''' </summary>
        Public Overloads Sub ClientesReactivaMembresiaAsync(ByVal Cliente As String, ByVal NewEmail As String, ByVal strMessage As String)
            Me.ClientesReactivaMembresiaAsync(Cliente, NewEmail, strMessage, Nothing)
        End Sub
        
        Public Overloads Sub ClientesReactivaMembresiaAsync(ByVal Cliente As String, ByVal NewEmail As String, ByVal strMessage As String, ByVal userState As Object)
            If (Me.ClientesReactivaMembresiaOperationCompleted Is Nothing) Then
                Me.ClientesReactivaMembresiaOperationCompleted = AddressOf Me.OnClientesReactivaMembresiaOperationCompleted
            End If
            ' Sends the three inputs in the same order as the blocking version.
            Me.InvokeAsync("ClientesReactivaMembresia", New Object() {Cliente, NewEmail, strMessage}, Me.ClientesReactivaMembresiaOperationCompleted, userState)
        End Sub
        
        Private Sub OnClientesReactivaMembresiaOperationCompleted(ByVal arg As Object)
            ' Raises ClientesReactivaMembresiaCompleted only when a handler is attached.
            If (Not (Me.ClientesReactivaMembresiaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ClientesReactivaMembresiaCompleted(Me, New ClientesReactivaMembresiaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses the same ByRef DataSet round trip as the save methods: Integer at index 0, and the
        ''' returned DataSet at index 1 replaces the caller's reference.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/sucursal/EnrolaAsociadio", RequestNamespace:="http://pos.example/sucursal", ResponseNamespace:="http://pos.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EnrolaAsociadio(ByRef ds As System.Data.DataSet) As Integer
            Dim results() As Object = Me.Invoke("EnrolaAsociadio", New Object() {ds})
            ' Replaces the caller's DataSet before the Integer result is returned.
            ds = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub EnrolaAsociadioAsync(ByVal ds As System.Data.DataSet)
            Me.EnrolaAsociadioAsync(ds, Nothing)
        End Sub
        
        ''' <summary>
        ''' The ByVal DataSet is sent unchanged, and the service's returned DataSet is available
        ''' only through the completed event.
        ''' </summary>
        Public Overloads Sub EnrolaAsociadioAsync(ByVal ds As System.Data.DataSet, ByVal userState As Object)
            If (Me.EnrolaAsociadioOperationCompleted Is Nothing) Then
                Me.EnrolaAsociadioOperationCompleted = AddressOf Me.OnEnrolaAsociadioOperationCompleted
            End If
            Me.InvokeAsync("EnrolaAsociadio", New Object() {ds}, Me.EnrolaAsociadioOperationCompleted, userState)
        End Sub
        
        Private Sub OnEnrolaAsociadioOperationCompleted(ByVal arg As Object)
            ' No subscriber means the enrollment outcome and any error are discarded.
            If (Not (Me.EnrolaAsociadioCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EnrolaAsociadioCompleted(Me, New EnrolaAsociadioCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One String key in, one DataSet out at index 0, and nothing written back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.example/sucursal/AsociadosGetRecord", RequestNamespace:="http://pos.example/sucursal", ResponseNamespace:="http://pos.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AsociadosGetRecord(ByVal PrimaryKey As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("AsociadosGetRecord", New Object() {PrimaryKey})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards the key with Nothing as the user state to the two-argument overload, so this
        ''' call cannot be cancelled on its own or told apart from others in the handler.
        ''' </summary>
        Public Overloads Sub AsociadosGetRecordAsync(ByVal PrimaryKey As String)
            Me.AsociadosGetRecordAsync(PrimaryKey, Nothing)
        End Sub
    End Class
    
End Namespace
