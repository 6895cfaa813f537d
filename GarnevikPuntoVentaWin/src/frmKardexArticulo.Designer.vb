<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKardexArticulo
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKardexArticulo))
        Dim grdExistencias_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdKardex_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbAlmacenes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.uigArticulo = New Janus.Windows.EditControls.UIGroupBox
        Me.lnkArticulo = New System.Windows.Forms.LinkLabel
        Me.lblFamilia = New System.Windows.Forms.Label
        Me.lblCodigo = New System.Windows.Forms.Label
        Me.lblDescripcion = New System.Windows.Forms.Label
        Me.lblArticulo = New System.Windows.Forms.Label
        Me.UiTab1 = New Janus.Windows.UI.Tab.UITab
        Me.UiTabPage1 = New Janus.Windows.UI.Tab.UITabPage
        Me.grdExistencias = New Janus.Windows.GridEX.GridEX
        Me.UiTabPage2 = New Janus.Windows.UI.Tab.UITabPage
        Me.grdKardex = New Janus.Windows.GridEX.GridEX
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmdLoadKardex = New Janus.Windows.EditControls.UIButton
        Me.cmbAlmacenes = New Janus.Windows.GridEX.EditControls.MultiColumnCombo
        Me.Label1 = New System.Windows.Forms.Label
        Me.UiTabPage4 = New Janus.Windows.UI.Tab.UITabPage
        Me.lblPrecio4 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblPuntosAsociado = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblPuntosUsuario = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblPrecio7 = New System.Windows.Forms.Label
        Me.lblPrecio6 = New System.Windows.Forms.Label
        Me.lblPrecioAsociado = New System.Windows.Forms.Label
        Me.lblPrecioUsuario = New System.Windows.Forms.Label
        Me.lblPrecioLista = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.CommandManager = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.UiContextMenu1 = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.cmdPrint1 = New Janus.Windows.UI.CommandBars.UICommand("cmdPrint")
        Me.cmdExportExcel1 = New Janus.Windows.UI.CommandBars.UICommand("cmdExportExcel")
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.cmdPrint = New Janus.Windows.UI.CommandBars.UICommand("cmdPrint")
        Me.cmdExportExcel = New Janus.Windows.UI.CommandBars.UICommand("cmdExportExcel")
        Me.imgToolbar = New System.Windows.Forms.ImageList(Me.components)
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.GridEXPrintDocument1 = New Janus.Windows.GridEX.GridEXPrintDocument
        Me.SaveExcelFileDialog = New System.Windows.Forms.SaveFileDialog
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uigArticulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uigArticulo.SuspendLayout()
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTab1.SuspendLayout()
        Me.UiTabPage1.SuspendLayout()
        CType(Me.grdExistencias, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPage2.SuspendLayout()
        CType(Me.grdKardex, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.cmbAlmacenes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPage4.SuspendLayout()
        CType(Me.CommandManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiContextMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OfficeFormAdorner1
        '
        resources.ApplyResources(Me.OfficeFormAdorner1, "OfficeFormAdorner1")
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty
        '
        'uigArticulo
        '
        resources.ApplyResources(Me.uigArticulo, "uigArticulo")
        Me.uigArticulo.Controls.Add(Me.lnkArticulo)
        Me.uigArticulo.Controls.Add(Me.lblFamilia)
        Me.uigArticulo.Controls.Add(Me.lblCodigo)
        Me.uigArticulo.Controls.Add(Me.lblDescripcion)
        Me.uigArticulo.Controls.Add(Me.lblArticulo)
        Me.uigArticulo.FrameStyle = Janus.Windows.EditControls.FrameStyle.Bottom
        Me.uigArticulo.Name = "uigArticulo"
        Me.uigArticulo.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.uigArticulo.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'lnkArticulo
        '
        resources.ApplyResources(Me.lnkArticulo, "lnkArticulo")
        Me.lnkArticulo.Name = "lnkArticulo"
        Me.lnkArticulo.TabStop = True
        '
        'lblFamilia
        '
        resources.ApplyResources(Me.lblFamilia, "lblFamilia")
        Me.lblFamilia.Name = "lblFamilia"
        '
        'lblCodigo
        '
        resources.ApplyResources(Me.lblCodigo, "lblCodigo")
        Me.lblCodigo.Name = "lblCodigo"
        '
        'lblDescripcion
        '
        resources.ApplyResources(Me.lblDescripcion, "lblDescripcion")
        Me.lblDescripcion.Name = "lblDescripcion"
        '
        'lblArticulo
        '
        resources.ApplyResources(Me.lblArticulo, "lblArticulo")
        Me.lblArticulo.Name = "lblArticulo"
        '
        'UiTab1
        '
        resources.ApplyResources(Me.UiTab1, "UiTab1")
        Me.UiTab1.Name = "UiTab1"
        Me.UiTab1.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.UiTab1.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPage1, Me.UiTabPage2, Me.UiTabPage4})
        Me.UiTab1.VisualStyle = Janus.Windows.UI.Tab.TabVisualStyle.Office2007
        '
        'UiTabPage1
        '
        resources.ApplyResources(Me.UiTabPage1, "UiTabPage1")
        Me.UiTabPage1.Controls.Add(Me.grdExistencias)
        Me.UiTabPage1.Key = "Existencias"
        Me.UiTabPage1.Name = "UiTabPage1"
        Me.UiTabPage1.TabStop = True
        '
        'grdExistencias
        '
        resources.ApplyResources(Me.grdExistencias, "grdExistencias")
        Me.grdExistencias.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdExistencias.BorderStyle = Janus.Windows.GridEX.BorderStyle.None
        resources.ApplyResources(grdExistencias_DesignTimeLayout, "grdExistencias_DesignTimeLayout")
        Me.grdExistencias.DesignTimeLayout = grdExistencias_DesignTimeLayout
        Me.grdExistencias.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.grdExistencias.GroupByBoxVisible = False
        Me.grdExistencias.GroupRowVisualStyle = Janus.Windows.GridEX.GroupRowVisualStyle.Outlook2003
        Me.grdExistencias.HeaderFormatStyle.FontBold = Janus.Windows.GridEX.TriState.[True]
        Me.grdExistencias.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.grdExistencias.HideColumnsWhenGrouped = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdExistencias.Name = "grdExistencias"
        Me.grdExistencias.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.grdExistencias.RecordNavigator = True
        Me.grdExistencias.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdExistencias.ScrollBarWidth = 17
        Me.grdExistencias.SelectionMode = Janus.Windows.GridEX.SelectionMode.None
        Me.grdExistencias.TotalRow = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdExistencias.TotalRowPosition = Janus.Windows.GridEX.TotalRowPosition.TopFixed
        Me.grdExistencias.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'UiTabPage2
        '
        resources.ApplyResources(Me.UiTabPage2, "UiTabPage2")
        Me.UiTabPage2.Controls.Add(Me.grdKardex)
        Me.UiTabPage2.Controls.Add(Me.Panel1)
        Me.UiTabPage2.Key = "Kardex"
        Me.UiTabPage2.Name = "UiTabPage2"
        Me.UiTabPage2.TabStop = True
        '
        'grdKardex
        '
        resources.ApplyResources(Me.grdKardex, "grdKardex")
        Me.grdKardex.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdKardex.BorderStyle = Janus.Windows.GridEX.BorderStyle.None
        Me.CommandManager.SetContextMenu(Me.grdKardex, Me.UiContextMenu1)
        resources.ApplyResources(grdKardex_DesignTimeLayout, "grdKardex_DesignTimeLayout")
        Me.grdKardex.DesignTimeLayout = grdKardex_DesignTimeLayout
        Me.grdKardex.GroupByBoxVisible = False
        Me.grdKardex.GroupRowVisualStyle = Janus.Windows.GridEX.GroupRowVisualStyle.Outlook2003
        Me.grdKardex.HeaderFormatStyle.FontBold = Janus.Windows.GridEX.TriState.[True]
        Me.grdKardex.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.grdKardex.HideColumnsWhenGrouped = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdKardex.Name = "grdKardex"
        Me.grdKardex.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.grdKardex.RecordNavigator = True
        Me.grdKardex.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdKardex.ScrollBarWidth = 17
        Me.grdKardex.SelectionMode = Janus.Windows.GridEX.SelectionMode.None
        Me.grdKardex.TotalRow = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdKardex.TotalRowPosition = Janus.Windows.GridEX.TotalRowPosition.TopFixed
        Me.grdKardex.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Controls.Add(Me.cmdLoadKardex)
        Me.Panel1.Controls.Add(Me.cmbAlmacenes)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Name = "Panel1"
        '
        'cmdLoadKardex
        '
        resources.ApplyResources(Me.cmdLoadKardex, "cmdLoadKardex")
        Me.cmdLoadKardex.Name = "cmdLoadKardex"
        Me.cmdLoadKardex.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.cmdLoadKardex.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'cmbAlmacenes
        '
        resources.ApplyResources(Me.cmbAlmacenes, "cmbAlmacenes")
        resources.ApplyResources(cmbAlmacenes_DesignTimeLayout, "cmbAlmacenes_DesignTimeLayout")
        Me.cmbAlmacenes.DesignTimeLayout = cmbAlmacenes_DesignTimeLayout
        Me.cmbAlmacenes.Name = "cmbAlmacenes"
        Me.cmbAlmacenes.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.cmbAlmacenes.SelectedIndex = -1
        Me.cmbAlmacenes.SelectedItem = Nothing
        Me.cmbAlmacenes.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'UiTabPage4
        '
        resources.ApplyResources(Me.UiTabPage4, "UiTabPage4")
        Me.UiTabPage4.Controls.Add(Me.lblPrecio4)
        Me.UiTabPage4.Controls.Add(Me.Label9)
        Me.UiTabPage4.Controls.Add(Me.lblPuntosAsociado)
        Me.UiTabPage4.Controls.Add(Me.Label10)
        Me.UiTabPage4.Controls.Add(Me.lblPuntosUsuario)
        Me.UiTabPage4.Controls.Add(Me.Label8)
        Me.UiTabPage4.Controls.Add(Me.lblPrecio7)
        Me.UiTabPage4.Controls.Add(Me.lblPrecio6)
        Me.UiTabPage4.Controls.Add(Me.lblPrecioAsociado)
        Me.UiTabPage4.Controls.Add(Me.lblPrecioUsuario)
        Me.UiTabPage4.Controls.Add(Me.lblPrecioLista)
        Me.UiTabPage4.Controls.Add(Me.Label5)
        Me.UiTabPage4.Controls.Add(Me.Label6)
        Me.UiTabPage4.Controls.Add(Me.Label4)
        Me.UiTabPage4.Controls.Add(Me.Label3)
        Me.UiTabPage4.Controls.Add(Me.Label2)
        Me.UiTabPage4.Key = "Precios"
        Me.UiTabPage4.Name = "UiTabPage4"
        Me.UiTabPage4.TabStop = True
        '
        'lblPrecio4
        '
        resources.ApplyResources(Me.lblPrecio4, "lblPrecio4")
        Me.lblPrecio4.BackColor = System.Drawing.Color.Transparent
        Me.lblPrecio4.Name = "lblPrecio4"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Name = "Label9"
        '
        'lblPuntosAsociado
        '
        resources.ApplyResources(Me.lblPuntosAsociado, "lblPuntosAsociado")
        Me.lblPuntosAsociado.BackColor = System.Drawing.Color.Transparent
        Me.lblPuntosAsociado.Name = "lblPuntosAsociado"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Name = "Label10"
        '
        'lblPuntosUsuario
        '
        resources.ApplyResources(Me.lblPuntosUsuario, "lblPuntosUsuario")
        Me.lblPuntosUsuario.BackColor = System.Drawing.Color.Transparent
        Me.lblPuntosUsuario.Name = "lblPuntosUsuario"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Name = "Label8"
        '
        'lblPrecio7
        '
        resources.ApplyResources(Me.lblPrecio7, "lblPrecio7")
        Me.lblPrecio7.BackColor = System.Drawing.Color.Transparent
        Me.lblPrecio7.Name = "lblPrecio7"
        '
        'lblPrecio6
        '
        resources.ApplyResources(Me.lblPrecio6, "lblPrecio6")
        Me.lblPrecio6.BackColor = System.Drawing.Color.Transparent
        Me.lblPrecio6.Name = "lblPrecio6"
        '
        'lblPrecioAsociado
        '
        resources.ApplyResources(Me.lblPrecioAsociado, "lblPrecioAsociado")
        Me.lblPrecioAsociado.BackColor = System.Drawing.Color.Transparent
        Me.lblPrecioAsociado.Name = "lblPrecioAsociado"
        '
        'lblPrecioUsuario
        '
        resources.ApplyResources(Me.lblPrecioUsuario, "lblPrecioUsuario")
        Me.lblPrecioUsuario.BackColor = System.Drawing.Color.Transparent
        Me.lblPrecioUsuario.Name = "lblPrecioUsuario"
        '
        'lblPrecioLista
        '
        resources.ApplyResources(Me.lblPrecioLista, "lblPrecioLista")
        Me.lblPrecioLista.BackColor = System.Drawing.Color.Transparent
        Me.lblPrecioLista.Name = "lblPrecioLista"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Name = "Label5"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Name = "Label6"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Name = "Label2"
        '
        'CommandManager
        '
        resources.ApplyResources(Me.CommandManager, "CommandManager")
        Me.CommandManager.BottomRebar = Me.BottomRebar1
        Me.CommandManager.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdPrint, Me.cmdExportExcel})
        Me.CommandManager.ContainerControl = Me
        Me.CommandManager.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.UiContextMenu1})
        Me.CommandManager.EditContextMenu.ImageList = CType(resources.GetObject("CommandManager.EditContextMenu.ImageList"), System.Windows.Forms.ImageList)
        Me.CommandManager.EditContextMenu.Key = resources.GetString("CommandManager.EditContextMenu.Key")
        Me.CommandManager.EditContextMenu.LargeImageList = CType(resources.GetObject("CommandManager.EditContextMenu.LargeImageList"), System.Windows.Forms.ImageList)
        Me.CommandManager.Id = New System.Guid("70a5b0c7-69b6-49ce-a14f-693f39950ffb")
        Me.CommandManager.ImageList = Me.imgToolbar
        Me.CommandManager.LeftRebar = Me.LeftRebar1
        Me.CommandManager.RightRebar = Me.RightRebar1
        Me.CommandManager.TopRebar = Me.TopRebar1
        '
        'UiContextMenu1
        '
        Me.UiContextMenu1.CommandManager = Me.CommandManager
        Me.UiContextMenu1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdPrint1, Me.cmdExportExcel1})
        resources.ApplyResources(Me.UiContextMenu1, "UiContextMenu1")
        '
        'cmdPrint1
        '
        resources.ApplyResources(Me.cmdPrint1, "cmdPrint1")
        Me.cmdPrint1.Name = "cmdPrint1"
        '
        'cmdExportExcel1
        '
        resources.ApplyResources(Me.cmdExportExcel1, "cmdExportExcel1")
        Me.cmdExportExcel1.Name = "cmdExportExcel1"
        '
        'BottomRebar1
        '
        resources.ApplyResources(Me.BottomRebar1, "BottomRebar1")
        Me.BottomRebar1.CommandManager = Me.CommandManager
        Me.BottomRebar1.Name = "BottomRebar1"
        '
        'cmdPrint
        '
        resources.ApplyResources(Me.cmdPrint, "cmdPrint")
        Me.cmdPrint.Name = "cmdPrint"
        '
        'cmdExportExcel
        '
        resources.ApplyResources(Me.cmdExportExcel, "cmdExportExcel")
        Me.cmdExportExcel.Name = "cmdExportExcel"
        '
        'imgToolbar
        '
        Me.imgToolbar.ImageStream = CType(resources.GetObject("imgToolbar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgToolbar.TransparentColor = System.Drawing.Color.Transparent
        Me.imgToolbar.Images.SetKeyName(0, "access014.ico")
        Me.imgToolbar.Images.SetKeyName(1, "print.ico")
        '
        'LeftRebar1
        '
        resources.ApplyResources(Me.LeftRebar1, "LeftRebar1")
        Me.LeftRebar1.CommandManager = Me.CommandManager
        Me.LeftRebar1.Name = "LeftRebar1"
        '
        'RightRebar1
        '
        resources.ApplyResources(Me.RightRebar1, "RightRebar1")
        Me.RightRebar1.CommandManager = Me.CommandManager
        Me.RightRebar1.Name = "RightRebar1"
        '
        'TopRebar1
        '
        resources.ApplyResources(Me.TopRebar1, "TopRebar1")
        Me.TopRebar1.CommandManager = Me.CommandManager
        Me.TopRebar1.Name = "TopRebar1"
        '
        'GridEXPrintDocument1
        '
        Me.GridEXPrintDocument1.DocumentName = "Kardex"
        resources.ApplyResources(Me.GridEXPrintDocument1, "GridEXPrintDocument1")
        Me.GridEXPrintDocument1.GridEX = Me.grdKardex
        '
        'SaveExcelFileDialog
        '
        Me.SaveExcelFileDialog.DefaultExt = "xls"
        resources.ApplyResources(Me.SaveExcelFileDialog, "SaveExcelFileDialog")
        Me.SaveExcelFileDialog.RestoreDirectory = True
        '
        'frmKardexArticulo
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.UiTab1)
        Me.Controls.Add(Me.uigArticulo)
        Me.Controls.Add(Me.TopRebar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmKardexArticulo"
        Me.ShowInTaskbar = False
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uigArticulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uigArticulo.ResumeLayout(False)
        Me.uigArticulo.PerformLayout()
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTab1.ResumeLayout(False)
        Me.UiTabPage1.ResumeLayout(False)
        CType(Me.grdExistencias, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPage2.ResumeLayout(False)
        CType(Me.grdKardex, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.cmbAlmacenes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPage4.ResumeLayout(False)
        Me.UiTabPage4.PerformLayout()
        CType(Me.CommandManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiContextMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents UiTab1 As Janus.Windows.UI.Tab.UITab
    Friend WithEvents UiTabPage1 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPage2 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPage4 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents uigArticulo As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents lblFamilia As System.Windows.Forms.Label
    Friend WithEvents lblCodigo As System.Windows.Forms.Label
    Friend WithEvents lblDescripcion As System.Windows.Forms.Label
    Friend WithEvents lblArticulo As System.Windows.Forms.Label
    Friend WithEvents lnkArticulo As System.Windows.Forms.LinkLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Protected WithEvents grdExistencias As Janus.Windows.GridEX.GridEX
    Protected WithEvents grdKardex As Janus.Windows.GridEX.GridEX
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbAlmacenes As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents cmdLoadKardex As Janus.Windows.EditControls.UIButton
    Friend WithEvents CommandManager As Janus.Windows.UI.CommandBars.UICommandManager
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents cmdPrint As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdExportExcel As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiContextMenu1 As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents cmdPrint1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdExportExcel1 As Janus.Windows.UI.CommandBars.UICommand
    Private WithEvents imgToolbar As System.Windows.Forms.ImageList
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents GridEXPrintDocument1 As Janus.Windows.GridEX.GridEXPrintDocument
    Friend WithEvents SaveExcelFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblPrecio7 As System.Windows.Forms.Label
    Friend WithEvents lblPrecio6 As System.Windows.Forms.Label
    Friend WithEvents lblPrecioAsociado As System.Windows.Forms.Label
    Friend WithEvents lblPrecioUsuario As System.Windows.Forms.Label
    Friend WithEvents lblPrecioLista As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblPuntosAsociado As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblPuntosUsuario As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblPrecio4 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label

End Class
