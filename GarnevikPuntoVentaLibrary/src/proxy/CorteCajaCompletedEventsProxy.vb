' Completion plumbing for the asynchronous Incidencias Cancelar and Validate calls: each delegate
' receives the sender and the event args, and each args class wraps the raw results array of its
' call. Both classes read the same layout, a Boolean at index 0 and a message string at index 1.
' Each getter raises any stored error or cancellation before reading, so a handler must check
' Error or Cancelled first or catch the exception.
Namespace proxy

    ''' <summary>
    ''' Typed to the base AsyncCompletedEventArgs, so handlers must cast e to
    ''' IncidenciasCancelarCompletedEventArgs to reach Result and Mensaje.
    ''' </summary>
    Public Delegate Sub IncidenciasCancelarCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class IncidenciasCancelarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Raw call outputs in positional order, kept as the same array reference passed to the
        ''' constructor.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result As Boolean
            Get
                ' Throws TargetInvocationException wrapping Error if the call failed, or
                ' InvalidOperationException if it was cancelled.
                Me.RaiseExceptionIfNecessary()
                Return CBool(Me.results(0))
            End Get
        End Property

        Public ReadOnly Property Mensaje As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CStr(Me.results(1))
            End Get
        End Property

    End Class

    Public Delegate Sub IncidenciasValidateCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class IncidenciasValidateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                Return CBool(Me.results(0))
            End Get
        End Property

        Public ReadOnly Property Mensaje As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CStr(Me.results(1))
            End Get
        End Property

    End Class

End Namespace
