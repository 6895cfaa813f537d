#Region "Imports"

Imports System.ComponentModel
Imports Janus.Windows.GridEX
Imports Garnevik.PuntoVenta.Library
Imports Garnevik.PuntoVenta.Library.Configuration
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports Garnevik.PuntoVenta.Library.Common
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Janus.Windows.FilterEditor
Imports System.Web.Services.Protocols
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public NotInheritable Class VentasDataControl
    Inherits DataControl

#Region "Fields"
    ''' <summary>
    ''' Dim at class level declares a Private field, visible in every part of this partial class but
    ''' not outside it.
    ''' </summary>
    Dim IArticulo                As IDataClass
    ''' <summary>
    ''' Like every reference field, it starts as Nothing until some code assigns it.
    ''' </summary>
    Dim ProgressDialog           As frmProcessing
    ''' <summary>
    ''' Private here means the same as Dim on the fields around it.
    ''' </summary>
    Private _AuthorizedUser      As ISecurity
    ''' <summary>
    ''' A Property with no modifier is Public and auto-implemented, with a hidden backing field
    ''' named _TipoSucursal.
    ''' </summary>
    Property TipoSucursal        As StoreType

#End Region

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods handle these controls' events through Handles clauses; assigning
    ''' another instance to a field detaches those handlers from the old control and attaches them
    ''' to the new one.
    ''' </summary>
    Friend WithEvents stpCuponAplicado As Janus.Windows.Ribbon.LabelCommand
    Friend WithEvents txtFacturaDevolucion As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents lblFacturaDevolucion As System.Windows.Forms.Label
    Friend WithEvents cmdFacturaDevolucion As Janus.Windows.EditControls.UIButton
    ''' <summary>
    ''' DoWork runs off the UI thread, so controls on this screen may only be touched in
    ''' ProgressChanged or RunWorkerCompleted.
    ''' </summary>
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Friend fields can be read and replaced by any code in the same assembly, not only by this
    ''' class.
    ''' </summary>
    Friend WithEvents lblTarjeta As System.Windows.Forms.Label
    ''' <summary>
    ''' A UIPanelGroup holds panels, and each UIPanel shows its child controls through its
    ''' UIPanelInnerContainer. UIPanelManager is the Janus component that docks such panels.
    ''' </summary>
    Friend WithEvents ventaDetalle As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents ventaResumen As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents ventaResumenContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents detalle1 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents detalle1Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents detalle2 As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents detail1 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents detail1Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents detail2 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents detail2Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents txtfactura As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    ''' <summary>
    ''' A MultiColumnCombo shows a drop-down grid of several columns and selects one row from it.
    ''' </summary>
    Friend WithEvents cmbPaqueteria As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents txtGuia As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtAccesorios As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFalla As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMotivoGarantia As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents chkGarantia As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents cmbUsoCFDI As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents Label23 As System.Windows.Forms.Label

End Class
