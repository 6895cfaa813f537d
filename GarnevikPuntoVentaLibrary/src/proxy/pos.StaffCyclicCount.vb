' Gives callers a SOAP client for remote operations on incidents, vacations, personnel, branches,
' attendance and cyclic inventory counts. Each blocking function passes an operation name and a
' positional argument array to the inherited Invoke, then unpacks the reply array. Slot 0 of that
' array is the return value and later slots hold the ByRef outputs in declaration order. Each
' asynchronous overload pair ends in one overload that creates a per-operation completion delegate
' once, stores it in a field and calls InvokeAsync. When a call finishes, a private handler wraps
' the base class's InvokeCompletedEventArgs in an operation-specific args object and raises the
' matching Completed event, but only when a handler is attached.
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
        
        '''<remarks/>
        Public Overloads Sub IncidenciasGetDataSetAsync(ByVal FilterCriteria As String)
            ' Calls made through this overload reach the completion event with Nothing as
            ' UserState, so handlers cannot tell them apart from one another.
            Me.IncidenciasGetDataSetAsync(FilterCriteria, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IncidenciasGetDataSetAsync(ByVal FilterCriteria As String, ByVal userState As Object)
            ' The delegate is built on the first asynchronous call and kept in this field for
            ' every later call on the same proxy instance, so all pending IncidenciasGetDataSet
            ' calls share one completion handler.
            If (Me.IncidenciasGetDataSetOperationCompleted Is Nothing) Then
                ' AddressOf binds the handler to this instance, so completions come back through
                ' this proxy's own events and not those of another instance.
                Me.IncidenciasGetDataSetOperationCompleted = AddressOf Me.OnIncidenciasGetDataSetOperationCompleted
            End If
            ' InvokeAsync returns at once. The outcome, including any fault, arrives later through
            ' the delegate rather than as an exception here. The argument array is matched to the
            ' remote parameters by position.
            Me.InvokeAsync("IncidenciasGetDataSet", New Object() {FilterCriteria}, Me.IncidenciasGetDataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the base class reports that an IncidenciasGetDataSet call has finished. arg is
        ''' typed Object because the callback delegate takes a single Object parameter.
        ''' </summary>
        Private Sub OnIncidenciasGetDataSetOperationCompleted(ByVal arg As Object)
            ' IncidenciasGetDataSetCompletedEvent is the backing field that VB creates for the
            ' IncidenciasGetDataSetCompleted event. It is Nothing while no handler is attached,
            ' and in that case the finished call's result is dropped without notice.
            If (Not (Me.IncidenciasGetDataSetCompletedEvent) Is Nothing) Then
                ' The cast throws InvalidCastException if arg is any other type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchecked. A failed
                ' or cancelled call still raises the event, with Error or Cancelled set for the
                ' handler to inspect.
                RaiseEvent IncidenciasGetDataSetCompleted(Me, New IncidenciasGetDataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/IncidenciasGetRecord", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IncidenciasGetRecord(ByVal PrimaryKey As String) As System.Data.DataSet
            ' Blocks until the reply arrives. A SOAP fault or a transport failure surfaces as an
            ' exception from Invoke, not as a return value.
            Dim results() As Object = Me.Invoke("IncidenciasGetRecord", New Object() {PrimaryKey})
            ' If the reply carries no DataSet, CType yields Nothing, so callers must check for
            ' Nothing before reading tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IncidenciasGetRecordAsync(ByVal PrimaryKey As String)
            ' Forwards with a Nothing userState, so completion handlers see no per-call token for
            ' this request.
            Me.IncidenciasGetRecordAsync(PrimaryKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IncidenciasGetRecordAsync(ByVal PrimaryKey As String, ByVal userState As Object)
            ' Uses the same lazy, shared-delegate setup as the other operations. Only the first
            ' call creates the delegate, and later calls reuse it.
            If (Me.IncidenciasGetRecordOperationCompleted Is Nothing) Then
                Me.IncidenciasGetRecordOperationCompleted = AddressOf Me.OnIncidenciasGetRecordOperationCompleted
            End If
            ' PrimaryKey is sent as a string here. IncidenciasGetReporteVacaciones, by contrast,
            ' takes an Integer key.
            Me.InvokeAsync("IncidenciasGetRecord", New Object() {PrimaryKey}, Me.IncidenciasGetRecordOperationCompleted, userState)
        End Sub
        
        Private Sub OnIncidenciasGetRecordOperationCompleted(ByVal arg As Object)
            ' Raises nothing when no handler is attached to IncidenciasGetRecordCompleted.
            If (Not (Me.IncidenciasGetRecordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the raw results array inside the event args; slot 0 of that
                ' array is the DataSet.
                RaiseEvent IncidenciasGetRecordCompleted(Me, New IncidenciasGetRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/IncidenciasSaveDataSet", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IncidenciasSaveDataSet(ByRef ds As System.Data.DataSet) As Integer
            ' The DataSet travels out in the request and another comes back in the reply.
            ' results(0) is the Integer return value and results(1) is the value for the ByRef ds.
            Dim results() As Object = Me.Invoke("IncidenciasSaveDataSet", New Object() {ds})
            ' Assigning to ds replaces the caller's variable with the DataSet read from the reply.
            ' The object originally passed in is not updated, and any other references to it still
            ' see the old contents.
            ds = CType(results(1),System.Data.DataSet)
            ' CType(Nothing, Integer) yields 0, so a reply without a return value looks the same
            ' as a returned 0.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IncidenciasSaveDataSetAsync(ByVal ds As System.Data.DataSet)
            ' The asynchronous form takes ds ByVal. The replacement DataSet that the blocking form
            ' writes back is available only through the completed event's results.
            Me.IncidenciasSaveDataSetAsync(ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IncidenciasSaveDataSetAsync(ByVal ds As System.Data.DataSet, ByVal userState As Object)
            ' Creates the completion delegate once per proxy instance. Every asynchronous save
            ' then reuses it.
            If (Me.IncidenciasSaveDataSetOperationCompleted Is Nothing) Then
                Me.IncidenciasSaveDataSetOperationCompleted = AddressOf Me.OnIncidenciasSaveDataSetOperationCompleted
            End If
            ' The same ds instance is placed in the argument array. Changes made to it before
            ' serialization begins would be part of the request.
            Me.InvokeAsync("IncidenciasSaveDataSet", New Object() {ds}, Me.IncidenciasSaveDataSetOperationCompleted, userState)
        End Sub
        
        Private Sub OnIncidenciasSaveDataSetOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the save still runs on the server, but its Integer result
            ' and returned DataSet are discarded here.
            If (Not (Me.IncidenciasSaveDataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' For this operation the wrapped results array holds the Integer in slot 0 and the
                ' returned DataSet in slot 1.
                RaiseEvent IncidenciasSaveDataSetCompleted(Me, New IncidenciasSaveDataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/IncidenciasProcesar", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IncidenciasProcesar(ByVal ID As Integer, ByRef strMensaje As String, ByRef HasToPrint As Boolean, ByVal Observaciones As String) As ProcessResult
            ' Argument order must match the remote parameters: ID, strMensaje, HasToPrint,
            ' Observaciones. strMensaje and HasToPrint are sent with their current values and also
            ' read back.
            Dim results() As Object = Me.Invoke("IncidenciasProcesar", New Object() {ID, strMensaje, HasToPrint, Observaciones})
            ' The reply array is laid out as {return value, strMensaje, HasToPrint}; Observaciones
            ' is input only and has no slot. For example, a reply of {result, "text", True} sets
            ' strMensaje to "text" and HasToPrint to True.
            strMensaje = CType(results(1),String)
            ' CType(Nothing, Boolean) yields False, so an absent flag reads as False.
            HasToPrint = CType(results(2),Boolean)
            ' The return value is cast last, after both ByRef outputs are written. If this cast
            ' throws, the caller's strMensaje and HasToPrint have already been replaced.
            Return CType(results(0),ProcessResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IncidenciasProcesarAsync(ByVal ID As Integer, ByVal strMensaje As String, ByVal HasToPrint As Boolean, ByVal Observaciones As String)
            ' This overload takes strMensaje and HasToPrint ByVal. Their updated values reach
            ' callers only through slots 1 and 2 of the completed event's results.
            Me.IncidenciasProcesarAsync(ID, strMensaje, HasToPrint, Observaciones, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IncidenciasProcesarAsync(ByVal ID As Integer, ByVal strMensaje As String, ByVal HasToPrint As Boolean, ByVal Observaciones As String, ByVal userState As Object)
            ' The delegate field is per operation, so it does not interfere with the delegates of
            ' the other operations on the same proxy.
            If (Me.IncidenciasProcesarOperationCompleted Is Nothing) Then
                Me.IncidenciasProcesarOperationCompleted = AddressOf Me.OnIncidenciasProcesarOperationCompleted
            End If
            ' The argument array is built in the same order as in the blocking call, so both paths
            ' send identical requests.
            Me.InvokeAsync("IncidenciasProcesar", New Object() {ID, strMensaje, HasToPrint, Observaciones}, Me.IncidenciasProcesarOperationCompleted, userState)
        End Sub
        
        Private Sub OnIncidenciasProcesarOperationCompleted(ByVal arg As Object)
            ' No handler means no notification; the server-side processing is not affected.
            If (Not (Me.IncidenciasProcesarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array the handler receives has the same layout as in the blocking
                ' call: {return value, strMensaje, HasToPrint}.
                RaiseEvent IncidenciasProcesarCompleted(Me, New IncidenciasProcesarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/IncidenciasCancelar", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IncidenciasCancelar(ByVal ID As Integer, ByVal clv_usuario As Long, ByVal Motivo As String, ByRef Mensaje As String) As Boolean
            ' clv_usuario is boxed as a Long in the argument array. Mensaje is sent as input and
            ' is also overwritten from the reply.
            Dim results() As Object = Me.Invoke("IncidenciasCancelar", New Object() {ID, clv_usuario, Motivo, Mensaje})
            ' results(1) carries the message from the reply. It is assigned before the Boolean
            ' cast, so the message is updated even if that cast fails.
            Mensaje = CType(results(1),String)
            ' A reply without a Boolean return value reads as False through CType.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IncidenciasCancelarAsync(ByVal ID As Integer, ByVal clv_usuario As Long, ByVal Motivo As String, ByVal Mensaje As String)
            ' Forwards with a Nothing userState; Mensaje is passed by value, so the caller's
            ' variable is never updated on this path.
            Me.IncidenciasCancelarAsync(ID, clv_usuario, Motivo, Mensaje, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IncidenciasCancelarAsync(ByVal ID As Integer, ByVal clv_usuario As Long, ByVal Motivo As String, ByVal Mensaje As String, ByVal userState As Object)
            ' The delegate is created on first use and shared by all later cancel calls on this
            ' instance.
            If (Me.IncidenciasCancelarOperationCompleted Is Nothing) Then
                Me.IncidenciasCancelarOperationCompleted = AddressOf Me.OnIncidenciasCancelarOperationCompleted
            End If
            ' Argument order is ID, clv_usuario, Motivo, Mensaje, the same as in the blocking
            ' form.
            Me.InvokeAsync("IncidenciasCancelar", New Object() {ID, clv_usuario, Motivo, Mensaje}, Me.IncidenciasCancelarOperationCompleted, userState)
        End Sub
        
        Private Sub OnIncidenciasCancelarOperationCompleted(ByVal arg As Object)
            ' Completion is dropped when IncidenciasCancelarCompleted has no subscribers.
            If (Not (Me.IncidenciasCancelarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler finds the Boolean outcome in slot 0 of the results and the returned
                ' message in slot 1.
                RaiseEvent IncidenciasCancelarCompleted(Me, New IncidenciasCancelarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/IncidenciasValidate", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IncidenciasValidate(ByVal ID As Integer, ByRef Mensaje As String) As Boolean
            ' Mensaje goes out with its current value. The reply's slot 1 replaces it, so the
            ' caller's variable is overwritten whether validation passes or not.
            Dim results() As Object = Me.Invoke("IncidenciasValidate", New Object() {ID, Mensaje})
            Mensaje = CType(results(1),String)
            ' False comes back both when validation fails and when the reply has no Boolean value,
            ' since CType maps Nothing to False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IncidenciasValidateAsync(ByVal ID As Integer, ByVal Mensaje As String)
            ' Mensaje is passed by value, so the caller's variable is left unchanged; the returned
            ' message is in the event's results.
            Me.IncidenciasValidateAsync(ID, Mensaje, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IncidenciasValidateAsync(ByVal ID As Integer, ByVal Mensaje As String, ByVal userState As Object)
            ' The completion delegate is stored once and reused for every later validate call.
            If (Me.IncidenciasValidateOperationCompleted Is Nothing) Then
                Me.IncidenciasValidateOperationCompleted = AddressOf Me.OnIncidenciasValidateOperationCompleted
            End If
            ' The two-element array matches the remote parameters ID and Mensaje by position.
            Me.InvokeAsync("IncidenciasValidate", New Object() {ID, Mensaje}, Me.IncidenciasValidateOperationCompleted, userState)
        End Sub
        
        Private Sub OnIncidenciasValidateOperationCompleted(ByVal arg As Object)
            ' Nothing is raised without a subscriber to IncidenciasValidateCompleted.
            If (Not (Me.IncidenciasValidateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array the handler receives is laid out as {Boolean outcome,
                ' message}.
                RaiseEvent IncidenciasValidateCompleted(Me, New IncidenciasValidateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/VacacionesSaveDataSet", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VacacionesSaveDataSet(ByRef ds As System.Data.DataSet) As Integer
            ' Follows the same round-trip as the other DataSet saves: the DataSet is sent, an
            ' Integer comes back in slot 0, and a replacement DataSet comes back in slot 1.
            Dim results() As Object = Me.Invoke("VacacionesSaveDataSet", New Object() {ds})
            ' The caller's ds now refers to the DataSet from the reply, not the one that was sent.
            ds = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VacacionesSaveDataSetAsync(ByVal ds As System.Data.DataSet)
            ' ds is ByVal in the asynchronous forms, so the caller's variable keeps the DataSet
            ' that was sent.
            Me.VacacionesSaveDataSetAsync(ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VacacionesSaveDataSetAsync(ByVal ds As System.Data.DataSet, ByVal userState As Object)
            ' The completion delegate is built on the first asynchronous save and reused
            ' afterwards.
            If (Me.VacacionesSaveDataSetOperationCompleted Is Nothing) Then
                Me.VacacionesSaveDataSetOperationCompleted = AddressOf Me.OnVacacionesSaveDataSetOperationCompleted
            End If
            Me.InvokeAsync("VacacionesSaveDataSet", New Object() {ds}, Me.VacacionesSaveDataSetOperationCompleted, userState)
        End Sub
        
        Private Sub OnVacacionesSaveDataSetOperationCompleted(ByVal arg As Object)
            ' A completed save with no subscriber raises nothing.
            If (Not (Me.VacacionesSaveDataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler finds the Integer in slot 0 of the results and the returned DataSet
                ' in slot 1.
                RaiseEvent VacacionesSaveDataSetCompleted(Me, New VacacionesSaveDataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/IncidenciasGetReporteVacaciones", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IncidenciasGetReporteVacaciones(ByVal PrimaryKey As Integer) As System.Data.DataSet
            ' The key is an Integer, unlike the string keys of IncidenciasGetRecord and
            ' GetPersonalRecord, and is boxed as Integer in the arguments.
            Dim results() As Object = Me.Invoke("IncidenciasGetReporteVacaciones", New Object() {PrimaryKey})
            ' A missing DataSet in the reply gives Nothing rather than an empty DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IncidenciasGetReporteVacacionesAsync(ByVal PrimaryKey As Integer)
            ' Delegates to the userState overload with Nothing.
            Me.IncidenciasGetReporteVacacionesAsync(PrimaryKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IncidenciasGetReporteVacacionesAsync(ByVal PrimaryKey As Integer, ByVal userState As Object)
            ' The completion delegate is created once and shared by later calls for this
            ' operation.
            If (Me.IncidenciasGetReporteVacacionesOperationCompleted Is Nothing) Then
                Me.IncidenciasGetReporteVacacionesOperationCompleted = AddressOf Me.OnIncidenciasGetReporteVacacionesOperationCompleted
            End If
            Me.InvokeAsync("IncidenciasGetReporteVacaciones", New Object() {PrimaryKey}, Me.IncidenciasGetReporteVacacionesOperationCompleted, userState)
        End Sub
        
        Private Sub OnIncidenciasGetReporteVacacionesOperationCompleted(ByVal arg As Object)
            If (Not (Me.IncidenciasGetReporteVacacionesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler finds the report DataSet in slot 0 of the results.
                RaiseEvent IncidenciasGetReporteVacacionesCompleted(Me, New IncidenciasGetReporteVacacionesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/GetPersonalRecord", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPersonalRecord(ByVal PrimaryKey As String) As System.Data.DataSet
            ' Single string argument; the reply's only slot is the DataSet.
            Dim results() As Object = Me.Invoke("GetPersonalRecord", New Object() {PrimaryKey})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPersonalRecordAsync(ByVal PrimaryKey As String)
            ' Forwards with Nothing as userState.
            Me.GetPersonalRecordAsync(PrimaryKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPersonalRecordAsync(ByVal PrimaryKey As String, ByVal userState As Object)
            ' The delegate is created lazily on the first asynchronous call.
            If (Me.GetPersonalRecordOperationCompleted Is Nothing) Then
                Me.GetPersonalRecordOperationCompleted = AddressOf Me.OnGetPersonalRecordOperationCompleted
            End If
            Me.InvokeAsync("GetPersonalRecord", New Object() {PrimaryKey}, Me.GetPersonalRecordOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPersonalRecordOperationCompleted(ByVal arg As Object)
            ' Skips raising when GetPersonalRecordCompleted has no handler.
            If (Not (Me.GetPersonalRecordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPersonalRecordCompleted(Me, New GetPersonalRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/GetPersonalDataSet", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPersonalDataSet(ByVal Sucursal As Integer, ByVal FilterCriteria As String) As System.Data.DataSet
            ' Order matters: Sucursal comes first and FilterCriteria second, matching the remote
            ' parameters.
            Dim results() As Object = Me.Invoke("GetPersonalDataSet", New Object() {Sucursal, FilterCriteria})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPersonalDataSetAsync(ByVal Sucursal As Integer, ByVal FilterCriteria As String)
            ' Forwards both filters unchanged and passes Nothing as userState.
            Me.GetPersonalDataSetAsync(Sucursal, FilterCriteria, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPersonalDataSetAsync(ByVal Sucursal As Integer, ByVal FilterCriteria As String, ByVal userState As Object)
            ' The same one-time delegate creation as the other operations.
            If (Me.GetPersonalDataSetOperationCompleted Is Nothing) Then
                Me.GetPersonalDataSetOperationCompleted = AddressOf Me.OnGetPersonalDataSetOperationCompleted
            End If
            Me.InvokeAsync("GetPersonalDataSet", New Object() {Sucursal, FilterCriteria}, Me.GetPersonalDataSetOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPersonalDataSetOperationCompleted(ByVal arg As Object)
            ' Results are discarded when there is no subscriber.
            If (Not (Me.GetPersonalDataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPersonalDataSetCompleted(Me, New GetPersonalDataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/GetSucursales", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSucursales() As System.Data.DataSet
            ' New Object(-1) {} is a zero-length array, because VB array bounds are upper bounds
            ' and an upper bound of -1 gives no elements. The request therefore carries no
            ' parameters.
            Dim results() As Object = Me.Invoke("GetSucursales", New Object(-1) {})
            ' Slot 0 is still the return value even though no arguments were sent.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSucursalesAsync()
            ' The only argument forwarded is Nothing, which becomes the userState.
            Me.GetSucursalesAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSucursalesAsync(ByVal userState As Object)
            If (Me.GetSucursalesOperationCompleted Is Nothing) Then
                Me.GetSucursalesOperationCompleted = AddressOf Me.OnGetSucursalesOperationCompleted
            End If
            ' The empty argument array matches the blocking call, so both paths send the same
            ' parameterless request.
            Me.InvokeAsync("GetSucursales", New Object(-1) {}, Me.GetSucursalesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSucursalesOperationCompleted(ByVal arg As Object)
            ' No subscriber means the completed call is dropped.
            If (Not (Me.GetSucursalesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSucursalesCompleted(Me, New GetSucursalesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/GetAsistenciaPersonalXFecha", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAsistenciaPersonalXFecha(ByVal fecha As Date, ByVal person As Integer) As System.Data.DataSet
            ' fecha is sent first and person second; the Date is passed boxed as a Date value.
            Dim results() As Object = Me.Invoke("GetAsistenciaPersonalXFecha", New Object() {fecha, person})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAsistenciaPersonalXFechaAsync(ByVal fecha As Date, ByVal person As Integer)
            ' Forwards the date and person with Nothing as userState.
            Me.GetAsistenciaPersonalXFechaAsync(fecha, person, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAsistenciaPersonalXFechaAsync(ByVal fecha As Date, ByVal person As Integer, ByVal userState As Object)
            ' The completion delegate is created once and kept for later calls.
            If (Me.GetAsistenciaPersonalXFechaOperationCompleted Is Nothing) Then
                Me.GetAsistenciaPersonalXFechaOperationCompleted = AddressOf Me.OnGetAsistenciaPersonalXFechaOperationCompleted
            End If
            Me.InvokeAsync("GetAsistenciaPersonalXFecha", New Object() {fecha, person}, Me.GetAsistenciaPersonalXFechaOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAsistenciaPersonalXFechaOperationCompleted(ByVal arg As Object)
            ' The event is raised only when a handler is attached.
            If (Not (Me.GetAsistenciaPersonalXFechaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAsistenciaPersonalXFechaCompleted(Me, New GetAsistenciaPersonalXFechaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/InventarioCiclicoGetRecord", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InventarioCiclicoGetRecord(ByVal PrimaryKey As Integer, ByVal Sucursal As Integer, ByVal Almacen As String) As System.Data.DataSet
            ' Three positional arguments: PrimaryKey, Sucursal and Almacen. Swapping the two
            ' Integers would compile but send the wrong values.
            Dim results() As Object = Me.Invoke("InventarioCiclicoGetRecord", New Object() {PrimaryKey, Sucursal, Almacen})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub InventarioCiclicoGetRecordAsync(ByVal PrimaryKey As Integer, ByVal Sucursal As Integer, ByVal Almacen As String)
            ' Passes all three keys through unchanged, with Nothing as userState.
            Me.InventarioCiclicoGetRecordAsync(PrimaryKey, Sucursal, Almacen, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub InventarioCiclicoGetRecordAsync(ByVal PrimaryKey As Integer, ByVal Sucursal As Integer, ByVal Almacen As String, ByVal userState As Object)
            ' The delegate for this operation is created on first use.
            If (Me.InventarioCiclicoGetRecordOperationCompleted Is Nothing) Then
                Me.InventarioCiclicoGetRecordOperationCompleted = AddressOf Me.OnInventarioCiclicoGetRecordOperationCompleted
            End If
            Me.InvokeAsync("InventarioCiclicoGetRecord", New Object() {PrimaryKey, Sucursal, Almacen}, Me.InventarioCiclicoGetRecordOperationCompleted, userState)
        End Sub
        
        Private Sub OnInventarioCiclicoGetRecordOperationCompleted(ByVal arg As Object)
            ' Completion with no handler is ignored.
            If (Not (Me.InventarioCiclicoGetRecordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InventarioCiclicoGetRecordCompleted(Me, New InventarioCiclicoGetRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/InventarioCiclicoGetTableDataSet", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InventarioCiclicoGetTableDataSet(ByVal Sucursal As Integer, ByVal FilterCriteria As String) As System.Data.DataSet
            ' Sucursal precedes FilterCriteria, as in GetPersonalDataSet.
            Dim results() As Object = Me.Invoke("InventarioCiclicoGetTableDataSet", New Object() {Sucursal, FilterCriteria})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub InventarioCiclicoGetTableDataSetAsync(ByVal Sucursal As Integer, ByVal FilterCriteria As String)
            ' Forwards with Nothing as userState.
            Me.InventarioCiclicoGetTableDataSetAsync(Sucursal, FilterCriteria, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub InventarioCiclicoGetTableDataSetAsync(ByVal Sucursal As Integer, ByVal FilterCriteria As String, ByVal userState As Object)
            ' The same one-time, per-instance delegate setup.
            If (Me.InventarioCiclicoGetTableDataSetOperationCompleted Is Nothing) Then
                Me.InventarioCiclicoGetTableDataSetOperationCompleted = AddressOf Me.OnInventarioCiclicoGetTableDataSetOperationCompleted
            End If
            Me.InvokeAsync("InventarioCiclicoGetTableDataSet", New Object() {Sucursal, FilterCriteria}, Me.InventarioCiclicoGetTableDataSetOperationCompleted, userState)
        End Sub
        
        Private Sub OnInventarioCiclicoGetTableDataSetOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when InventarioCiclicoGetTableDataSetCompleted has no handler.
            If (Not (Me.InventarioCiclicoGetTableDataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InventarioCiclicoGetTableDataSetCompleted(Me, New InventarioCiclicoGetTableDataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/InventarioCiclicoSave", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InventarioCiclicoSave(ByRef ds As System.Data.DataSet) As Integer
            ' Sends the whole DataSet. The reply holds an Integer in slot 0 and a replacement
            ' DataSet in slot 1.
            Dim results() As Object = Me.Invoke("InventarioCiclicoSave", New Object() {ds})
            ' Replaces the caller's ds with the DataSet from the reply before the Integer is cast.
            ' If that cast fails, ds has already changed.
            ds = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub InventarioCiclicoSaveAsync(ByVal ds As System.Data.DataSet)
            ' ds is ByVal here, so the replacement DataSet appears only in the completed event's
            ' results.
            Me.InventarioCiclicoSaveAsync(ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub InventarioCiclicoSaveAsync(ByVal ds As System.Data.DataSet, ByVal userState As Object)
            ' The completion delegate is created once per proxy instance.
            If (Me.InventarioCiclicoSaveOperationCompleted Is Nothing) Then
                Me.InventarioCiclicoSaveOperationCompleted = AddressOf Me.OnInventarioCiclicoSaveOperationCompleted
            End If
            Me.InvokeAsync("InventarioCiclicoSave", New Object() {ds}, Me.InventarioCiclicoSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnInventarioCiclicoSaveOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the save's outcome is discarded.
            If (Not (Me.InventarioCiclicoSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InventarioCiclicoSaveCompleted(Me, New InventarioCiclicoSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://pos.garnevik.com.mx/sucursal/InventarioCiclicoSaveRecord", RequestNamespace:="http://pos.garnevik.com.mx/sucursal", ResponseNamespace:="http://pos.garnevik.com.mx/sucursal", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InventarioCiclicoSaveRecord(ByRef PrimaryKey As String, ByRef ds As System.Data.DataSet) As Boolean
            ' Both arguments are ByRef. The reply array is laid out as {Boolean return value,
            ' PrimaryKey, ds}, so the key the caller passed may come back different.
            Dim results() As Object = Me.Invoke("InventarioCiclicoSaveRecord", New Object() {PrimaryKey, ds})
            ' PrimaryKey is written before ds. If the DataSet cast on results(2) throws, the
            ' caller's key has already been replaced.
            PrimaryKey = CType(results(1),String)
            ' The caller's ds is swapped for the DataSet from the reply; the original object is
            ' not modified here.
            ds = CType(results(2),System.Data.DataSet)
            ' A reply without a Boolean return value reads as False, even though both ByRef values
            ' were already updated.
            Return CType(results(0),Boolean)
        End Function
    End Class
    
End Namespace
