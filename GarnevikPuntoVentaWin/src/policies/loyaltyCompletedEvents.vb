Namespace policies

    ''' <summary>
    ''' The completion of each asynchronous loyalty operation: the result is slot 0 of the response.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
    Public Delegate Sub HelloWorldCompletedEventHandler(ByVal sender As Object, ByVal e As HelloWorldCompletedEventArgs)

    ''' <summary>
    ''' Holds the outcome of one completed call: error, cancellation and user state go to
    ''' AsyncCompletedEventArgs, and the reply values stay in results. DebuggerStepThrough makes the
    ''' debugger step over these members, and DesignerCategory("code") opens the class in the code
    ''' editor rather than a designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class HelloWorldCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Only element 0 is ever read. The array reference is stored as passed, so later changes
        ''' to the caller's array show through Result.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend means only code in this assembly can build these arguments. The exception and
        ''' cancelled flag passed to the base class are what RaiseExceptionIfNecessary checks before
        ''' any result is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result As String
            Get
                ' Throws InvalidOperationException when the call was cancelled, or a
                ' TargetInvocationException wrapping Error when it failed. The results array is
                ' therefore only indexed after a successful completion.
                Me.RaiseExceptionIfNecessary()
                ' CStr turns a Nothing element into Nothing rather than failing. An empty array
                ' throws IndexOutOfRangeException here instead.
                Return CStr(Me.results(0))
            End Get
        End Property

    End Class

    ''' <summary>
    ''' A handler of this type receives the sender and a GetSaldoCompletedEventArgs whose Result is
    ''' typed as a DataSet.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
    Public Delegate Sub GetSaldoCompletedEventHandler(ByVal sender As Object, ByVal e As GetSaldoCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class GetSaldoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' The userState handed to the base class is whatever token was given when the call was
        ''' started. Handlers can compare it to tell overlapping calls apart.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                ' CType on a reference here is a plain cast: Nothing stays Nothing, and an element
                ' of any other type throws InvalidCastException.
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property

    End Class

    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
    Public Delegate Sub SelectLealtadCompletedEventHandler(ByVal sender As Object, ByVal e As SelectLealtadCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class SelectLealtadCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                ' Each read returns the same DataSet instance held in the array, so every handler
                ' that reads Result shares one object and sees the others' changes to it.
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property

    End Class

    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
    Public Delegate Sub AltaClienteCompletedEventHandler(ByVal sender As Object, ByVal e As AltaClienteCompletedEventArgs)

    ''' <summary>
    ''' Same shape as the other completion classes, but the result is a yes/no value converted from
    ''' element 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class AltaClienteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' CBool turns Nothing into False, so a missing value reads the same as a negative
                ' answer. A number converts by being nonzero, for example 1 gives True and 0 gives
                ' False.
                Return CBool(Me.results(0))
            End Get
        End Property

    End Class

    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
    Public Delegate Sub AplicacionPuntosValidacionCompletedEventHandler(ByVal sender As Object, ByVal e As AplicacionPuntosValidacionCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class AplicacionPuntosValidacionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Because Result throws on a failed or cancelled call, a handler should test e.Error and
        ''' e.Cancelled before reading Result.
        ''' </summary>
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

    End Class

    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
    Public Delegate Sub RenovacionTarjetaCompletedEventHandler(ByVal sender As Object, ByVal e As RenovacionTarjetaCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class RenovacionTarjetaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' The Boolean result is read through the same check-then-convert path as the other Boolean
        ''' completions in this namespace.
        ''' </summary>
        Public ReadOnly Property Result As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                Return CBool(Me.results(0))
            End Get
        End Property

    End Class

    ''' <summary>
    ''' EnviarEmail returns nothing, so its completion carries plain AsyncCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
    Public Delegate Sub EnviarEmailCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    ''' <summary>
    ''' A handler of this type receives GetRemoteClientCompletedEventArgs, whose Result is a DataSet
    ''' or Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
    Public Delegate Sub GetRemoteClientCompletedEventHandler(ByVal sender As Object, ByVal e As GetRemoteClientCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class GetRemoteClientCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                ' An element that is not a DataSet makes this cast throw InvalidCastException, and
                ' that exception reaches whoever reads Result.
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' A handler of this type receives ValidaDisponibleCompletedEventArgs, whose Result is the only
    ''' Integer-typed result among these completions.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
    Public Delegate Sub ValidaDisponibleCompletedEventHandler(ByVal sender As Object, ByVal e As ValidaDisponibleCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class ValidaDisponibleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result As Integer
            Get
                Me.RaiseExceptionIfNecessary()
                ' CInt rounds fractional values to the nearest even number, so 2.5 gives 2 and 3.5
                ' gives 4. Nothing gives 0, so a zero result cannot be told apart from a missing
                ' value.
                Return CInt(Me.results(0))
            End Get
        End Property

    End Class

    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
    Public Delegate Sub RegistraTransaccionCompletedEventHandler(ByVal sender As Object, ByVal e As RegistraTransaccionCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class RegistraTransaccionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' As with the other Boolean results, a Nothing element turns into False here.
                Return CBool(Me.results(0))
            End Get
        End Property

    End Class

    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
    Public Delegate Sub KardexLealtadCompletedEventHandler(ByVal sender As Object, ByVal e As KardexLealtadCompletedEventArgs)

    ''' <summary>
    ''' Completion arguments for the KardexLealtad call, following the same results-array pattern as
    ''' the classes above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class KardexLealtadCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' The getter has no caching or copying: every read repeats the check and the cast on
        ''' element 0.
        ''' </summary>
        Public ReadOnly Property Result As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                ' Throws InvalidCastException when element 0 holds anything other than a DataSet
                ' or Nothing.
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property

    End Class

End Namespace
