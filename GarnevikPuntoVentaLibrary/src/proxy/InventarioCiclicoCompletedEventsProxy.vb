Namespace proxy

    ''' <summary>
    ''' Read operations for this module return a single DataSet in slot 0.
    ''' </summary>
    Public Delegate Sub InventarioCiclicoGetRecordCompletedEventHandler(ByVal sender As Object, ByVal e As InventarioCiclicoGetRecordCompletedEventArgs)

    ''' <summary>
    ''' Holds the outcome of the GetRecord call. The base class keeps the error, the cancelled flag
    ''' and the user state, while results keeps the returned values by position. DebuggerStepThrough
    ''' makes the debugger step over these members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class InventarioCiclicoGetRecordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the output values by position. Only slot 0 is read, so a longer array is
        ''' tolerated, but a Nothing or empty array fails on the first read.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' The constructor is Friend, so only code in this assembly can build these args. Handlers
        ''' receive them already built, through the event.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base constructor stores the exception and the cancelled flag that
            ' RaiseExceptionIfNecessary checks on every read.
            MyBase.New(exception, cancelled, userState)
            ' Stores the array reference itself, not a copy, so any later change to the caller's
            ' array would show up in Result.
            Me.results = results
        End Sub

        ''' <summary>
        ''' Reading Result after a failed or cancelled call throws, so handlers should test e.Error
        ''' and e.Cancelled first.
        ''' </summary>
        Public ReadOnly Property Result As DataSet
            Get
                ' The check runs before indexing. A failed call therefore surfaces as a
                ' TargetInvocationException wrapping its own error, or as an
                ' InvalidOperationException when cancelled, instead of a NullReferenceException or
                ' IndexOutOfRangeException from the array.
                Me.RaiseExceptionIfNecessary()
                ' CType returns Nothing when slot 0 is Nothing, and throws InvalidCastException if
                ' the slot holds anything other than a DataSet.
                Return CType(Me.results(0), DataSet)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Same layout as GetRecord: one DataSet in slot 0.
    ''' </summary>
    Public Delegate Sub InventarioCiclicoGetTableDataSetCompletedEventHandler(ByVal sender As Object, ByVal e As InventarioCiclicoGetTableDataSetCompletedEventArgs)

    ''' <summary>
    ''' Has the same shape as the GetRecord args but is a distinct type, so each event keeps its own
    ''' handler signature.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class InventarioCiclicoGetTableDataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result As DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), DataSet)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Completion for the Save call. Its args expose both the Integer result and the DataSet from
    ''' slot 1.
    ''' </summary>
    Public Delegate Sub InventarioCiclicoSaveCompletedEventHandler(ByVal sender As Object, ByVal e As InventarioCiclicoSaveCompletedEventArgs)

    ''' <summary>
    ''' Slot 0 is the Integer result and slot 1 the ByRef DataSet, the same shape as
    ''' IDataClass.SaveDataSet.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class InventarioCiclicoSaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Slots 0 and 1 are read, so the array needs at least two entries, or reading ds throws
        ''' IndexOutOfRangeException.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result As Integer
            Get
                Me.RaiseExceptionIfNecessary()
                ' CInt converts rather than casts: Nothing gives 0, the string "12" gives 12, and
                ' the Double 2.5 rounds to even, giving 2.
                Return CInt(Me.results(0))
            End Get
        End Property

        ''' <summary>
        ''' Each read repeats the error check, so ds throws on a failed call just as Result does,
        ''' even if Result was never read.
        ''' </summary>
        Public ReadOnly Property ds As DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                ' Returns the DataSet instance that sits in slot 1. Reading it twice gives the
                ' same object, since nothing is cloned here.
                Return CType(Me.results(1), DataSet)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Completion for SaveRecord. Handlers get the Boolean result, plus the key and the DataSet
    ''' from slots 1 and 2.
    ''' </summary>
    Public Delegate Sub InventarioCiclicoSaveRecordCompletedEventHandler(ByVal sender As Object, ByVal e As InventarioCiclicoSaveRecordCompletedEventArgs)

    ''' <summary>
    ''' Slots follow the Boolean result and then the ByRef arguments in order: 0 Boolean, 1
    ''' PrimaryKey, 2 ds.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class InventarioCiclicoSaveRecordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Three slots are read (0, 1 and 2), so a shorter array fails on the first read past its
        ''' end.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' CBool maps Nothing to False and any nonzero number to True, so 1 and -1 both
                ' read as True.
                Return CBool(Me.results(0))
            End Get
        End Property

        ''' <summary>
        ''' Read independently of Result, so a handler can take the key even when Result is False,
        ''' as long as the call raised no error.
        ''' </summary>
        Public ReadOnly Property PrimaryKey As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' The key comes back as a String, matching the ByRef PrimaryKey of
                ' IDataClass.SaveRecord.
                Return CStr(Me.results(1))
            End Get
        End Property

        Public ReadOnly Property ds As DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                ' The DataSet comes from the last slot, after the key. Swapping the slot order
                ' would misplace both values.
                Return CType(Me.results(2), DataSet)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Completion for the detail save. It is kept separate from the header Save delegate, although
    ''' both args classes share a layout.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
    Public Delegate Sub DetalleInventarioCiclicoSaveCompletedEventHandler(ByVal sender As Object, ByVal e As DetalleInventarioCiclicoSaveCompletedEventArgs)

    ''' <summary>
    ''' The detail save uses the same layout as InventarioCiclicoSave: Integer in slot 0, DataSet in
    ''' slot 1.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class DetalleInventarioCiclicoSaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result As Integer
            Get
                Me.RaiseExceptionIfNecessary()
                ' Uses the same conversion as the header Save, so a Nothing in slot 0 reads as 0
                ' rather than throwing.
                Return CInt(Me.results(0))
            End Get
        End Property

        Public ReadOnly Property ds As DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                ' CType gives InvalidCastException if slot 1 holds a non-DataSet value.
                Return CType(Me.results(1), DataSet)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Completion for Validate. The Boolean and the message come from the same results array.
    ''' </summary>
    Public Delegate Sub InventarioCiclicoValidateCompletedEventHandler(ByVal sender As Object, ByVal e As InventarioCiclicoValidateCompletedEventArgs)

    ''' <summary>
    ''' Slot 0 is the Boolean result and slot 1 the ByRef message.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class InventarioCiclicoValidateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' CBool parses a String slot: "True" gives True and "false" gives False, while
                ' text that is neither a Boolean nor a number throws InvalidCastException.
                Return CBool(Me.results(0))
            End Get
        End Property

        Public ReadOnly Property Mensaje As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' CStr passes Nothing through, so Mensaje is Nothing rather than an empty string
                ' when slot 1 is Nothing.
                Return CStr(Me.results(1))
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Completion for Cancelar. It carries a Boolean and a message, like Validate.
    ''' </summary>
    Public Delegate Sub InventarioCiclicoCancelarCompletedEventHandler(ByVal sender As Object, ByVal e As InventarioCiclicoCancelarCompletedEventArgs)

    ''' <summary>
    ''' The same layout as Validate, but the message property is named strMensaje.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class InventarioCiclicoCancelarCompletedEventArgs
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

        ''' <summary>
        ''' Only the property name differs from Validate's Mensaje, so code written against one does
        ''' not compile against the other without renaming.
        ''' </summary>
        Public ReadOnly Property strMensaje As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CStr(Me.results(1))
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Completion for Procesar. Its result is read back as an enum rather than a Boolean.
    ''' </summary>
    Public Delegate Sub InventarioCiclicoProcesarCompletedEventHandler(ByVal sender As Object, ByVal e As InventarioCiclicoProcesarCompletedEventArgs)

    ''' <summary>
    ''' Slot 0 holds a ProcessResult as a number, and slot 1 the message.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class InventarioCiclicoProcesarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' For example, a slot 0 holding the Long 2 passes through CInt as 2 and comes out as the
        ''' ProcessResult with underlying value 2. A value outside the Integer range makes CInt
        ''' throw OverflowException.
        ''' </summary>
        Public ReadOnly Property Result As ProcessResult
            Get
                Me.RaiseExceptionIfNecessary()
                ' VB does not range-check a conversion to an enum, so any Integer here yields a
                ' ProcessResult, even one with no named member.
                Return CType(CInt(Me.results(0)), ProcessResult)
            End Get
        End Property

        Public ReadOnly Property strMensaje As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' CStr formats a numeric slot as text, so a 5 in slot 1 reads back as "5".
                Return CStr(Me.results(1))
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Completion for GetReporte. Its args carry one DataSet and nothing else.
    ''' </summary>
    Public Delegate Sub InventarioCiclicoGetReporteCompletedEventHandler(ByVal sender As Object, ByVal e As InventarioCiclicoGetReporteCompletedEventArgs)

    ''' <summary>
    ''' Report read; one DataSet in slot 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class InventarioCiclicoGetReporteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Only slot 0 of this array is read.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result As DataSet
            Get
                ' Throws if the call failed or was cancelled, before the cast.
                Me.RaiseExceptionIfNecessary()
                ' Returns the DataSet instance in slot 0 directly. A Nothing in that slot reads
                ' back as Nothing.
                Return CType(Me.results(0), DataSet)
            End Get
        End Property

    End Class

End Namespace
