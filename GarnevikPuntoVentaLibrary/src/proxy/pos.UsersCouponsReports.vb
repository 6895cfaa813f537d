' Gives client code typed access to remote SOAP operations for users, coupons, reports, Jornadas
' and Incidencias, all sent through the SoapHttpClientProtocol base class. Each operation has the
' same shape. A blocking method packs its arguments into an object array for Invoke and unpacks
' the reply array, where slot 0 is the return value and later slots hold the ByRef values in
' parameter order. Async overloads start the same call through InvokeAsync, using a completion
' delegate cached in a per-operation field, and a private handler turns that completion into a
' typed event. Handlers must be attached before the reply arrives, or the result is dropped.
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
        Public Overloads Sub UsuariosGetDataSetAsync(ByVal FilterCriteria As String, ByVal userState As Object)
            ' The delegate is created on first use and kept in the field, so later calls for this
            ' operation on the same proxy reuse one instance.
            If (Me.UsuariosGetDataSetOperationCompleted Is Nothing) Then
                ' AddressOf binds the private handler below to this proxy instance; the base class
                ' calls it once a reply, an error or a cancellation is known.
                Me.UsuariosGetDataSetOperationCompleted = AddressOf Me.OnUsuariosGetDataSetOperationCompleted
            End If
            ' Returns at once. FilterCriteria travels as the only argument, and userState comes
            ' back unchanged in the event args so a caller can tell overlapping requests apart.
            Me.InvokeAsync("UsuariosGetDataSet", New Object() {FilterCriteria}, Me.UsuariosGetDataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base class calls this with the completion object it built, which carries the reply
        ''' array, any exception, the cancelled flag and the caller's userState.
        ''' </summary>
        Private Sub OnUsuariosGetDataSetOperationCompleted(ByVal arg As Object)
            ' The event's hidden backing field is Nothing when no handler is attached. In that
            ' case no args are built and the result, including any error, is discarded without
            ' being thrown.
            If (Not (Me.UsuariosGetDataSetCompletedEvent) Is Nothing) Then
                ' CType throws InvalidCastException if arg is not an InvokeCompletedEventArgs,
                ' which is the type InvokeAsync supplies to its callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is handed to the typed args, so handlers read the data
                ' set through the args rather than indexing the array themselves.
                RaiseEvent UsuariosGetDataSetCompleted(Me, New UsuariosGetDataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.example/sucursal/UsuariosGetRecord", RequestNamespace:="http://pos.garnevik.example/sucursal", ResponseNamespace:="http://pos.garnevik.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UsuariosGetRecord(ByVal PrimaryKey As String) As System.Data.DataSet
            ' Blocks the calling thread until the reply is read. A fault returned by the service
            ' surfaces as a SoapException and a transport failure as a WebException, not as a
            ' Nothing result.
            Dim results() As Object = Me.Invoke("UsuariosGetRecord", New Object() {PrimaryKey})
            ' Slot 0 holds the deserialized return value. If the reply carries no data set, the
            ' cast yields Nothing, so check it before touching Tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UsuariosGetRecordAsync(ByVal PrimaryKey As String)
            ' Forwards with a Nothing userState, so the completion args carry no caller token for
            ' this request.
            Me.UsuariosGetRecordAsync(PrimaryKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UsuariosGetRecordAsync(ByVal PrimaryKey As String, ByVal userState As Object)
            ' This field is assigned only here and is shared by every UsuariosGetRecordAsync call
            ' on this instance.
            If (Me.UsuariosGetRecordOperationCompleted Is Nothing) Then
                ' Binds the record-specific handler; wiring it to another operation's handler
                ' would raise the wrong event with this reply.
                Me.UsuariosGetRecordOperationCompleted = AddressOf Me.OnUsuariosGetRecordOperationCompleted
            End If
            ' PrimaryKey is sent as the single argument, exactly as given, with no trimming or
            ' validation on the client.
            Me.InvokeAsync("UsuariosGetRecord", New Object() {PrimaryKey}, Me.UsuariosGetRecordOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Works like the other completion handlers but raises UsuariosGetRecordCompleted. If
        ''' nobody is subscribed when the reply arrives, the fetched record is lost.
        ''' </summary>
        Private Sub OnUsuariosGetRecordOperationCompleted(ByVal arg As Object)
            ' Testing the backing field first avoids building event args that no handler would
            ' receive.
            If (Not (Me.UsuariosGetRecordCompletedEvent) Is Nothing) Then
                ' The cast succeeds for the object InvokeAsync passes; any other argument type
                ' would throw here, on the completion thread.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through, so a handler must check them before
                ' reading the result; the result is not usable after a failure.
                RaiseEvent UsuariosGetRecordCompleted(Me, New UsuariosGetRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.example/sucursal/UsuariosSaveDataSet", RequestNamespace:="http://pos.garnevik.example/sucursal", ResponseNamespace:="http://pos.garnevik.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UsuariosSaveDataSet(ByRef ds As System.Data.DataSet) As Integer
            ' The data set goes out in the request and a data set comes back. Because ds is ByRef,
            ' the caller's variable is replaced rather than merged into.
            Dim results() As Object = Me.Invoke("UsuariosSaveDataSet", New Object() {ds})
            ' After this line, the caller's variable refers to the object deserialized from slot
            ' 1, not the one it passed. Local changes the reply does not carry are no longer
            ' visible through ds.
            ds = CType(results(1),System.Data.DataSet)
            ' Slot 0 is the Integer return. For example, a reply array {3, returnedSet} gives 3
            ' and leaves ds pointing at returnedSet. CType of Nothing to Integer would give 0.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UsuariosSaveDataSetAsync(ByVal ds As System.Data.DataSet)
            ' Forwards with a Nothing userState; ds is ByVal here, so the caller's variable is
            ' never replaced.
            Me.UsuariosSaveDataSetAsync(ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UsuariosSaveDataSetAsync(ByVal ds As System.Data.DataSet, ByVal userState As Object)
            ' This is the only assignment of the UsuariosSaveDataSet delegate field, so every
            ' async save on this instance shares it.
            If (Me.UsuariosSaveDataSetOperationCompleted Is Nothing) Then
                ' Binds the save-specific handler to this instance.
                Me.UsuariosSaveDataSetOperationCompleted = AddressOf Me.OnUsuariosSaveDataSetOperationCompleted
            End If
            ' In the async path, the data set the service sends back is reachable only through the
            ' completion event args, because ds is passed by value.
            Me.InvokeAsync("UsuariosSaveDataSet", New Object() {ds}, Me.UsuariosSaveDataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises UsuariosSaveDataSetCompleted. Its args wrap the full reply array, which holds
        ''' both the Integer in slot 0 and the returned data set in slot 1.
        ''' </summary>
        Private Sub OnUsuariosSaveDataSetOperationCompleted(ByVal arg As Object)
            ' With no subscribers, both the returned count and the updated data set are discarded.
            If (Not (Me.UsuariosSaveDataSetCompletedEvent) Is Nothing) Then
                ' Unwraps the base-class completion object before the typed args are built from
                ' its parts.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is passed through unchanged, so the value given to the Async overload
                ' is the one handlers receive.
                RaiseEvent UsuariosSaveDataSetCompleted(Me, New UsuariosSaveDataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.example/sucursal/UsuariosSaveRecord", RequestNamespace:="http://pos.garnevik.example/sucursal", ResponseNamespace:="http://pos.garnevik.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UsuariosSaveRecord(ByRef PrimaryKey As String, ByRef ds As System.Data.DataSet) As Boolean
            ' PrimaryKey and ds are sent in that order, matching the declared parameters the
            ' service expects.
            Dim results() As Object = Me.Invoke("UsuariosSaveRecord", New Object() {PrimaryKey, ds})
            ' Slot 1 overwrites the caller's PrimaryKey. Whatever key the service returns, even
            ' one different from the key sent, replaces the caller's value.
            PrimaryKey = CType(results(1),String)
            ' Slot 2 replaces ds. Reading slot 1 before slot 2 follows the ByRef parameters'
            ' declared order, PrimaryKey then ds; swapping the indexes would make both casts fail.
            ds = CType(results(2),System.Data.DataSet)
            ' If slot 0 were Nothing, CType would give False, so a missing return reads the same
            ' as an explicit False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UsuariosSaveRecordAsync(ByVal PrimaryKey As String, ByVal ds As System.Data.DataSet)
            ' Forwards with a Nothing userState; both arguments are ByVal, so the returned key and
            ' data set arrive only in the event args.
            Me.UsuariosSaveRecordAsync(PrimaryKey, ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UsuariosSaveRecordAsync(ByVal PrimaryKey As String, ByVal ds As System.Data.DataSet, ByVal userState As Object)
            ' The delegate is created on the first async save of a record and reused afterwards.
            If (Me.UsuariosSaveRecordOperationCompleted Is Nothing) Then
                ' Binds the record-save handler.
                Me.UsuariosSaveRecordOperationCompleted = AddressOf Me.OnUsuariosSaveRecordOperationCompleted
            End If
            ' Sends the same two-element array as the blocking call, so both forms produce
            ' identical requests.
            Me.InvokeAsync("UsuariosSaveRecord", New Object() {PrimaryKey, ds}, Me.UsuariosSaveRecordOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises UsuariosSaveRecordCompleted, whose args receive the Boolean, the key and the data
        ''' set together in the Results array.
        ''' </summary>
        Private Sub OnUsuariosSaveRecordOperationCompleted(ByVal arg As Object)
            ' Skips all work when no handler is attached, so the returned key is then lost.
            If (Not (Me.UsuariosSaveRecordCompletedEvent) Is Nothing) Then
                ' Same unwrapping as the other handlers, applied to the record-save completion.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers must check Error before reading the result, since a failed save still
                ' raises this event.
                RaiseEvent UsuariosSaveRecordCompleted(Me, New UsuariosSaveRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.example/sucursal/CuponesGetDataSet", RequestNamespace:="http://pos.garnevik.example/sucursal", ResponseNamespace:="http://pos.garnevik.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CuponesGetDataSet(ByVal FilterCriteria As String) As System.Data.DataSet
            ' Sends the filter string unchanged; an empty string is sent as is, and the client
            ' does not treat it as "no filter".
            Dim results() As Object = Me.Invoke("CuponesGetDataSet", New Object() {FilterCriteria})
            ' Slot 0 is the only result. A reply without a data set casts to Nothing rather than
            ' throwing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CuponesGetDataSetAsync(ByVal FilterCriteria As String)
            ' Forwards with a Nothing userState, so the completion args carry no caller token.
            Me.CuponesGetDataSetAsync(FilterCriteria, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CuponesGetDataSetAsync(ByVal FilterCriteria As String, ByVal userState As Object)
            ' Lazily creates the CuponesGetDataSet completion delegate once per proxy instance.
            If (Me.CuponesGetDataSetOperationCompleted Is Nothing) Then
                ' Binds the coupon-list handler to this instance.
                Me.CuponesGetDataSetOperationCompleted = AddressOf Me.OnCuponesGetDataSetOperationCompleted
            End If
            ' Returns immediately. The reply is delivered through CuponesGetDataSetCompleted, not
            ' as a return value.
            Me.InvokeAsync("CuponesGetDataSet", New Object() {FilterCriteria}, Me.CuponesGetDataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the coupon-list call ends, whether it succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnCuponesGetDataSetOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the coupon list is dropped.
            If (Not (Me.CuponesGetDataSetCompletedEvent) Is Nothing) Then
                ' Converts the base-class object into its concrete completion type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the reply array, the error, the cancelled flag and the state into the
                ' coupon-list args.
                RaiseEvent CuponesGetDataSetCompleted(Me, New CuponesGetDataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.example/sucursal/CuponesGetRecord", RequestNamespace:="http://pos.garnevik.example/sucursal", ResponseNamespace:="http://pos.garnevik.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CuponesGetRecord(ByVal PrimaryKey As String) As System.Data.DataSet
            ' Fetches one coupon record by a string key sent exactly as passed.
            Dim results() As Object = Me.Invoke("CuponesGetRecord", New Object() {PrimaryKey})
            ' A missing data set in the reply becomes Nothing after the cast.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CuponesGetRecordAsync(ByVal PrimaryKey As String)
            ' Forwards with a Nothing userState.
            Me.CuponesGetRecordAsync(PrimaryKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CuponesGetRecordAsync(ByVal PrimaryKey As String, ByVal userState As Object)
            ' Shares one delegate across all CuponesGetRecordAsync calls on this proxy.
            If (Me.CuponesGetRecordOperationCompleted Is Nothing) Then
                ' Binds the coupon-record handler.
                Me.CuponesGetRecordOperationCompleted = AddressOf Me.OnCuponesGetRecordOperationCompleted
            End If
            ' Sends the key as the single argument; the record arrives later through the
            ' completion event.
            Me.InvokeAsync("CuponesGetRecord", New Object() {PrimaryKey}, Me.CuponesGetRecordOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CuponesGetRecordCompleted, but only when at least one handler is attached.
        ''' </summary>
        Private Sub OnCuponesGetRecordOperationCompleted(ByVal arg As Object)
            ' A reply that arrives before anyone subscribes is discarded.
            If (Not (Me.CuponesGetRecordCompletedEvent) Is Nothing) Then
                ' Unwraps the completion object built by InvokeAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the reply array through so the typed args can expose the record.
                RaiseEvent CuponesGetRecordCompleted(Me, New CuponesGetRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.example/sucursal/CuponesSaveDataSet", RequestNamespace:="http://pos.garnevik.example/sucursal", ResponseNamespace:="http://pos.garnevik.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CuponesSaveDataSet(ByRef ds As System.Data.DataSet) As Integer
            ' Sends the whole coupon data set and waits for the service's version of it.
            Dim results() As Object = Me.Invoke("CuponesSaveDataSet", New Object() {ds})
            ' Replaces the caller's ds with the data set from slot 1. The reference held before
            ' the call is no longer what ds points at.
            ds = CType(results(1),System.Data.DataSet)
            ' Returns the Integer from slot 0. CType of Nothing would give 0, which cannot be told
            ' apart from a real zero.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CuponesSaveDataSetAsync(ByVal ds As System.Data.DataSet)
            ' Forwards with a Nothing userState.
            Me.CuponesSaveDataSetAsync(ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CuponesSaveDataSetAsync(ByVal ds As System.Data.DataSet, ByVal userState As Object)
            ' Creates the coupon save-set delegate on first use only.
            If (Me.CuponesSaveDataSetOperationCompleted Is Nothing) Then
                ' Binds the save-set handler to this instance.
                Me.CuponesSaveDataSetOperationCompleted = AddressOf Me.OnCuponesSaveDataSetOperationCompleted
            End If
            ' ds is ByVal here, so the caller's variable is untouched and the returned data set
            ' appears only in the event args.
            Me.InvokeAsync("CuponesSaveDataSet", New Object() {ds}, Me.CuponesSaveDataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CuponesSaveDataSetCompleted with both results carried in the Results array.
        ''' </summary>
        Private Sub OnCuponesSaveDataSetOperationCompleted(ByVal arg As Object)
            ' With no subscriber, neither the count nor the returned data set reaches the caller.
            If (Not (Me.CuponesSaveDataSetCompletedEvent) Is Nothing) Then
                ' Same cast as in the other handlers; an unexpected argument type throws here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through, so handlers must check them before using
                ' the results.
                RaiseEvent CuponesSaveDataSetCompleted(Me, New CuponesSaveDataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.example/sucursal/CuponesSaveRecord", RequestNamespace:="http://pos.garnevik.example/sucursal", ResponseNamespace:="http://pos.garnevik.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CuponesSaveRecord(ByRef PrimaryKey As String, ByRef ds As System.Data.DataSet) As Boolean
            ' Sends the coupon key and data set in declared order.
            Dim results() As Object = Me.Invoke("CuponesSaveRecord", New Object() {PrimaryKey, ds})
            ' Slot 1 becomes the caller's PrimaryKey, overwriting what was passed in.
            PrimaryKey = CType(results(1),String)
            ' Slot 2 becomes the caller's ds; the order of slots follows the order of the ByRef
            ' parameters.
            ds = CType(results(2),System.Data.DataSet)
            ' Slot 0 is the Boolean result; a Nothing there reads as False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CuponesSaveRecordAsync(ByVal PrimaryKey As String, ByVal ds As System.Data.DataSet)
            ' Forwards with a Nothing userState.
            Me.CuponesSaveRecordAsync(PrimaryKey, ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CuponesSaveRecordAsync(ByVal PrimaryKey As String, ByVal ds As System.Data.DataSet, ByVal userState As Object)
            ' Delegate creation happens once per instance for coupon record saves.
            If (Me.CuponesSaveRecordOperationCompleted Is Nothing) Then
                ' Binds the coupon record-save handler.
                Me.CuponesSaveRecordOperationCompleted = AddressOf Me.OnCuponesSaveRecordOperationCompleted
            End If
            ' Sends the same argument array as the blocking form.
            Me.InvokeAsync("CuponesSaveRecord", New Object() {PrimaryKey, ds}, Me.CuponesSaveRecordOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CuponesSaveRecordCompleted, whose args hold the Boolean, the key and the data
        ''' set.
        ''' </summary>
        Private Sub OnCuponesSaveRecordOperationCompleted(ByVal arg As Object)
            ' Skipped when no handler exists, so the returned key and data set are lost.
            If (Not (Me.CuponesSaveRecordCompletedEvent) Is Nothing) Then
                ' Unwraps the base-class completion object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The caller's userState comes back unchanged.
                RaiseEvent CuponesSaveRecordCompleted(Me, New CuponesSaveRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.example/sucursal/CuponesSearch", RequestNamespace:="http://pos.garnevik.example/sucursal", ResponseNamespace:="http://pos.garnevik.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CuponesSearch(ByVal criteria As String) As System.Data.DataSet
            ' criteria is sent as given, as the one argument; any interpretation of it happens on
            ' the service.
            Dim results() As Object = Me.Invoke("CuponesSearch", New Object() {criteria})
            ' Slot 0 holds the search result, or Nothing if the reply has none.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CuponesSearchAsync(ByVal criteria As String)
            ' Forwards with a Nothing userState.
            Me.CuponesSearchAsync(criteria, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CuponesSearchAsync(ByVal criteria As String, ByVal userState As Object)
            ' Lazily creates the search delegate.
            If (Me.CuponesSearchOperationCompleted Is Nothing) Then
                ' Binds the search handler to this instance.
                Me.CuponesSearchOperationCompleted = AddressOf Me.OnCuponesSearchOperationCompleted
            End If
            ' Starts the search and returns; results come through CuponesSearchCompleted.
            Me.InvokeAsync("CuponesSearch", New Object() {criteria}, Me.CuponesSearchOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CuponesSearchCompleted once the search ends, in any outcome.
        ''' </summary>
        Private Sub OnCuponesSearchOperationCompleted(ByVal arg As Object)
            ' No handler means the search result is discarded.
            If (Not (Me.CuponesSearchCompletedEvent) Is Nothing) Then
                ' Unwraps the completion object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the raw reply array to the typed args.
                RaiseEvent CuponesSearchCompleted(Me, New CuponesSearchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.example/sucursal/CuponesAplicar", RequestNamespace:="http://pos.garnevik.example/sucursal", ResponseNamespace:="http://pos.garnevik.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CuponesAplicar(ByVal clv_cupon As Integer, ByVal Primarykey As Integer, ByRef Message As String) As Boolean
            ' clv_cupon and Primarykey are Integers here, unlike the String keys of the record
            ' calls. Message is sent in the request even though its value is replaced from the
            ' reply.
            Dim results() As Object = Me.Invoke("CuponesAplicar", New Object() {clv_cupon, Primarykey, Message})
            ' Slot 1 overwrites the caller's Message, so the service's text reaches the caller
            ' whether the return is True or False.
            Message = CType(results(1),String)
            ' Slot 0 is the Boolean outcome; a Nothing there would read as False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CuponesAplicarAsync(ByVal clv_cupon As Integer, ByVal Primarykey As Integer, ByVal Message As String)
            ' Forwards with a Nothing userState; Message is ByVal in the async overloads, so the
            ' reply text is available only in the event args.
            Me.CuponesAplicarAsync(clv_cupon, Primarykey, Message, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CuponesAplicarAsync(ByVal clv_cupon As Integer, ByVal Primarykey As Integer, ByVal Message As String, ByVal userState As Object)
            ' Creates the apply-coupon delegate on first use.
            If (Me.CuponesAplicarOperationCompleted Is Nothing) Then
                ' Binds the apply-coupon handler.
                Me.CuponesAplicarOperationCompleted = AddressOf Me.OnCuponesAplicarOperationCompleted
            End If
            ' Sends the same three-element array as the blocking call, with the Integers boxed in
            ' order.
            Me.InvokeAsync("CuponesAplicar", New Object() {clv_cupon, Primarykey, Message}, Me.CuponesAplicarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CuponesAplicarCompleted, whose args receive both the Boolean and the returned
        ''' message.
        ''' </summary>
        Private Sub OnCuponesAplicarOperationCompleted(ByVal arg As Object)
            ' Without subscribers, the outcome and the message are dropped.
            If (Not (Me.CuponesAplicarCompletedEvent) Is Nothing) Then
                ' Unwraps the base-class completion object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded, so handlers must check them before reading
                ' the outcome.
                RaiseEvent CuponesAplicarCompleted(Me, New CuponesAplicarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.example/sucursal/CuponesCancelar", RequestNamespace:="http://pos.garnevik.example/sucursal", ResponseNamespace:="http://pos.garnevik.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CuponesCancelar(ByVal clv_cupon As Integer, ByVal Primarykey As Integer, ByRef Message As String) As Boolean
            ' The argument layout matches CuponesAplicar: two Integers, then Message.
            Dim results() As Object = Me.Invoke("CuponesCancelar", New Object() {clv_cupon, Primarykey, Message})
            ' The caller's Message is replaced by the text from slot 1.
            Message = CType(results(1),String)
            ' Returns the Boolean from slot 0.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CuponesCancelarAsync(ByVal clv_cupon As Integer, ByVal Primarykey As Integer, ByVal Message As String)
            ' Forwards with a Nothing userState.
            Me.CuponesCancelarAsync(clv_cupon, Primarykey, Message, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CuponesCancelarAsync(ByVal clv_cupon As Integer, ByVal Primarykey As Integer, ByVal Message As String, ByVal userState As Object)
            ' Creates the cancel-coupon delegate once.
            If (Me.CuponesCancelarOperationCompleted Is Nothing) Then
                ' Binds the cancel-coupon handler.
                Me.CuponesCancelarOperationCompleted = AddressOf Me.OnCuponesCancelarOperationCompleted
            End If
            ' Starts the cancellation call and returns; the outcome comes through the event.
            Me.InvokeAsync("CuponesCancelar", New Object() {clv_cupon, Primarykey, Message}, Me.CuponesCancelarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CuponesCancelarCompleted when the call ends.
        ''' </summary>
        Private Sub OnCuponesCancelarOperationCompleted(ByVal arg As Object)
            ' A reply with no subscriber is discarded.
            If (Not (Me.CuponesCancelarCompletedEvent) Is Nothing) Then
                ' Unwraps the completion object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the full reply array, including the returned message, to the typed args.
                RaiseEvent CuponesCancelarCompleted(Me, New CuponesCancelarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.example/sucursal/GetReportInfo", RequestNamespace:="http://pos.garnevik.example/sucursal", ResponseNamespace:="http://pos.garnevik.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetReportInfo(ByVal clv_reporte As Long) As System.Data.DataSet
            ' clv_reporte is a Long and is sent as a 64-bit value, with no narrowing on the
            ' client.
            Dim results() As Object = Me.Invoke("GetReportInfo", New Object() {clv_reporte})
            ' Slot 0 holds the report information data set, or Nothing if the reply has none.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetReportInfoAsync(ByVal clv_reporte As Long)
            ' Forwards with a Nothing userState.
            Me.GetReportInfoAsync(clv_reporte, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetReportInfoAsync(ByVal clv_reporte As Long, ByVal userState As Object)
            ' Creates the report-info delegate on first use.
            If (Me.GetReportInfoOperationCompleted Is Nothing) Then
                ' Binds the report-info handler.
                Me.GetReportInfoOperationCompleted = AddressOf Me.OnGetReportInfoOperationCompleted
            End If
            ' Boxes the Long into the argument array and starts the call.
            Me.InvokeAsync("GetReportInfo", New Object() {clv_reporte}, Me.GetReportInfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetReportInfoCompleted when the report-info call finishes.
        ''' </summary>
        Private Sub OnGetReportInfoOperationCompleted(ByVal arg As Object)
            ' Skipped when no handler is attached.
            If (Not (Me.GetReportInfoCompletedEvent) Is Nothing) Then
                ' Unwraps the completion object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the reply array and state unchanged.
                RaiseEvent GetReportInfoCompleted(Me, New GetReportInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.example/sucursal/GetReportSource", RequestNamespace:="http://pos.garnevik.example/sucursal", ResponseNamespace:="http://pos.garnevik.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetReportSource(ByVal procedure As String, ByRef strMensaje As String) As System.Data.DataSet
            ' Sends procedure and strMensaje in that order. Since only strMensaje is ByRef, the
            ' reply holds the data set in slot 0 and the message in slot 1.
            Dim results() As Object = Me.Invoke("GetReportSource", New Object() {procedure, strMensaje})
            ' strMensaje is overwritten before the return, so the caller sees the service's
            ' message even if slot 0 turns out to be Nothing.
            strMensaje = CType(results(1),String)
            ' Slot 0 is the returned data set.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetReportSourceAsync(ByVal procedure As String, ByVal strMensaje As String)
            ' Forwards with a Nothing userState; strMensaje is ByVal here, so the reply message is
            ' in the event args only.
            Me.GetReportSourceAsync(procedure, strMensaje, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetReportSourceAsync(ByVal procedure As String, ByVal strMensaje As String, ByVal userState As Object)
            ' Creates the report-source delegate once per instance.
            If (Me.GetReportSourceOperationCompleted Is Nothing) Then
                ' Binds the report-source handler.
                Me.GetReportSourceOperationCompleted = AddressOf Me.OnGetReportSourceOperationCompleted
            End If
            ' Sends the same two strings as the blocking form.
            Me.InvokeAsync("GetReportSource", New Object() {procedure, strMensaje}, Me.GetReportSourceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetReportSourceCompleted with both the data set and the message inside Results.
        ''' </summary>
        Private Sub OnGetReportSourceOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the data set and the message are both dropped.
            If (Not (Me.GetReportSourceCompletedEvent) Is Nothing) Then
                ' Unwraps the completion object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers must check Error and Cancelled before reading the results.
                RaiseEvent GetReportSourceCompleted(Me, New GetReportSourceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.example/sucursal/JornadasGetDataSet", RequestNamespace:="http://pos.garnevik.example/sucursal", ResponseNamespace:="http://pos.garnevik.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function JornadasGetDataSet(ByVal FilterCriteria As String) As System.Data.DataSet
            ' Sends the Jornadas filter as the single argument, exactly as given.
            Dim results() As Object = Me.Invoke("JornadasGetDataSet", New Object() {FilterCriteria})
            ' Slot 0 holds the data set, or Nothing if the reply has none.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub JornadasGetDataSetAsync(ByVal FilterCriteria As String)
            ' Forwards with a Nothing userState.
            Me.JornadasGetDataSetAsync(FilterCriteria, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub JornadasGetDataSetAsync(ByVal FilterCriteria As String, ByVal userState As Object)
            ' Creates the Jornadas list delegate on first use.
            If (Me.JornadasGetDataSetOperationCompleted Is Nothing) Then
                ' Binds the Jornadas list handler.
                Me.JornadasGetDataSetOperationCompleted = AddressOf Me.OnJornadasGetDataSetOperationCompleted
            End If
            ' Starts the call and returns immediately.
            Me.InvokeAsync("JornadasGetDataSet", New Object() {FilterCriteria}, Me.JornadasGetDataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises JornadasGetDataSetCompleted once the call ends.
        ''' </summary>
        Private Sub OnJornadasGetDataSetOperationCompleted(ByVal arg As Object)
            ' Skipped when no handler is attached.
            If (Not (Me.JornadasGetDataSetCompletedEvent) Is Nothing) Then
                ' Unwraps the completion object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the reply array and state.
                RaiseEvent JornadasGetDataSetCompleted(Me, New JornadasGetDataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.example/sucursal/JornadasGetRecord", RequestNamespace:="http://pos.garnevik.example/sucursal", ResponseNamespace:="http://pos.garnevik.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function JornadasGetRecord(ByVal PrimaryKey As String) As System.Data.DataSet
            ' Fetches one Jornadas record by its string key.
            Dim results() As Object = Me.Invoke("JornadasGetRecord", New Object() {PrimaryKey})
            ' A missing data set becomes Nothing after the cast.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub JornadasGetRecordAsync(ByVal PrimaryKey As String)
            ' Forwards with a Nothing userState.
            Me.JornadasGetRecordAsync(PrimaryKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub JornadasGetRecordAsync(ByVal PrimaryKey As String, ByVal userState As Object)
            ' Shares one delegate across async Jornadas record fetches.
            If (Me.JornadasGetRecordOperationCompleted Is Nothing) Then
                ' Binds the Jornadas record handler.
                Me.JornadasGetRecordOperationCompleted = AddressOf Me.OnJornadasGetRecordOperationCompleted
            End If
            ' Sends the key and returns; the record arrives through the event.
            Me.InvokeAsync("JornadasGetRecord", New Object() {PrimaryKey}, Me.JornadasGetRecordOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises JornadasGetRecordCompleted for subscribers.
        ''' </summary>
        Private Sub OnJornadasGetRecordOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the record is discarded.
            If (Not (Me.JornadasGetRecordCompletedEvent) Is Nothing) Then
                ' Unwraps the completion object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the reply array to the typed args.
                RaiseEvent JornadasGetRecordCompleted(Me, New JornadasGetRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.example/sucursal/JornadasSaveDataSet", RequestNamespace:="http://pos.garnevik.example/sucursal", ResponseNamespace:="http://pos.garnevik.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function JornadasSaveDataSet(ByRef ds As System.Data.DataSet) As Integer
            ' Sends the Jornadas data set and waits for the service's version of it.
            Dim results() As Object = Me.Invoke("JornadasSaveDataSet", New Object() {ds})
            ' The caller's ds now refers to the data set from slot 1.
            ds = CType(results(1),System.Data.DataSet)
            ' Returns the Integer from slot 0; a Nothing there would give 0.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub JornadasSaveDataSetAsync(ByVal ds As System.Data.DataSet)
            ' Forwards with a Nothing userState; ds is ByVal, so the caller's variable is not
            ' replaced.
            Me.JornadasSaveDataSetAsync(ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub JornadasSaveDataSetAsync(ByVal ds As System.Data.DataSet, ByVal userState As Object)
            ' Creates the Jornadas save delegate on first use.
            If (Me.JornadasSaveDataSetOperationCompleted Is Nothing) Then
                ' Binds the Jornadas save handler.
                Me.JornadasSaveDataSetOperationCompleted = AddressOf Me.OnJornadasSaveDataSetOperationCompleted
            End If
            ' The returned data set is available only through the completion event args.
            Me.InvokeAsync("JornadasSaveDataSet", New Object() {ds}, Me.JornadasSaveDataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises JornadasSaveDataSetCompleted with both results in the Results array.
        ''' </summary>
        Private Sub OnJornadasSaveDataSetOperationCompleted(ByVal arg As Object)
            ' Without subscribers, the save results are lost.
            If (Not (Me.JornadasSaveDataSetCompletedEvent) Is Nothing) Then
                ' Unwraps the completion object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards Error and Cancelled, which handlers must check before using the
                ' results.
                RaiseEvent JornadasSaveDataSetCompleted(Me, New JornadasSaveDataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.example/sucursal/IncidenciasGetDataSet", RequestNamespace:="http://pos.garnevik.example/sucursal", ResponseNamespace:="http://pos.garnevik.example/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IncidenciasGetDataSet(ByVal FilterCriteria As String) As System.Data.DataSet
            ' Blocks until the reply is read, sending the Incidencias filter unchanged; faults
            ' surface as exceptions.
            Dim results() As Object = Me.Invoke("IncidenciasGetDataSet", New Object() {FilterCriteria})
            ' Slot 0 holds the data set, or Nothing if the reply carries none.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
    End Class
    
End Namespace
