' Declares the sales data control's state: it builds the sale, branch, agent and client data
' objects from application settings and keeps the selected client's details and movement flags in
' private fields. These initializers run when an instance is constructed, before the constructor
' body calls InitializeComponent.
Imports System.Windows.Forms
Imports Garnevik.PuntoVenta.Library
Imports Garnevik.PuntoVenta.Library.Common

Partial Public NotInheritable Class VentasDataControl
    Inherits DataControl

#Region "Declarations"

    ''' <summary>
    ''' Settings are read once per instance here, so changing them later does not rebuild these
    ''' objects.
    ''' </summary>
    Private IVenta As IDataClass = Logistics.VentaFactory.Create(My.MySettings.Default.OperationMode, My.MySettings.Default.Sucursal, Me.ListaPreciosMov, My.MySettings.Default.WebServiceURL)
    Private ISucursal As ITipo = Catalogs.SucursalesFactory.Create(My.MySettings.Default.OperationMode, My.MySettings.Default.WebServiceURL)
    Private IAgente As IDataClass = Logistics.AgenteFactory.Create(My.MySettings.Default.OperationMode, My.MySettings.Default.Sucursal, My.MySettings.Default.WebServiceURL)
    Private ICliente As IDataClass = Logistics.ClienteFactory.Create(My.MySettings.Default.OperationMode, My.MySettings.Default.Sucursal, My.MySettings.Default.WebServiceURL)

    Dim blnCancel As Boolean = False
    Dim mTipoMovimiento As Utilities.MovimientoVentas = 0

    Private _Cliente As String = String.Empty
    Private _Nombre As String = String.Empty
    Private _Categoria As String = String.Empty
    Private _Email As String = String.Empty
    Private _Almacen As String = String.Empty
    Private _DireccionFiscal As String = String.Empty

    Private mLealtad As New ProgramaLealtad

#End Region

    Private blnDireccionEntrega As Boolean = False
    ''' <summary>
    ''' Public and settable, so a caller can replace the price list after construction; it starts
    ''' from the configured default.
    ''' </summary>
    Public Property ListaPreciosMov() As Utilities.ListaPrecios = My.MySettings.Default.ListaPrecios
    Private blnOtorgaDescuento As Boolean = False
    Private dblPorcentaje As Double = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Designer components are released only on an explicit Dispose; the finalizer path passes
        ' False and skips them.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
