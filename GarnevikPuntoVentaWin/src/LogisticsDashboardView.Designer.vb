<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LogisticsDashboardView
    Inherits Garnevik.PuntoVenta.Win.DashboardView

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LogisticsDashboardView))
        Dim ExplorerBarGroup1 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim ExplorerBarGroup2 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim ExplorerBarItem1 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarItem2 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarGroup3 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim ExplorerBarGroup4 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim ExplorerBarGroup5 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim grdDashboard_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim Annotation1 As dotnetCHARTING.WinForms.Annotation = New dotnetCHARTING.WinForms.Annotation
        Dim Label1 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim grdReportes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.ExplorerBarContainerControl5 = New Janus.Windows.ExplorerBar.ExplorerBarContainerControl
        Me.lblGrupo = New System.Windows.Forms.Label
        Me.lblUsuario = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ExplorerBarContainerControl4 = New Janus.Windows.ExplorerBar.ExplorerBarContainerControl
        Me.grdDashboard = New Janus.Windows.GridEX.GridEX
        Me.ExplorerBarContainerControl3 = New Janus.Windows.ExplorerBar.ExplorerBarContainerControl
        Me.UiTab1 = New Janus.Windows.UI.Tab.UITab
        Me.UiTabPage2 = New Janus.Windows.UI.Tab.UITabPage
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Label2 = New System.Windows.Forms.Label
        Me.BonosDataControl1 = New Garnevik.PuntoVenta.Win.BonosDataControl
        Me.UiTabPage3 = New Janus.Windows.UI.Tab.UITabPage
        Me.ChartReportes = New dotnetCHARTING.WinForms.Chart
        Me.ExplorerBarContainerControl2 = New Janus.Windows.ExplorerBar.ExplorerBarContainerControl
        Me.grdReportes = New Janus.Windows.GridEX.GridEX
        CType(Me.explorerBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.explorerBar.SuspendLayout()
        CType(Me.ribbon1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ExplorerBarContainerControl5.SuspendLayout()
        Me.ExplorerBarContainerControl4.SuspendLayout()
        CType(Me.grdDashboard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ExplorerBarContainerControl3.SuspendLayout()
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTab1.SuspendLayout()
        Me.UiTabPage2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.UiTabPage3.SuspendLayout()
        CType(Me.ChartReportes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ExplorerBarContainerControl2.SuspendLayout()
        CType(Me.grdReportes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'explorerBar
        '
        resources.ApplyResources(Me.explorerBar, "explorerBar")
        Me.explorerBar.Columns = 3
        Me.explorerBar.Controls.Add(Me.ExplorerBarContainerControl2)
        Me.explorerBar.Controls.Add(Me.ExplorerBarContainerControl3)
        Me.explorerBar.Controls.Add(Me.ExplorerBarContainerControl4)
        Me.explorerBar.Controls.Add(Me.ExplorerBarContainerControl5)
        resources.ApplyResources(ExplorerBarGroup1, "ExplorerBarGroup1")
        ExplorerBarGroup1.Container = True
        ExplorerBarGroup1.ContainerControl = Me.ExplorerBarContainerControl5
        ExplorerBarGroup1.Expandable = False
        ExplorerBarGroup1.Key = "egbUser"
        resources.ApplyResources(ExplorerBarGroup2, "ExplorerBarGroup2")
        ExplorerBarGroup2.Expandable = False
        resources.ApplyResources(ExplorerBarItem1, "ExplorerBarItem1")
        ExplorerBarItem1.Key = "cmdProductos"
        resources.ApplyResources(ExplorerBarItem2, "ExplorerBarItem2")
        ExplorerBarItem2.Key = "cmdHelpDesk"
        ExplorerBarGroup2.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem1, ExplorerBarItem2})
        ExplorerBarGroup2.Key = "egbGeneralFunctions"
        resources.ApplyResources(ExplorerBarGroup3, "ExplorerBarGroup3")
        ExplorerBarGroup3.Container = True
        ExplorerBarGroup3.ContainerControl = Me.ExplorerBarContainerControl4
        ExplorerBarGroup3.Expandable = False
        ExplorerBarGroup3.Key = "egbResumen"
        resources.ApplyResources(ExplorerBarGroup4, "ExplorerBarGroup4")
        ExplorerBarGroup4.ColumnSpan = 2
        ExplorerBarGroup4.Container = True
        ExplorerBarGroup4.ContainerControl = Me.ExplorerBarContainerControl3
        ExplorerBarGroup4.Expandable = False
        ExplorerBarGroup4.Key = "egbCharts"
        resources.ApplyResources(ExplorerBarGroup5, "ExplorerBarGroup5")
        ExplorerBarGroup5.Container = True
        ExplorerBarGroup5.ContainerControl = Me.ExplorerBarContainerControl2
        ExplorerBarGroup5.Expandable = False
        ExplorerBarGroup5.Key = "egbReportes"
        Me.explorerBar.Groups.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarGroup() {ExplorerBarGroup1, ExplorerBarGroup2, ExplorerBarGroup3, ExplorerBarGroup4, ExplorerBarGroup5})
        Me.explorerBar.ImageList = Me.imlIcons
        Me.explorerBar.WatermarkImage.Alpha = 48
        Me.explorerBar.WatermarkImage.Image = CType(resources.GetObject("explorerBar.WatermarkImage.Image"), System.Drawing.Image)
        Me.explorerBar.WatermarkImage.MaskColor = System.Drawing.Color.Transparent
        '
        'ribbon1
        '
        resources.ApplyResources(Me.ribbon1, "ribbon1")
        Me.ribbon1.ControlBoxMenu.SuperTipSettings.FooterText = resources.GetString("ribbon1.ControlBoxMenu.SuperTipSettings.FooterText")
        Me.ribbon1.ControlBoxMenu.SuperTipSettings.HeaderText = resources.GetString("ribbon1.ControlBoxMenu.SuperTipSettings.HeaderText")
        Me.ribbon1.ControlBoxMenu.SuperTipSettings.ImageListProvider = Me.ribbon1.ControlBoxMenu
        Me.ribbon1.ControlBoxMenu.SuperTipSettings.Text = resources.GetString("ribbon1.ControlBoxMenu.SuperTipSettings.Text")
        Me.ribbon1.SuperTipComponent.AutoPopDelay = 2000
        Me.ribbon1.SuperTipComponent.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ribbon1.SuperTipComponent.ImageList = Nothing
        '
        'imlIcons
        '
        Me.imlIcons.ImageStream = CType(resources.GetObject("imlIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlIcons.Images.SetKeyName(0, "crdesigner.ico")
        Me.imlIcons.Images.SetKeyName(1, "Whistler2419_Pie-Graph.ico")
        '
        'uisLegend
        '
        resources.ApplyResources(Me.uisLegend, "uisLegend")
        Me.uisLegend.SuperTipComponent.AutoPopDelay = 2000
        Me.uisLegend.SuperTipComponent.ImageList = Nothing
        '
        'ExplorerBarContainerControl5
        '
        resources.ApplyResources(Me.ExplorerBarContainerControl5, "ExplorerBarContainerControl5")
        Me.ExplorerBarContainerControl5.Controls.Add(Me.lblGrupo)
        Me.ExplorerBarContainerControl5.Controls.Add(Me.lblUsuario)
        Me.ExplorerBarContainerControl5.Controls.Add(Me.Label1)
        Me.ExplorerBarContainerControl5.Name = "ExplorerBarContainerControl5"
        '
        'lblGrupo
        '
        resources.ApplyResources(Me.lblGrupo, "lblGrupo")
        Me.lblGrupo.BackColor = System.Drawing.Color.Transparent
        Me.lblGrupo.Name = "lblGrupo"
        '
        'lblUsuario
        '
        resources.ApplyResources(Me.lblUsuario, "lblUsuario")
        Me.lblUsuario.BackColor = System.Drawing.Color.Transparent
        Me.lblUsuario.Name = "lblUsuario"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Name = "Label1"
        '
        'ExplorerBarContainerControl4
        '
        resources.ApplyResources(Me.ExplorerBarContainerControl4, "ExplorerBarContainerControl4")
        Me.ExplorerBarContainerControl4.Controls.Add(Me.grdDashboard)
        Me.ExplorerBarContainerControl4.Name = "ExplorerBarContainerControl4"
        '
        'grdDashboard
        '
        resources.ApplyResources(Me.grdDashboard, "grdDashboard")
        Me.grdDashboard.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdDashboard.ColumnAutoResize = True
        Me.grdDashboard.ColumnHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        resources.ApplyResources(grdDashboard_DesignTimeLayout, "grdDashboard_DesignTimeLayout")
        Me.grdDashboard.DesignTimeLayout = grdDashboard_DesignTimeLayout
        Me.grdDashboard.GridLines = Janus.Windows.GridEX.GridLines.Vertical
        Me.grdDashboard.GroupByBoxVisible = False
        Me.grdDashboard.GroupRowVisualStyle = Janus.Windows.GridEX.GroupRowVisualStyle.OutlookGroup
        Me.grdDashboard.HideColumnsWhenGrouped = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdDashboard.Name = "grdDashboard"
        Me.grdDashboard.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.grdDashboard.RowFormatStyle.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grdDashboard.RowFormatStyle.ForeColor = System.Drawing.Color.Navy
        Me.grdDashboard.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'ExplorerBarContainerControl3
        '
        resources.ApplyResources(Me.ExplorerBarContainerControl3, "ExplorerBarContainerControl3")
        Me.ExplorerBarContainerControl3.Controls.Add(Me.UiTab1)
        Me.ExplorerBarContainerControl3.Name = "ExplorerBarContainerControl3"
        '
        'UiTab1
        '
        resources.ApplyResources(Me.UiTab1, "UiTab1")
        Me.UiTab1.Name = "UiTab1"
        Me.UiTab1.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPage2, Me.UiTabPage3})
        Me.UiTab1.TabStripAlignment = Janus.Windows.UI.Tab.TabStripAlignment.Left
        '
        'UiTabPage2
        '
        resources.ApplyResources(Me.UiTabPage2, "UiTabPage2")
        Me.UiTabPage2.Controls.Add(Me.TableLayoutPanel1)
        Me.UiTabPage2.Key = "BonoVentas"
        Me.UiTabPage2.Name = "UiTabPage2"
        Me.UiTabPage2.TabStop = True
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.BonosDataControl1, 0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Name = "Label2"
        '
        'BonosDataControl1
        '
        resources.ApplyResources(Me.BonosDataControl1, "BonosDataControl1")
        Me.BonosDataControl1.AllowEdit = True
        Me.BonosDataControl1.BackColor = System.Drawing.Color.Transparent
        Me.BonosDataControl1.DataMember = Nothing
        Me.BonosDataControl1.DataSet = Nothing
        Me.BonosDataControl1.EditMode = Garnevik.PuntoVenta.Win.DataFormEditMode.Edit
        Me.BonosDataControl1.IsProcessing = False
        Me.BonosDataControl1.Name = "BonosDataControl1"
        Me.BonosDataControl1.PrimaryKey = Nothing
        Me.BonosDataControl1.UseTabBackground = False
        '
        'UiTabPage3
        '
        resources.ApplyResources(Me.UiTabPage3, "UiTabPage3")
        Me.UiTabPage3.Controls.Add(Me.ChartReportes)
        Me.UiTabPage3.Key = "Reportes"
        Me.UiTabPage3.Name = "UiTabPage3"
        Me.UiTabPage3.TabStop = True
        '
        'ChartReportes
        '
        resources.ApplyResources(Me.ChartReportes, "ChartReportes")
        Me.ChartReportes.Background.Color = System.Drawing.Color.White
        Annotation1.Background.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        Annotation1.DynamicSize = True
        Annotation1.InteriorLine.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Annotation1.InteriorLine.Visible = True
        Annotation1.Line.Color = System.Drawing.Color.Gray
        Annotation1.Line.Visible = True
        Annotation1.Orientation = CType(5, dotnetCHARTING.WinForms.Orientation)
        Annotation1.Padding = 2
        Annotation1.Shadow.Visible = False
        Annotation1.Size = New System.Drawing.Size(659, 470)
        Annotation1.Visible = True
        Me.ChartReportes.Box = Annotation1
        Me.ChartReportes.ChartArea.Background.Color = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ChartReportes.ChartArea.CornerTopLeft = CType(0, dotnetCHARTING.WinForms.BoxCorner)
        Me.ChartReportes.ChartArea.DefaultElement.DefaultSubValue.Line.Color = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.ChartReportes.ChartArea.DefaultElement.DefaultSubValue.Line.Visible = True
        Me.ChartReportes.ChartArea.DefaultElement.DefaultSubValue.Visible = True
        Me.ChartReportes.ChartArea.DefaultElement.LegendEntry.DividerLine.Color = System.Drawing.Color.Empty
        Me.ChartReportes.ChartArea.DefaultElement.LegendEntry.DividerLine.Visible = True
        Me.ChartReportes.ChartArea.DefaultElement.Outline.Visible = True
        Me.ChartReportes.ChartArea.DefaultElement.SmartLabel.Line.Visible = True
        Me.ChartReportes.ChartArea.InteriorLine.Color = System.Drawing.Color.LightGray
        Me.ChartReportes.ChartArea.InteriorLine.Visible = True
        Me.ChartReportes.ChartArea.Label.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ChartReportes.ChartArea.LegendBox.Background.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.ChartReportes.ChartArea.LegendBox.CornerBottomRight = CType(1, dotnetCHARTING.WinForms.BoxCorner)
        Me.ChartReportes.ChartArea.LegendBox.DefaultEntry.DividerLine.Color = System.Drawing.Color.Empty
        Me.ChartReportes.ChartArea.LegendBox.DefaultEntry.DividerLine.Visible = True
        Me.ChartReportes.ChartArea.LegendBox.HeaderEntry.DividerLine.Color = System.Drawing.Color.Gray
        Me.ChartReportes.ChartArea.LegendBox.HeaderEntry.DividerLine.Visible = True
        Me.ChartReportes.ChartArea.LegendBox.HeaderEntry.Name = "Name"
        Me.ChartReportes.ChartArea.LegendBox.HeaderEntry.SortOrder = -1
        Me.ChartReportes.ChartArea.LegendBox.HeaderEntry.Value = "Value"
        Me.ChartReportes.ChartArea.LegendBox.HeaderEntry.Visible = False
        Me.ChartReportes.ChartArea.LegendBox.InteriorLine.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ChartReportes.ChartArea.LegendBox.InteriorLine.Visible = True
        Me.ChartReportes.ChartArea.LegendBox.Line.Color = System.Drawing.Color.Gray
        Me.ChartReportes.ChartArea.LegendBox.Line.Visible = True
        Me.ChartReportes.ChartArea.LegendBox.Padding = 4
        Me.ChartReportes.ChartArea.LegendBox.Position = dotnetCHARTING.WinForms.LegendBoxPosition.UpperLeft
        Me.ChartReportes.ChartArea.LegendBox.Visible = True
        Me.ChartReportes.ChartArea.Line.Color = System.Drawing.Color.Gray
        Me.ChartReportes.ChartArea.Line.Visible = True
        Me.ChartReportes.ChartArea.StartDateOfYear = New Date(CType(0, Long))
        Me.ChartReportes.ChartArea.TitleBox.Background.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.ChartReportes.ChartArea.TitleBox.InteriorLine.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ChartReportes.ChartArea.TitleBox.InteriorLine.Visible = True
        Me.ChartReportes.ChartArea.TitleBox.Label.Color = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.ChartReportes.ChartArea.TitleBox.Label.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ChartReportes.ChartArea.TitleBox.Line.Color = System.Drawing.Color.Gray
        Me.ChartReportes.ChartArea.TitleBox.Line.Visible = True
        Me.ChartReportes.ChartArea.TitleBox.Visible = True
        Me.ChartReportes.ChartArea.XAxis.DefaultTick.GridLine.Color = System.Drawing.Color.LightGray
        Me.ChartReportes.ChartArea.XAxis.DefaultTick.GridLine.Visible = True
        Me.ChartReportes.ChartArea.XAxis.DefaultTick.Line.Length = 3
        Me.ChartReportes.ChartArea.XAxis.DefaultTick.Line.Visible = True
        Me.ChartReportes.ChartArea.XAxis.MinorTimeIntervalAdvanced.Start = New Date(CType(0, Long))
        Me.ChartReportes.ChartArea.XAxis.MinorTimeIntervalAdvanced.Unit = dotnetCHARTING.WinForms.TimeInterval.Undefined
        Me.ChartReportes.ChartArea.XAxis.ScaleBreakLine.Visible = True
        Me.ChartReportes.ChartArea.XAxis.TickLabelSeparatorLine.Visible = True
        Me.ChartReportes.ChartArea.XAxis.TimeIntervalAdvanced.Start = New Date(CType(0, Long))
        Me.ChartReportes.ChartArea.XAxis.TimeIntervalAdvanced.Unit = dotnetCHARTING.WinForms.TimeInterval.Days
        Me.ChartReportes.ChartArea.XAxis.ZeroTick.GridLine.Color = System.Drawing.Color.Red
        Me.ChartReportes.ChartArea.XAxis.ZeroTick.GridLine.Visible = True
        Me.ChartReportes.ChartArea.XAxis.ZeroTick.Line.Length = 3
        Me.ChartReportes.ChartArea.XAxis.ZeroTick.Line.Visible = True
        Me.ChartReportes.ChartArea.YAxis.DefaultTick.GridLine.Color = System.Drawing.Color.LightGray
        Me.ChartReportes.ChartArea.YAxis.DefaultTick.GridLine.Visible = True
        Me.ChartReportes.ChartArea.YAxis.DefaultTick.Line.Length = 3
        Me.ChartReportes.ChartArea.YAxis.DefaultTick.Line.Visible = True
        Me.ChartReportes.ChartArea.YAxis.ScaleBreakLine.Visible = True
        Me.ChartReportes.ChartArea.YAxis.TickLabelSeparatorLine.Visible = True
        Me.ChartReportes.ChartArea.YAxis.TimeIntervalAdvanced.Start = New Date(CType(0, Long))
        Me.ChartReportes.ChartArea.YAxis.TimeIntervalAdvanced.Unit = dotnetCHARTING.WinForms.TimeInterval.Days
        Me.ChartReportes.ChartArea.YAxis.ZeroTick.GridLine.Color = System.Drawing.Color.Red
        Me.ChartReportes.ChartArea.YAxis.ZeroTick.GridLine.Visible = True
        Me.ChartReportes.ChartArea.YAxis.ZeroTick.Line.Length = 3
        Me.ChartReportes.ChartArea.YAxis.ZeroTick.Line.Visible = True
        Me.ChartReportes.DataGrid = Nothing
        Me.ChartReportes.DefaultElement.DefaultSubValue.Line.Visible = True
        Me.ChartReportes.DefaultElement.DefaultSubValue.Visible = True
        Me.ChartReportes.DefaultElement.LegendEntry.DividerLine.Color = System.Drawing.Color.Empty
        Me.ChartReportes.DefaultElement.LegendEntry.DividerLine.Visible = True
        Me.ChartReportes.DefaultElement.Outline.Visible = True
        Me.ChartReportes.Name = "ChartReportes"
        Me.ChartReportes.NoDataLabel.Text = "No Data"
        Me.ChartReportes.ObjectChart = Label1
        Me.ChartReportes.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.Two
        Me.ChartReportes.SmartLabelLine.Visible = True
        Me.ChartReportes.StartDateOfYear = New Date(CType(0, Long))
        Me.ChartReportes.TempDirectory = "C:\Documents and Settings\usuario\Local Settings\Temp\"
        '
        'ExplorerBarContainerControl2
        '
        resources.ApplyResources(Me.ExplorerBarContainerControl2, "ExplorerBarContainerControl2")
        Me.ExplorerBarContainerControl2.Controls.Add(Me.grdReportes)
        Me.ExplorerBarContainerControl2.Name = "ExplorerBarContainerControl2"
        '
        'grdReportes
        '
        resources.ApplyResources(Me.grdReportes, "grdReportes")
        Me.grdReportes.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdReportes.BorderStyle = Janus.Windows.GridEX.BorderStyle.None
        Me.grdReportes.ColumnAutoResize = True
        Me.grdReportes.ColumnHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        resources.ApplyResources(grdReportes_DesignTimeLayout, "grdReportes_DesignTimeLayout")
        Me.grdReportes.DesignTimeLayout = grdReportes_DesignTimeLayout
        Me.grdReportes.FocusStyle = Janus.Windows.GridEX.FocusStyle.Solid
        Me.grdReportes.GridLines = Janus.Windows.GridEX.GridLines.Vertical
        Me.grdReportes.GroupByBoxVisible = False
        Me.grdReportes.HideSelection = Janus.Windows.GridEX.HideSelection.HighlightInactive
        Me.grdReportes.ImageList = Me.imlIcons
        Me.grdReportes.KeepRowSettings = True
        Me.grdReportes.Name = "grdReportes"
        Me.grdReportes.RowFormatStyle.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.grdReportes.SelectedFormatStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.grdReportes.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'LogisticsDashboardView
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Name = "LogisticsDashboardView"
        CType(Me.explorerBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.explorerBar.ResumeLayout(False)
        CType(Me.ribbon1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ExplorerBarContainerControl5.ResumeLayout(False)
        Me.ExplorerBarContainerControl5.PerformLayout()
        Me.ExplorerBarContainerControl4.ResumeLayout(False)
        CType(Me.grdDashboard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ExplorerBarContainerControl3.ResumeLayout(False)
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTab1.ResumeLayout(False)
        Me.UiTabPage2.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.UiTabPage3.ResumeLayout(False)
        CType(Me.ChartReportes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ExplorerBarContainerControl2.ResumeLayout(False)
        CType(Me.grdReportes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ExplorerBarContainerControl2 As Janus.Windows.ExplorerBar.ExplorerBarContainerControl
    Friend WithEvents ExplorerBarContainerControl3 As Janus.Windows.ExplorerBar.ExplorerBarContainerControl
    Friend WithEvents ExplorerBarContainerControl4 As Janus.Windows.ExplorerBar.ExplorerBarContainerControl
    Friend WithEvents ExplorerBarContainerControl5 As Janus.Windows.ExplorerBar.ExplorerBarContainerControl
    Friend WithEvents grdDashboard As Janus.Windows.GridEX.GridEX
    Friend WithEvents grdReportes As Janus.Windows.GridEX.GridEX
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblGrupo As System.Windows.Forms.Label
    Friend WithEvents UiTab1 As Janus.Windows.UI.Tab.UITab
    Friend WithEvents UiTabPage2 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPage3 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents ChartReportes As dotnetCHARTING.WinForms.Chart
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BonosDataControl1 As Garnevik.PuntoVenta.Win.BonosDataControl

End Class
