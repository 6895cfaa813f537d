Option Explicit On
Option Strict On

Imports Garnevik.PuntoVenta.Library
Imports Garnevik.PuntoVenta.Library.Common


Public NotInheritable Class ComprasDataControl

    Inherits DataControl


    ''' <summary>
    ''' Starts as Devolucion until a caller sets TipoMovimiento.
    ''' </summary>
    Private mTipoMovimiento As Common.Utilities.MovimientoCompras = Common.Utilities.MovimientoCompras.Devolucion

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    ''' <summary>
    ''' This class only stores and returns the value; nothing here changes with it.
    ''' </summary>
    Public Property TipoMovimiento() As Common.Utilities.MovimientoCompras
        Get
            Return mTipoMovimiento
        End Get
        Set(ByVal Value As Common.Utilities.MovimientoCompras)
            mTipoMovimiento = Value
        End Set
    End Property

End Class
