<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportWizard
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportWizard))
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.UiGroupBox2 = New Janus.Windows.EditControls.UIGroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.DynamicPanel1 = New DynamicControls.DynamicPanel
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox
        Me.lblDescripcion = New System.Windows.Forms.Label
        Me.lblReporte = New System.Windows.Forms.Label
        Me.SaveExcelFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.SavePDFFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.imlIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.CommandManager = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.UiCommandBar1 = New Janus.Windows.UI.CommandBars.UICommandBar
        Me.cmdPrint1 = New Janus.Windows.UI.CommandBars.UICommand("cmdPrint")
        Me.cmdGraph1 = New Janus.Windows.UI.CommandBars.UICommand("cmdGraph")
        Me.Separator1 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.cmdExcel1 = New Janus.Windows.UI.CommandBars.UICommand("cmdExcel")
        Me.cmdPDF1 = New Janus.Windows.UI.CommandBars.UICommand("cmdPDF")
        Me.cmdPrint = New Janus.Windows.UI.CommandBars.UICommand("cmdPrint")
        Me.cmdExcel = New Janus.Windows.UI.CommandBars.UICommand("cmdExcel")
        Me.cmdPDF = New Janus.Windows.UI.CommandBars.UICommand("cmdPDF")
        Me.cmdGraph = New Janus.Windows.UI.CommandBars.UICommand("cmdGraph")
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox2.SuspendLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        CType(Me.CommandManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopRebar1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OfficeFormAdorner1
        '
        resources.ApplyResources(Me.OfficeFormAdorner1, "OfficeFormAdorner1")
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty
        '
        'UiGroupBox2
        '
        resources.ApplyResources(Me.UiGroupBox2, "UiGroupBox2")
        Me.UiGroupBox2.Controls.Add(Me.Label1)
        Me.UiGroupBox2.Controls.Add(Me.DynamicPanel1)
        Me.UiGroupBox2.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        Me.UiGroupBox2.Name = "UiGroupBox2"
        Me.UiGroupBox2.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.UiGroupBox2.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'DynamicPanel1
        '
        resources.ApplyResources(Me.DynamicPanel1, "DynamicPanel1")
        Me.DynamicPanel1.ControlNameColumnName = "nombre_control"
        Me.DynamicPanel1.ControlTypeColumnName = "tipo_control"
        Me.DynamicPanel1.InitClassColumnName = "clase_inicializacion"
        Me.DynamicPanel1.LabelTextColumnName = "label_control"
        Me.DynamicPanel1.Name = "DynamicPanel1"
        Me.DynamicPanel1.PropertyClassColumnName = "clase_propiedad"
        Me.DynamicPanel1.ReturnPropertyColumnName = "propiedad_retorno"
        Me.DynamicPanel1.SQLParameterNameColumnName = "nombre_parametro_sql"
        Me.DynamicPanel1.SQLParameterTypeColumnName = "tipo_parametro_sql"
        Me.DynamicPanel1.TagColumnName = "tag"
        '
        'UiGroupBox1
        '
        resources.ApplyResources(Me.UiGroupBox1, "UiGroupBox1")
        Me.UiGroupBox1.Controls.Add(Me.lblDescripcion)
        Me.UiGroupBox1.Controls.Add(Me.lblReporte)
        Me.UiGroupBox1.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.UiGroupBox1.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'lblDescripcion
        '
        resources.ApplyResources(Me.lblDescripcion, "lblDescripcion")
        Me.lblDescripcion.Name = "lblDescripcion"
        '
        'lblReporte
        '
        resources.ApplyResources(Me.lblReporte, "lblReporte")
        Me.lblReporte.Name = "lblReporte"
        '
        'SaveExcelFileDialog
        '
        Me.SaveExcelFileDialog.DefaultExt = "xls"
        resources.ApplyResources(Me.SaveExcelFileDialog, "SaveExcelFileDialog")
        Me.SaveExcelFileDialog.RestoreDirectory = True
        '
        'SavePDFFileDialog
        '
        Me.SavePDFFileDialog.DefaultExt = "pdf"
        resources.ApplyResources(Me.SavePDFFileDialog, "SavePDFFileDialog")
        Me.SavePDFFileDialog.RestoreDirectory = True
        '
        'imlIcons
        '
        Me.imlIcons.ImageStream = CType(resources.GetObject("imlIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.imlIcons.Images.SetKeyName(0, "42.bmp")
        Me.imlIcons.Images.SetKeyName(1, "access014.ico")
        Me.imlIcons.Images.SetKeyName(2, "adobe.ico")
        Me.imlIcons.Images.SetKeyName(3, "Whistler2419_Pie-Graph.ico")
        '
        'CommandManager
        '
        resources.ApplyResources(Me.CommandManager, "CommandManager")
        Me.CommandManager.BottomRebar = Me.BottomRebar1
        Me.CommandManager.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.UiCommandBar1})
        Me.CommandManager.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdPrint, Me.cmdExcel, Me.cmdPDF, Me.cmdGraph})
        Me.CommandManager.ContainerControl = Me
        Me.CommandManager.EditContextMenu.ImageList = CType(resources.GetObject("CommandManager.EditContextMenu.ImageList"), System.Windows.Forms.ImageList)
        Me.CommandManager.EditContextMenu.Key = resources.GetString("CommandManager.EditContextMenu.Key")
        Me.CommandManager.EditContextMenu.LargeImageList = CType(resources.GetObject("CommandManager.EditContextMenu.LargeImageList"), System.Windows.Forms.ImageList)
        Me.CommandManager.Id = New System.Guid("4bba6fbe-6867-4f2b-bdf3-faae8b2906e6")
        Me.CommandManager.ImageList = Me.imlIcons
        Me.CommandManager.LeftRebar = Me.LeftRebar1
        Me.CommandManager.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.CommandManager.RightRebar = Me.RightRebar1
        Me.CommandManager.TopRebar = Me.TopRebar1
        Me.CommandManager.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'BottomRebar1
        '
        resources.ApplyResources(Me.BottomRebar1, "BottomRebar1")
        Me.BottomRebar1.CommandManager = Me.CommandManager
        Me.BottomRebar1.Name = "BottomRebar1"
        '
        'UiCommandBar1
        '
        resources.ApplyResources(Me.UiCommandBar1, "UiCommandBar1")
        Me.UiCommandBar1.CommandManager = Me.CommandManager
        Me.UiCommandBar1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdPrint1, Me.cmdGraph1, Me.Separator1, Me.cmdExcel1, Me.cmdPDF1})
        Me.UiCommandBar1.Name = "UiCommandBar1"
        '
        'cmdPrint1
        '
        resources.ApplyResources(Me.cmdPrint1, "cmdPrint1")
        Me.cmdPrint1.Name = "cmdPrint1"
        '
        'cmdGraph1
        '
        resources.ApplyResources(Me.cmdGraph1, "cmdGraph1")
        Me.cmdGraph1.Name = "cmdGraph1"
        '
        'Separator1
        '
        Me.Separator1.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        resources.ApplyResources(Me.Separator1, "Separator1")
        Me.Separator1.Name = "Separator1"
        '
        'cmdExcel1
        '
        resources.ApplyResources(Me.cmdExcel1, "cmdExcel1")
        Me.cmdExcel1.Name = "cmdExcel1"
        '
        'cmdPDF1
        '
        resources.ApplyResources(Me.cmdPDF1, "cmdPDF1")
        Me.cmdPDF1.Name = "cmdPDF1"
        '
        'cmdPrint
        '
        resources.ApplyResources(Me.cmdPrint, "cmdPrint")
        Me.cmdPrint.Name = "cmdPrint"
        '
        'cmdExcel
        '
        resources.ApplyResources(Me.cmdExcel, "cmdExcel")
        Me.cmdExcel.Name = "cmdExcel"
        '
        'cmdPDF
        '
        resources.ApplyResources(Me.cmdPDF, "cmdPDF")
        Me.cmdPDF.Name = "cmdPDF"
        '
        'cmdGraph
        '
        resources.ApplyResources(Me.cmdGraph, "cmdGraph")
        Me.cmdGraph.Name = "cmdGraph"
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
        Me.TopRebar1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.UiCommandBar1})
        Me.TopRebar1.CommandManager = Me.CommandManager
        Me.TopRebar1.Controls.Add(Me.UiCommandBar1)
        Me.TopRebar1.Name = "TopRebar1"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'frmReportWizard
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.UiGroupBox2)
        Me.Controls.Add(Me.UiGroupBox1)
        Me.Controls.Add(Me.TopRebar1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReportWizard"
        Me.ShowInTaskbar = False
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox2.ResumeLayout(False)
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        Me.UiGroupBox1.PerformLayout()
        CType(Me.CommandManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TopRebar1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents UiGroupBox2 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DynamicPanel1 As DynamicControls.DynamicPanel
    Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents lblDescripcion As System.Windows.Forms.Label
    Friend WithEvents lblReporte As System.Windows.Forms.Label
    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents UiCommandBar1 As Janus.Windows.UI.CommandBars.UICommandBar
    Friend WithEvents CommandManager As Janus.Windows.UI.CommandBars.UICommandManager
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents cmdPrint As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdExcel As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdPDF As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdGraph As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents imlIcons As System.Windows.Forms.ImageList
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents cmdPrint1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdGraph1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdExcel1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdPDF1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents SaveExcelFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents SavePDFFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
End Class
