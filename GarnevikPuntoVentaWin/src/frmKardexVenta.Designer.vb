<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKardexVenta
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim grdCobro_Layout_0 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim grdEmbarque_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKardexVenta))
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.uigVenta = New Janus.Windows.EditControls.UIGroupBox()
        Me.lblFechaMaximaEmbarqueCaption = New System.Windows.Forms.Label()
        Me.lblNombreAlmacen = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblAlmacen = New System.Windows.Forms.Label()
        Me.lblNombre = New System.Windows.Forms.Label()
        Me.lblCliente = New System.Windows.Forms.Label()
        Me.lblEstatus = New System.Windows.Forms.Label()
        Me.lblFechaEmision = New System.Windows.Forms.Label()
        Me.lblMovID = New System.Windows.Forms.Label()
        Me.UiTab1 = New Janus.Windows.UI.Tab.UITab()
        Me.tabCobro = New Janus.Windows.UI.Tab.UITabPage()
        Me.grdCobro = New Janus.Windows.GridEX.GridEX()
        Me.tabEmbarque = New Janus.Windows.UI.Tab.UITabPage()
        Me.grdEmbarque = New Janus.Windows.GridEX.GridEX()
        Me.RibbonStatusBar1 = New Janus.Windows.Ribbon.RibbonStatusBar()
        Me.lblIDVenta = New Janus.Windows.Ribbon.LabelCommand()
        Me.lblFechaMaximaEmbarque = New System.Windows.Forms.Label()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uigVenta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uigVenta.SuspendLayout()
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTab1.SuspendLayout()
        Me.tabCobro.SuspendLayout()
        CType(Me.grdCobro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabEmbarque.SuspendLayout()
        CType(Me.grdEmbarque, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Custom
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty
        '
        'uigVenta
        '
        resources.ApplyResources(Me.uigVenta, "uigVenta")
        Me.uigVenta.Controls.Add(Me.lblFechaMaximaEmbarque)
        Me.uigVenta.Controls.Add(Me.lblFechaMaximaEmbarqueCaption)
        Me.uigVenta.Controls.Add(Me.lblNombreAlmacen)
        Me.uigVenta.Controls.Add(Me.Label5)
        Me.uigVenta.Controls.Add(Me.lblTotal)
        Me.uigVenta.Controls.Add(Me.Label3)
        Me.uigVenta.Controls.Add(Me.Label2)
        Me.uigVenta.Controls.Add(Me.Label1)
        Me.uigVenta.Controls.Add(Me.lblAlmacen)
        Me.uigVenta.Controls.Add(Me.lblNombre)
        Me.uigVenta.Controls.Add(Me.lblCliente)
        Me.uigVenta.Controls.Add(Me.lblEstatus)
        Me.uigVenta.Controls.Add(Me.lblFechaEmision)
        Me.uigVenta.Controls.Add(Me.lblMovID)
        Me.uigVenta.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        Me.uigVenta.Name = "uigVenta"
        Me.uigVenta.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Custom
        Me.uigVenta.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'lblFechaMaximaEmbarqueCaption
        '
        resources.ApplyResources(Me.lblFechaMaximaEmbarqueCaption, "lblFechaMaximaEmbarqueCaption")
        Me.lblFechaMaximaEmbarqueCaption.Name = "lblFechaMaximaEmbarqueCaption"
        '
        'lblNombreAlmacen
        '
        resources.ApplyResources(Me.lblNombreAlmacen, "lblNombreAlmacen")
        Me.lblNombreAlmacen.Name = "lblNombreAlmacen"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'lblTotal
        '
        resources.ApplyResources(Me.lblTotal, "lblTotal")
        Me.lblTotal.Name = "lblTotal"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'lblAlmacen
        '
        resources.ApplyResources(Me.lblAlmacen, "lblAlmacen")
        Me.lblAlmacen.Name = "lblAlmacen"
        '
        'lblNombre
        '
        resources.ApplyResources(Me.lblNombre, "lblNombre")
        Me.lblNombre.Name = "lblNombre"
        '
        'lblCliente
        '
        resources.ApplyResources(Me.lblCliente, "lblCliente")
        Me.lblCliente.Name = "lblCliente"
        '
        'lblEstatus
        '
        resources.ApplyResources(Me.lblEstatus, "lblEstatus")
        Me.lblEstatus.Name = "lblEstatus"
        '
        'lblFechaEmision
        '
        resources.ApplyResources(Me.lblFechaEmision, "lblFechaEmision")
        Me.lblFechaEmision.Name = "lblFechaEmision"
        '
        'lblMovID
        '
        resources.ApplyResources(Me.lblMovID, "lblMovID")
        Me.lblMovID.Name = "lblMovID"
        '
        'UiTab1
        '
        resources.ApplyResources(Me.UiTab1, "UiTab1")
        Me.UiTab1.Name = "UiTab1"
        Me.UiTab1.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Custom
        Me.UiTab1.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.tabCobro, Me.tabEmbarque})
        Me.UiTab1.VisualStyle = Janus.Windows.UI.Tab.TabVisualStyle.Office2003
        '
        'tabCobro
        '
        Me.tabCobro.Controls.Add(Me.grdCobro)
        Me.tabCobro.Key = "tabCobro"
        resources.ApplyResources(Me.tabCobro, "tabCobro")
        Me.tabCobro.Name = "tabCobro"
        Me.tabCobro.TabStop = True
        '
        'grdCobro
        '
        Me.grdCobro.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdCobro.BorderStyle = Janus.Windows.GridEX.BorderStyle.None
        resources.ApplyResources(Me.grdCobro, "grdCobro")
        Me.grdCobro.GroupByBoxVisible = False
        Me.grdCobro.GroupRowVisualStyle = Janus.Windows.GridEX.GroupRowVisualStyle.Outlook2003
        Me.grdCobro.HeaderFormatStyle.FontBold = Janus.Windows.GridEX.TriState.[True]
        Me.grdCobro.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.grdCobro.HideColumnsWhenGrouped = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdCobro.Hierarchical = True
        grdCobro_Layout_0.IsCurrentLayout = True
        grdCobro_Layout_0.Key = "Cobro"
        resources.ApplyResources(grdCobro_Layout_0, "grdCobro_Layout_0")
        Me.grdCobro.Layouts.AddRange(New Janus.Windows.GridEX.GridEXLayout() {grdCobro_Layout_0})
        Me.grdCobro.Name = "grdCobro"
        Me.grdCobro.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Custom
        Me.grdCobro.RecordNavigator = True
        Me.grdCobro.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdCobro.ScrollBarWidth = 17
        Me.grdCobro.SelectionMode = Janus.Windows.GridEX.SelectionMode.SingleSelection
        Me.grdCobro.TotalRow = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdCobro.TotalRowPosition = Janus.Windows.GridEX.TotalRowPosition.BottomFixed
        Me.grdCobro.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'tabEmbarque
        '
        Me.tabEmbarque.Controls.Add(Me.grdEmbarque)
        Me.tabEmbarque.Key = "tabEmbarque"
        resources.ApplyResources(Me.tabEmbarque, "tabEmbarque")
        Me.tabEmbarque.Name = "tabEmbarque"
        Me.tabEmbarque.TabStop = True
        '
        'grdEmbarque
        '
        Me.grdEmbarque.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdEmbarque.BorderStyle = Janus.Windows.GridEX.BorderStyle.None
        resources.ApplyResources(Me.grdEmbarque, "grdEmbarque")
        Me.grdEmbarque.CardInnerSpacing = 5
        Me.grdEmbarque.CardViewGridlines = Janus.Windows.GridEX.CardViewGridlines.Both
        Me.grdEmbarque.CardWidth = 300
        resources.ApplyResources(grdEmbarque_DesignTimeLayout, "grdEmbarque_DesignTimeLayout")
        Me.grdEmbarque.DesignTimeLayout = grdEmbarque_DesignTimeLayout
        Me.grdEmbarque.GroupByBoxVisible = False
        Me.grdEmbarque.GroupRowVisualStyle = Janus.Windows.GridEX.GroupRowVisualStyle.Outlook2003
        Me.grdEmbarque.HeaderFormatStyle.FontBold = Janus.Windows.GridEX.TriState.[True]
        Me.grdEmbarque.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.grdEmbarque.HideColumnsWhenGrouped = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdEmbarque.Name = "grdEmbarque"
        Me.grdEmbarque.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Custom
        Me.grdEmbarque.RecordNavigator = True
        Me.grdEmbarque.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdEmbarque.ScrollBarWidth = 17
        Me.grdEmbarque.SelectionMode = Janus.Windows.GridEX.SelectionMode.SingleSelection
        Me.grdEmbarque.TotalRow = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdEmbarque.TotalRowPosition = Janus.Windows.GridEX.TotalRowPosition.BottomFixed
        Me.grdEmbarque.View = Janus.Windows.GridEX.View.CardView
        Me.grdEmbarque.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'RibbonStatusBar1
        '
        resources.ApplyResources(Me.RibbonStatusBar1, "RibbonStatusBar1")
        Me.RibbonStatusBar1.Name = "RibbonStatusBar1"
        Me.RibbonStatusBar1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Custom
        Me.RibbonStatusBar1.Office2007CustomColor = System.Drawing.Color.Empty
        Me.RibbonStatusBar1.RightPanelCommands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.lblIDVenta})
        Me.RibbonStatusBar1.SuperTipComponent.AutoPopDelay = 2000
        Me.RibbonStatusBar1.SuperTipComponent.ImageList = Nothing
        Me.RibbonStatusBar1.UseCompatibleTextRendering = False
        '
        'lblIDVenta
        '
        Me.lblIDVenta.Key = "LabelCommand1"
        Me.lblIDVenta.Name = "lblIDVenta"
        Me.lblIDVenta.SuperTipSettings.ImageListProvider = Me.lblIDVenta
        resources.ApplyResources(Me.lblIDVenta, "lblIDVenta")
        '
        'lblFechaMaximaEmbarque
        '
        resources.ApplyResources(Me.lblFechaMaximaEmbarque, "lblFechaMaximaEmbarque")
        Me.lblFechaMaximaEmbarque.Name = "lblFechaMaximaEmbarque"
        '
        'frmKardexVenta
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.RibbonStatusBar1)
        Me.Controls.Add(Me.UiTab1)
        Me.Controls.Add(Me.uigVenta)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmKardexVenta"
        Me.ShowInTaskbar = False
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uigVenta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uigVenta.ResumeLayout(False)
        Me.uigVenta.PerformLayout()
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTab1.ResumeLayout(False)
        Me.tabCobro.ResumeLayout(False)
        CType(Me.grdCobro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabEmbarque.ResumeLayout(False)
        CType(Me.grdEmbarque, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents uigVenta As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents UiTab1 As Janus.Windows.UI.Tab.UITab
    Friend WithEvents tabCobro As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents tabEmbarque As Janus.Windows.UI.Tab.UITabPage
    Protected WithEvents grdCobro As Janus.Windows.GridEX.GridEX
    Friend WithEvents lblMovID As System.Windows.Forms.Label
    Friend WithEvents lblEstatus As System.Windows.Forms.Label
    Friend WithEvents lblFechaEmision As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblAlmacen As System.Windows.Forms.Label
    Friend WithEvents lblNombre As System.Windows.Forms.Label
    Friend WithEvents lblCliente As System.Windows.Forms.Label
    Friend WithEvents lblNombreAlmacen As System.Windows.Forms.Label
    Protected WithEvents grdEmbarque As Janus.Windows.GridEX.GridEX
    Friend WithEvents RibbonStatusBar1 As Janus.Windows.Ribbon.RibbonStatusBar
    Friend WithEvents lblIDVenta As Janus.Windows.Ribbon.LabelCommand
    Friend WithEvents lblFechaMaximaEmbarqueCaption As Label
    Friend WithEvents lblFechaMaximaEmbarque As Label
End Class
