' Completion plumbing for the asynchronous human-resources calls: each delegate names a handler
' signature, and each args class wraps the results array passed into its Friend constructor. Every
' property getter first calls RaiseExceptionIfNecessary, so reading a result after a failed or
' cancelled call throws instead of returning data. VacacionesSaveDataSet exposes two slots, an
' Integer at index 0 and a DataSet at index 1. The other five args classes each expose a single
' DataSet at index 0.
Namespace proxy

  ''' <summary>
  ''' Unlike the Incidencias delegates typed to the base class, this one receives the typed args, so
  ''' handlers can read Result and ds without a cast.
  ''' </summary>
  Public Delegate Sub VacacionesSaveDataSetCompletedEventHandler(ByVal sender As Object, ByVal e As VacacionesSaveDataSetCompletedEventArgs)

  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0"),
   System.Diagnostics.DebuggerStepThrough(),
   System.ComponentModel.DesignerCategory("code")>
  Public Class VacacionesSaveDataSetCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Set once by the constructor: index 0 holds the Integer result and index 1 the DataSet.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Friend, so only code in this assembly builds these args. It hands the error and cancel flags
    ''' to the base class so RaiseExceptionIfNecessary can act on them.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub

    Public ReadOnly Property Result As Integer
      Get
        Me.RaiseExceptionIfNecessary()
        ' CInt converts the boxed value, and a Nothing slot yields 0 rather than throwing.
        Return CInt(Me.results(0))
      End Get
    End Property

    Public ReadOnly Property ds As DataSet
      Get
        Me.RaiseExceptionIfNecessary()
        ' CType returns Nothing for a Nothing slot and throws InvalidCastException if the slot
        ' holds something other than a DataSet.
        Return CType(Me.results(1), DataSet)
      End Get
    End Property

  End Class

  ''' <summary>
  ''' Handler for IncidenciasGetReporteVacaciones; its args carry a single DataSet at index 0.
  ''' </summary>
  Public Delegate Sub IncidenciasGetReporteVacacionesCompletedEventHandler(ByVal sender As Object, ByVal e As IncidenciasGetReporteVacacionesCompletedEventArgs)

  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0"),
   System.Diagnostics.DebuggerStepThrough(),
   System.ComponentModel.DesignerCategory("code")>
  Public Class IncidenciasGetReporteVacacionesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub

    Public ReadOnly Property Result As DataSet
      Get
        ' Rethrows a stored error wrapped in TargetInvocationException, or throws
        ' InvalidOperationException when cancelled.
        Me.RaiseExceptionIfNecessary()
        Return CType(Me.results(0), DataSet)
      End Get
    End Property

  End Class

  ''' <summary>
  ''' The Record and DataSet variants of the personal lookups share the same one-DataSet layout.
  ''' </summary>
  Public Delegate Sub GetPersonalRecordCompletedEventHandler(ByVal sender As Object, ByVal e As GetPersonalRecordCompletedEventArgs)

  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0"),
   System.Diagnostics.DebuggerStepThrough(),
   System.ComponentModel.DesignerCategory("code")>
  Public Class GetPersonalRecordCompletedEventArgs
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

  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub GetPersonalDataSetCompletedEventHandler(ByVal sender As Object, ByVal e As GetPersonalDataSetCompletedEventArgs)

  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0"),
   System.Diagnostics.DebuggerStepThrough(),
   System.ComponentModel.DesignerCategory("code")>
  Public Class GetPersonalDataSetCompletedEventArgs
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
  ''' Args for GetSucursales; Result is the whole DataSet at index 0, with no further unwrapping.
  ''' </summary>
  Public Delegate Sub GetSucursalesCompletedEventHandler(ByVal sender As Object, ByVal e As GetSucursalesCompletedEventArgs)

  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0"),
   System.Diagnostics.DebuggerStepThrough(),
   System.ComponentModel.DesignerCategory("code")>
  Public Class GetSucursalesCompletedEventArgs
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
  ''' Last of the single-DataSet completions; handlers need no cast because the delegate is already
  ''' typed.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub GetAsistenciaPersonalXFechaCompletedEventHandler(ByVal sender As Object, ByVal e As GetAsistenciaPersonalXFechaCompletedEventArgs)

  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0"),
   System.Diagnostics.DebuggerStepThrough(),
   System.ComponentModel.DesignerCategory("code")>
  Public Class GetAsistenciaPersonalXFechaCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub

    Public ReadOnly Property Result As DataSet
      Get
        Me.RaiseExceptionIfNecessary()
        ' Index 0 is read without a bounds check, so an empty results array throws
        ' IndexOutOfRangeException.
        Return CType(Me.results(0), DataSet)
      End Get
    End Property

  End Class

End Namespace
