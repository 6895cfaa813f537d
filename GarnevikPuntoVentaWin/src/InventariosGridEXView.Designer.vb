<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InventariosGridEXView
    Inherits Garnevik.PuntoVenta.Win.GridEXView

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InventariosGridEXView))
		Dim GridEX_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
		Me.InventariosFilterControl1 = New Garnevik.PuntoVenta.Win.InventariosFilterControl()
		Me.rtabMovimientos = New Janus.Windows.Ribbon.RibbonTab()
		Me.rbngMovimientos = New Janus.Windows.Ribbon.RibbonGroup()
		Me.cmdMovSeparator0 = New Janus.Windows.Ribbon.SeparatorCommand()
		Me.cmdOrdenTraspaso = New Janus.Windows.Ribbon.ButtonCommand()
		Me.cmdMovSeparator1 = New Janus.Windows.Ribbon.SeparatorCommand()
		Me.cmdSalidaTraspaso = New Janus.Windows.Ribbon.ButtonCommand()
		Me.cmdMovSeparator2 = New Janus.Windows.Ribbon.SeparatorCommand()
		Me.cmdTransferencia = New Janus.Windows.Ribbon.ButtonCommand()
		Me.cmdMovSeparator3 = New Janus.Windows.Ribbon.SeparatorCommand()
		Me.cmdEntradaDiversa = New Janus.Windows.Ribbon.ButtonCommand()
		Me.cmdMovSeparator4 = New Janus.Windows.Ribbon.SeparatorCommand()
		Me.cmdSalidaDiversa = New Janus.Windows.Ribbon.ButtonCommand()
		Me.cmdMovSeparator5 = New Janus.Windows.Ribbon.SeparatorCommand()
		Me.rbngInventory = New Janus.Windows.Ribbon.RibbonGroup()
		Me.cmdKardexInv = New Janus.Windows.Ribbon.ButtonCommand()
		Me.cmdGarantia = New Janus.Windows.Ribbon.ButtonCommand()
		Me.cmdMovSeparator6 = New Janus.Windows.Ribbon.SeparatorCommand()
		CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmdHeader, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.commandManager, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ribbon1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.GridEX, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.panelManager, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.uipFilter, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.uipFilter.SuspendLayout()
		Me.uipFilterContainer.SuspendLayout()
		Me.SuspendLayout()
		'
		'printDocument
		'
		resources.ApplyResources(Me.printDocument, "printDocument")
		'
		'TopRebar1
		'
		resources.ApplyResources(Me.TopRebar1, "TopRebar1")
		'
		'cmdHeader
		'
		resources.ApplyResources(Me.cmdHeader, "cmdHeader")
		'
		'commandManager
		'
		resources.ApplyResources(Me.commandManager, "commandManager")
		CType(Me.commandManager.EditContextMenu, Janus.Windows.UI.CommandBars.UIContextMenu).ImageList = CType(resources.GetObject("commandManager.EditContextMenu.ImageList"), System.Windows.Forms.ImageList)
		CType(Me.commandManager.EditContextMenu, Janus.Windows.UI.CommandBars.UIContextMenu).Key = resources.GetString("commandManager.EditContextMenu.Key")
		CType(Me.commandManager.EditContextMenu, Janus.Windows.UI.CommandBars.UIContextMenu).LargeImageList = CType(resources.GetObject("commandManager.EditContextMenu.LargeImageList"), System.Windows.Forms.ImageList)
		Me.commandManager.EditContextMenu.SetUseJanusEditMenu(Me.GridEX, True)
		resources.ApplyResources(Me.cmdCurrentView1, "cmdCurrentView1")
		resources.ApplyResources(Me.cmdView, "cmdView")
		resources.ApplyResources(Me.cmdShowFields1, "cmdShowFields1")
		resources.ApplyResources(Me.cmdSort1, "cmdSort1")
		resources.ApplyResources(Me.cmdCurrentView, "cmdCurrentView")
		resources.ApplyResources(Me.cmdShowFields, "cmdShowFields")
		resources.ApplyResources(Me.cmdSort, "cmdSort")
		resources.ApplyResources(Me.cmdGroupBy, "cmdGroupBy")
		resources.ApplyResources(Me.cmdFormatView, "cmdFormatView")
		resources.ApplyResources(Me.cmdAutomaticFormatting, "cmdAutomaticFormatting")
		resources.ApplyResources(Me.cmdViewSummary, "cmdViewSummary")
		resources.ApplyResources(Me.cmdSortAscending, "cmdSortAscending")
		resources.ApplyResources(Me.cmdSortDescending, "cmdSortDescending")
		resources.ApplyResources(Me.cmdGroupByThisField, "cmdGroupByThisField")
		resources.ApplyResources(Me.cmdGroupByBox, "cmdGroupByBox")
		resources.ApplyResources(Me.cmdRemoveThisColumn, "cmdRemoveThisColumn")
		resources.ApplyResources(Me.cmdFieldChooser, "cmdFieldChooser")
		resources.ApplyResources(Me.cmdColumnAlignment, "cmdColumnAlignment")
		resources.ApplyResources(Me.cmdBestFit, "cmdBestFit")
		resources.ApplyResources(Me.cmdCustomizeView, "cmdCustomizeView")
		resources.ApplyResources(Me.cmdAlignLeft, "cmdAlignLeft")
		resources.ApplyResources(Me.cmdAlignRight, "cmdAlignRight")
		resources.ApplyResources(Me.cmdAlignCenter, "cmdAlignCenter")
		resources.ApplyResources(Me.cmdGroupBy1, "cmdGroupBy1")
		resources.ApplyResources(Me.cmdFormatView1, "cmdFormatView1")
		resources.ApplyResources(Me.cmdAutomaticFormatting1, "cmdAutomaticFormatting1")
		resources.ApplyResources(Me.cmdViewSummary1, "cmdViewSummary1")
		resources.ApplyResources(Me.cmdAlignLeft1, "cmdAlignLeft1")
		resources.ApplyResources(Me.cmdAlignRight1, "cmdAlignRight1")
		resources.ApplyResources(Me.cmdAlignCenter1, "cmdAlignCenter1")
		resources.ApplyResources(Me.cmdSortAscending1, "cmdSortAscending1")
		resources.ApplyResources(Me.cmdSortDescending1, "cmdSortDescending1")
		resources.ApplyResources(Me.cmdSeparator1, "cmdSeparator1")
		resources.ApplyResources(Me.cmdGroupByThisField1, "cmdGroupByThisField1")
		resources.ApplyResources(Me.cmdGroupByBox1, "cmdGroupByBox1")
		resources.ApplyResources(Me.cmdSeparator2, "cmdSeparator2")
		resources.ApplyResources(Me.cmdRemoveThisColumn1, "cmdRemoveThisColumn1")
		resources.ApplyResources(Me.cmdFieldChooser1, "cmdFieldChooser1")
		resources.ApplyResources(Me.cmdSeparator3, "cmdSeparator3")
		resources.ApplyResources(Me.cmdColumnAlignment1, "cmdColumnAlignment1")
		resources.ApplyResources(Me.cmdBestFit1, "cmdBestFit1")
		resources.ApplyResources(Me.cmdSeparator4, "cmdSeparator4")
		resources.ApplyResources(Me.cmdCustomizeView1, "cmdCustomizeView1")
		resources.ApplyResources(Me.Separator1, "Separator1")
		'
		'ribbon1
		'
		resources.ApplyResources(Me.ribbon1, "ribbon1")
		Me.ribbon1.ControlBoxMenu.SuperTipSettings.FooterText = resources.GetString("ribbon1.ControlBoxMenu.SuperTipSettings.FooterText")
		Me.ribbon1.ControlBoxMenu.SuperTipSettings.HeaderText = resources.GetString("ribbon1.ControlBoxMenu.SuperTipSettings.HeaderText")
		Me.ribbon1.ControlBoxMenu.SuperTipSettings.ImageListProvider = CType(Me.ribbon1.ControlBoxMenu, Janus.Windows.Common.IImageListProvider)
		Me.ribbon1.ControlBoxMenu.SuperTipSettings.Text = resources.GetString("ribbon1.ControlBoxMenu.SuperTipSettings.Text")
		Me.ribbon1.SuperTipComponent.AutoPopDelay = 2000
		Me.ribbon1.SuperTipComponent.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ribbon1.Tabs.AddRange(New Janus.Windows.Ribbon.RibbonTab() {Me.rtabMovimientos})
		Me.rtabHome.Groups.AddRange(New Janus.Windows.Ribbon.RibbonGroup() {Me.rbngInventory})
		resources.ApplyResources(Me.rtabHome, "rtabHome")
		'
		'rbngViewSettings
		'
		Me.rbngViewSettings.DialogButtonSuperTipSettings.FooterText = resources.GetString("rbngViewSettings.DialogButtonSuperTipSettings.FooterText")
		Me.rbngViewSettings.DialogButtonSuperTipSettings.HeaderText = resources.GetString("rbngViewSettings.DialogButtonSuperTipSettings.HeaderText")
		Me.rbngViewSettings.DialogButtonSuperTipSettings.ImageListProvider = CType(Me.rbngViewSettings, Janus.Windows.Common.IImageListProvider)
		Me.rbngViewSettings.DialogButtonSuperTipSettings.Text = resources.GetString("rbngViewSettings.DialogButtonSuperTipSettings.Text")
		resources.ApplyResources(Me.rbngViewSettings, "rbngViewSettings")
		Me.rbngViewSettings.SuperTipSettings.FooterText = resources.GetString("rbngViewSettings.SuperTipSettings.FooterText")
		Me.rbngViewSettings.SuperTipSettings.HeaderText = resources.GetString("rbngViewSettings.SuperTipSettings.HeaderText")
		Me.rbngViewSettings.SuperTipSettings.ImageListProvider = CType(Me.rbngViewSettings, Janus.Windows.Common.IImageListProvider)
		Me.rbngViewSettings.SuperTipSettings.Text = resources.GetString("rbngViewSettings.SuperTipSettings.Text")
		'
		'rcmdGroupByBox
		'
		resources.ApplyResources(Me.rcmdGroupByBox, "rcmdGroupByBox")
		Me.rcmdGroupByBox.SuperTipSettings.FooterText = resources.GetString("rcmdGroupByBox.SuperTipSettings.FooterText")
		Me.rcmdGroupByBox.SuperTipSettings.HeaderText = resources.GetString("rcmdGroupByBox.SuperTipSettings.HeaderText")
		Me.rcmdGroupByBox.SuperTipSettings.ImageListProvider = CType(Me.rcmdGroupByBox, Janus.Windows.Common.IImageListProvider)
		Me.rcmdGroupByBox.SuperTipSettings.Text = resources.GetString("rcmdGroupByBox.SuperTipSettings.Text")
		'
		'rcmdFieldChooser
		'
		resources.ApplyResources(Me.rcmdFieldChooser, "rcmdFieldChooser")
		Me.rcmdFieldChooser.SuperTipSettings.FooterText = resources.GetString("rcmdFieldChooser.SuperTipSettings.FooterText")
		Me.rcmdFieldChooser.SuperTipSettings.HeaderText = resources.GetString("rcmdFieldChooser.SuperTipSettings.HeaderText")
		Me.rcmdFieldChooser.SuperTipSettings.ImageListProvider = CType(Me.rcmdFieldChooser, Janus.Windows.Common.IImageListProvider)
		Me.rcmdFieldChooser.SuperTipSettings.Text = resources.GetString("rcmdFieldChooser.SuperTipSettings.Text")
		'
		'rcmdFilterEditor
		'
		resources.ApplyResources(Me.rcmdFilterEditor, "rcmdFilterEditor")
		Me.rcmdFilterEditor.SuperTipSettings.FooterText = resources.GetString("rcmdFilterEditor.SuperTipSettings.FooterText")
		Me.rcmdFilterEditor.SuperTipSettings.HeaderText = resources.GetString("rcmdFilterEditor.SuperTipSettings.HeaderText")
		Me.rcmdFilterEditor.SuperTipSettings.ImageListProvider = CType(Me.rcmdFilterEditor, Janus.Windows.Common.IImageListProvider)
		Me.rcmdFilterEditor.SuperTipSettings.Text = resources.GetString("rcmdFilterEditor.SuperTipSettings.Text")
		'
		'ddCurrentView
		'
		resources.ApplyResources(Me.ddCurrentView, "ddCurrentView")
		Me.ddCurrentView.SuperTipSettings.FooterText = resources.GetString("ddCurrentView.SuperTipSettings.FooterText")
		Me.ddCurrentView.SuperTipSettings.HeaderText = resources.GetString("ddCurrentView.SuperTipSettings.HeaderText")
		Me.ddCurrentView.SuperTipSettings.ImageListProvider = CType(Me.ddCurrentView, Janus.Windows.Common.IImageListProvider)
		Me.ddCurrentView.SuperTipSettings.Text = resources.GetString("ddCurrentView.SuperTipSettings.Text")
		'
		'rcmdShowFields
		'
		resources.ApplyResources(Me.rcmdShowFields, "rcmdShowFields")
		Me.rcmdShowFields.SuperTipSettings.FooterText = resources.GetString("rcmdShowFields.SuperTipSettings.FooterText")
		Me.rcmdShowFields.SuperTipSettings.HeaderText = resources.GetString("rcmdShowFields.SuperTipSettings.HeaderText")
		Me.rcmdShowFields.SuperTipSettings.ImageListProvider = CType(Me.rcmdShowFields, Janus.Windows.Common.IImageListProvider)
		Me.rcmdShowFields.SuperTipSettings.Text = resources.GetString("rcmdShowFields.SuperTipSettings.Text")
		'
		'rcmdSort
		'
		resources.ApplyResources(Me.rcmdSort, "rcmdSort")
		Me.rcmdSort.SuperTipSettings.FooterText = resources.GetString("rcmdSort.SuperTipSettings.FooterText")
		Me.rcmdSort.SuperTipSettings.HeaderText = resources.GetString("rcmdSort.SuperTipSettings.HeaderText")
		Me.rcmdSort.SuperTipSettings.ImageListProvider = CType(Me.rcmdSort, Janus.Windows.Common.IImageListProvider)
		Me.rcmdSort.SuperTipSettings.Text = resources.GetString("rcmdSort.SuperTipSettings.Text")
		'
		'rcmdGroupBy
		'
		resources.ApplyResources(Me.rcmdGroupBy, "rcmdGroupBy")
		Me.rcmdGroupBy.SuperTipSettings.FooterText = resources.GetString("rcmdGroupBy.SuperTipSettings.FooterText")
		Me.rcmdGroupBy.SuperTipSettings.HeaderText = resources.GetString("rcmdGroupBy.SuperTipSettings.HeaderText")
		Me.rcmdGroupBy.SuperTipSettings.ImageListProvider = CType(Me.rcmdGroupBy, Janus.Windows.Common.IImageListProvider)
		Me.rcmdGroupBy.SuperTipSettings.Text = resources.GetString("rcmdGroupBy.SuperTipSettings.Text")
		'
		'rcmdFormatView
		'
		resources.ApplyResources(Me.rcmdFormatView, "rcmdFormatView")
		Me.rcmdFormatView.SuperTipSettings.FooterText = resources.GetString("rcmdFormatView.SuperTipSettings.FooterText")
		Me.rcmdFormatView.SuperTipSettings.HeaderText = resources.GetString("rcmdFormatView.SuperTipSettings.HeaderText")
		Me.rcmdFormatView.SuperTipSettings.ImageListProvider = CType(Me.rcmdFormatView, Janus.Windows.Common.IImageListProvider)
		Me.rcmdFormatView.SuperTipSettings.Text = resources.GetString("rcmdFormatView.SuperTipSettings.Text")
		'
		'rcmdFormatConditions
		'
		resources.ApplyResources(Me.rcmdFormatConditions, "rcmdFormatConditions")
		Me.rcmdFormatConditions.SuperTipSettings.FooterText = resources.GetString("rcmdFormatConditions.SuperTipSettings.FooterText")
		Me.rcmdFormatConditions.SuperTipSettings.HeaderText = resources.GetString("rcmdFormatConditions.SuperTipSettings.HeaderText")
		Me.rcmdFormatConditions.SuperTipSettings.ImageListProvider = CType(Me.rcmdFormatConditions, Janus.Windows.Common.IImageListProvider)
		Me.rcmdFormatConditions.SuperTipSettings.Text = resources.GetString("rcmdFormatConditions.SuperTipSettings.Text")
		'
		'separatorCommand2
		'
		resources.ApplyResources(Me.separatorCommand2, "separatorCommand2")
		'
		'rcmdViewSummary
		'
		resources.ApplyResources(Me.rcmdViewSummary, "rcmdViewSummary")
		Me.rcmdViewSummary.SuperTipSettings.FooterText = resources.GetString("rcmdViewSummary.SuperTipSettings.FooterText")
		Me.rcmdViewSummary.SuperTipSettings.HeaderText = resources.GetString("rcmdViewSummary.SuperTipSettings.HeaderText")
		Me.rcmdViewSummary.SuperTipSettings.ImageListProvider = CType(Me.rcmdViewSummary, Janus.Windows.Common.IImageListProvider)
		Me.rcmdViewSummary.SuperTipSettings.Text = resources.GetString("rcmdViewSummary.SuperTipSettings.Text")
		'
		'GridEX
		'
		resources.ApplyResources(Me.GridEX, "GridEX")
		resources.ApplyResources(GridEX_DesignTimeLayout, "GridEX_DesignTimeLayout")
		Me.GridEX.DesignTimeLayout = GridEX_DesignTimeLayout
		Me.GridEX.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
		Me.GridEX.HeaderFormatStyle.FontBold = Janus.Windows.GridEX.TriState.[True]
		Me.GridEX.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
		'
		'FilterEditor1
		'
		resources.ApplyResources(Me.FilterEditor1, "FilterEditor1")
		Me.FilterEditor1.MinSize = New System.Drawing.Size(16, 44)
		'
		'rbngReportes
		'
		Me.rbngReportes.DialogButtonSuperTipSettings.FooterText = resources.GetString("rbngReportes.DialogButtonSuperTipSettings.FooterText")
		Me.rbngReportes.DialogButtonSuperTipSettings.HeaderText = resources.GetString("rbngReportes.DialogButtonSuperTipSettings.HeaderText")
		Me.rbngReportes.DialogButtonSuperTipSettings.ImageListProvider = CType(Me.rbngReportes, Janus.Windows.Common.IImageListProvider)
		Me.rbngReportes.DialogButtonSuperTipSettings.Text = resources.GetString("rbngReportes.DialogButtonSuperTipSettings.Text")
		resources.ApplyResources(Me.rbngReportes, "rbngReportes")
		Me.rbngReportes.SuperTipSettings.FooterText = resources.GetString("rbngReportes.SuperTipSettings.FooterText")
		Me.rbngReportes.SuperTipSettings.HeaderText = resources.GetString("rbngReportes.SuperTipSettings.HeaderText")
		Me.rbngReportes.SuperTipSettings.ImageListProvider = CType(Me.rbngReportes, Janus.Windows.Common.IImageListProvider)
		Me.rbngReportes.SuperTipSettings.Text = resources.GetString("rbngReportes.SuperTipSettings.Text")
		'
		'panelManager
		'
		Me.panelManager.DefaultPanelSettings.AutoHideButtonVisible = CType(resources.GetObject("panelManager.DefaultPanelSettings.AutoHideButtonVisible"), Boolean)
		Me.panelManager.DefaultPanelSettings.BorderCaption = CType(resources.GetObject("panelManager.DefaultPanelSettings.BorderCaption"), Boolean)
		Me.panelManager.DefaultPanelSettings.CaptionHeight = CType(resources.GetObject("panelManager.DefaultPanelSettings.CaptionHeight"), Integer)
		Me.panelManager.DefaultPanelSettings.CaptionVisible = CType(resources.GetObject("panelManager.DefaultPanelSettings.CaptionVisible"), Boolean)
		Me.panelManager.DefaultPanelSettings.CloseButtonVisible = CType(resources.GetObject("panelManager.DefaultPanelSettings.CloseButtonVisible"), Boolean)
		resources.ApplyResources(Me.panelManager, "panelManager")
		Me.panelManager.TabbedMdiSettings.AllowDrag = CType(resources.GetObject("panelManager.TabbedMdiSettings.AllowDrag"), Boolean)
		Me.panelManager.TabbedMdiSettings.MaxTabSize = CType(resources.GetObject("panelManager.TabbedMdiSettings.MaxTabSize"), Integer)
		Me.panelManager.TabbedMdiSettings.ShowCloseButton = CType(resources.GetObject("panelManager.TabbedMdiSettings.ShowCloseButton"), Boolean)
		Me.panelManager.TabbedMdiSettings.TabCaptionTrimming = CType(resources.GetObject("panelManager.TabbedMdiSettings.TabCaptionTrimming"), System.Drawing.StringTrimming)
		Me.panelManager.TabbedMdiSettings.UseFormIcons = CType(resources.GetObject("panelManager.TabbedMdiSettings.UseFormIcons"), Boolean)
		Me.uipMain.Id = New System.Guid("3e71f98a-db02-4395-bbe1-84d3b9151441")
		Me.uipMain.StaticGroup = True
		Me.uipFilter.Id = New System.Guid("b6ff36fb-7717-4af9-a2e2-68d5d9aaded5")
		Me.uipMain.Panels.Add(Me.uipFilter)
		Me.uipContent.Id = New System.Guid("63ce0a18-2a84-4dd8-8d09-436f86e84c70")
		Me.uipMain.Panels.Add(Me.uipContent)
		Me.panelManager.Panels.Add(Me.uipMain)
		Me.panelManager.BeginPanelInfo()
		Me.panelManager.AddDockPanelInfo(New System.Guid("3e71f98a-db02-4395-bbe1-84d3b9151441"), Janus.Windows.UI.Dock.PanelGroupStyle.Tab, Janus.Windows.UI.Dock.PanelDockStyle.Fill, True, New System.Drawing.Size(734, 441), True)
		Me.panelManager.AddDockPanelInfo(New System.Guid("b6ff36fb-7717-4af9-a2e2-68d5d9aaded5"), New System.Guid("3e71f98a-db02-4395-bbe1-84d3b9151441"), 140, True)
		Me.panelManager.AddDockPanelInfo(New System.Guid("63ce0a18-2a84-4dd8-8d09-436f86e84c70"), New System.Guid("3e71f98a-db02-4395-bbe1-84d3b9151441"), 297, True)
		Me.panelManager.AddFloatingPanelInfo(New System.Guid("3e71f98a-db02-4395-bbe1-84d3b9151441"), Janus.Windows.UI.Dock.PanelGroupStyle.Tab, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
		Me.panelManager.AddFloatingPanelInfo(New System.Guid("b6ff36fb-7717-4af9-a2e2-68d5d9aaded5"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
		Me.panelManager.AddFloatingPanelInfo(New System.Guid("63ce0a18-2a84-4dd8-8d09-436f86e84c70"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
		Me.panelManager.EndPanelInfo()
		'
		'uipFilter
		'
		resources.ApplyResources(Me.uipFilter, "uipFilter")
		'
		'uipFilterContainer
		'
		resources.ApplyResources(Me.uipFilterContainer, "uipFilterContainer")
		Me.uipFilterContainer.Controls.Add(Me.InventariosFilterControl1)
		'
		'uisLegend
		'
		resources.ApplyResources(Me.uisLegend, "uisLegend")
		Me.uisLegend.SuperTipComponent.AutoPopDelay = 2000
		Me.uisLegend.SuperTipComponent.ImageList = Nothing
		'
		'InventariosFilterControl1
		'
		resources.ApplyResources(Me.InventariosFilterControl1, "InventariosFilterControl1")
		Me.InventariosFilterControl1.ContentControl = Nothing
		Me.InventariosFilterControl1.Name = "InventariosFilterControl1"
		Me.InventariosFilterControl1.ShowAll = False
		'
		'rtabMovimientos
		'
		Me.rtabMovimientos.Groups.AddRange(New Janus.Windows.Ribbon.RibbonGroup() {Me.rbngMovimientos})
		resources.ApplyResources(Me.rtabMovimientos, "rtabMovimientos")
		Me.rtabMovimientos.Key = "rtabMovimientos"
		Me.rtabMovimientos.KeyTip = "N"
		Me.rtabMovimientos.Name = "rtabMovimientos"
		'
		'rbngMovimientos
		'
		Me.rbngMovimientos.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.cmdMovSeparator0, Me.cmdOrdenTraspaso, Me.cmdMovSeparator1, Me.cmdSalidaTraspaso, Me.cmdMovSeparator2, Me.cmdTransferencia, Me.cmdMovSeparator3, Me.cmdEntradaDiversa, Me.cmdMovSeparator4, Me.cmdSalidaDiversa, Me.cmdMovSeparator5, Me.cmdGarantia, Me.cmdMovSeparator6})
		Me.rbngMovimientos.DialogButtonSuperTipSettings.FooterText = resources.GetString("rbngMovimientos.DialogButtonSuperTipSettings.FooterText")
		Me.rbngMovimientos.DialogButtonSuperTipSettings.HeaderText = resources.GetString("rbngMovimientos.DialogButtonSuperTipSettings.HeaderText")
		Me.rbngMovimientos.DialogButtonSuperTipSettings.ImageListProvider = CType(Me.rbngMovimientos, Janus.Windows.Common.IImageListProvider)
		Me.rbngMovimientos.DialogButtonSuperTipSettings.Text = resources.GetString("rbngMovimientos.DialogButtonSuperTipSettings.Text")
		resources.ApplyResources(Me.rbngMovimientos, "rbngMovimientos")
		Me.rbngMovimientos.ItemsSpace = 10
		Me.rbngMovimientos.Key = "rbngMovimientos"
		Me.rbngMovimientos.Name = "rbngMovimientos"
		Me.rbngMovimientos.SuperTipSettings.FooterText = resources.GetString("rbngMovimientos.SuperTipSettings.FooterText")
		Me.rbngMovimientos.SuperTipSettings.HeaderText = resources.GetString("rbngMovimientos.SuperTipSettings.HeaderText")
		Me.rbngMovimientos.SuperTipSettings.ImageListProvider = CType(Me.rbngMovimientos, Janus.Windows.Common.IImageListProvider)
		Me.rbngMovimientos.SuperTipSettings.Text = resources.GetString("rbngMovimientos.SuperTipSettings.Text")
		'
		'cmdMovSeparator0
		'
		Me.cmdMovSeparator0.Key = "cmdMovSeparator0"
		resources.ApplyResources(Me.cmdMovSeparator0, "cmdMovSeparator0")
		Me.cmdMovSeparator0.Name = "cmdMovSeparator0"
		'
		'cmdOrdenTraspaso
		'
		resources.ApplyResources(Me.cmdOrdenTraspaso, "cmdOrdenTraspaso")
		Me.cmdOrdenTraspaso.Key = "cmdOrdenTraspaso"
		Me.cmdOrdenTraspaso.Name = "cmdOrdenTraspaso"
		Me.cmdOrdenTraspaso.SuperTipSettings.FooterText = resources.GetString("cmdOrdenTraspaso.SuperTipSettings.FooterText")
		Me.cmdOrdenTraspaso.SuperTipSettings.HeaderText = resources.GetString("cmdOrdenTraspaso.SuperTipSettings.HeaderText")
		Me.cmdOrdenTraspaso.SuperTipSettings.ImageListProvider = CType(Me.cmdOrdenTraspaso, Janus.Windows.Common.IImageListProvider)
		Me.cmdOrdenTraspaso.SuperTipSettings.Text = resources.GetString("cmdOrdenTraspaso.SuperTipSettings.Text")
		Me.cmdOrdenTraspaso.Visible = False
		'
		'cmdMovSeparator1
		'
		Me.cmdMovSeparator1.Key = "cmdMovSeparator1"
		resources.ApplyResources(Me.cmdMovSeparator1, "cmdMovSeparator1")
		Me.cmdMovSeparator1.Name = "cmdMovSeparator1"
		Me.cmdMovSeparator1.Visible = False
		'
		'cmdSalidaTraspaso
		'
		resources.ApplyResources(Me.cmdSalidaTraspaso, "cmdSalidaTraspaso")
		Me.cmdSalidaTraspaso.Key = "cmdSalidaTraspaso"
		Me.cmdSalidaTraspaso.Name = "cmdSalidaTraspaso"
		Me.cmdSalidaTraspaso.SuperTipSettings.FooterText = resources.GetString("cmdSalidaTraspaso.SuperTipSettings.FooterText")
		Me.cmdSalidaTraspaso.SuperTipSettings.HeaderText = resources.GetString("cmdSalidaTraspaso.SuperTipSettings.HeaderText")
		Me.cmdSalidaTraspaso.SuperTipSettings.ImageListProvider = CType(Me.cmdSalidaTraspaso, Janus.Windows.Common.IImageListProvider)
		Me.cmdSalidaTraspaso.SuperTipSettings.Text = resources.GetString("cmdSalidaTraspaso.SuperTipSettings.Text")
		Me.cmdSalidaTraspaso.Visible = False
		'
		'cmdMovSeparator2
		'
		Me.cmdMovSeparator2.Key = "cmdMovSeparator2"
		resources.ApplyResources(Me.cmdMovSeparator2, "cmdMovSeparator2")
		Me.cmdMovSeparator2.Name = "cmdMovSeparator2"
		Me.cmdMovSeparator2.Visible = False
		'
		'cmdTransferencia
		'
		resources.ApplyResources(Me.cmdTransferencia, "cmdTransferencia")
		Me.cmdTransferencia.Key = "cmdTransferencia"
		Me.cmdTransferencia.Name = "cmdTransferencia"
		Me.cmdTransferencia.SuperTipSettings.FooterText = resources.GetString("cmdTransferencia.SuperTipSettings.FooterText")
		Me.cmdTransferencia.SuperTipSettings.HeaderText = resources.GetString("cmdTransferencia.SuperTipSettings.HeaderText")
		Me.cmdTransferencia.SuperTipSettings.ImageListProvider = CType(Me.cmdTransferencia, Janus.Windows.Common.IImageListProvider)
		Me.cmdTransferencia.SuperTipSettings.Text = resources.GetString("cmdTransferencia.SuperTipSettings.Text")
		Me.cmdTransferencia.Visible = False
		'
		'cmdMovSeparator3
		'
		Me.cmdMovSeparator3.Key = "cmdMovSeparator3"
		resources.ApplyResources(Me.cmdMovSeparator3, "cmdMovSeparator3")
		Me.cmdMovSeparator3.Name = "cmdMovSeparator3"
		Me.cmdMovSeparator3.Visible = False
		'
		'cmdEntradaDiversa
		'
		resources.ApplyResources(Me.cmdEntradaDiversa, "cmdEntradaDiversa")
		Me.cmdEntradaDiversa.Key = "cmdEntradaDiversa"
		Me.cmdEntradaDiversa.Name = "cmdEntradaDiversa"
		Me.cmdEntradaDiversa.SuperTipSettings.FooterText = resources.GetString("cmdEntradaDiversa.SuperTipSettings.FooterText")
		Me.cmdEntradaDiversa.SuperTipSettings.HeaderText = resources.GetString("cmdEntradaDiversa.SuperTipSettings.HeaderText")
		Me.cmdEntradaDiversa.SuperTipSettings.ImageListProvider = CType(Me.cmdEntradaDiversa, Janus.Windows.Common.IImageListProvider)
		Me.cmdEntradaDiversa.SuperTipSettings.Text = resources.GetString("cmdEntradaDiversa.SuperTipSettings.Text")
		Me.cmdEntradaDiversa.Visible = False
		'
		'cmdMovSeparator4
		'
		Me.cmdMovSeparator4.Key = "cmdMovSeparator4"
		resources.ApplyResources(Me.cmdMovSeparator4, "cmdMovSeparator4")
		Me.cmdMovSeparator4.Name = "cmdMovSeparator4"
		Me.cmdMovSeparator4.Visible = False
		'
		'cmdSalidaDiversa
		'
		resources.ApplyResources(Me.cmdSalidaDiversa, "cmdSalidaDiversa")
		Me.cmdSalidaDiversa.Key = "cmdSalidaDiversa"
		Me.cmdSalidaDiversa.Name = "cmdSalidaDiversa"
		Me.cmdSalidaDiversa.SuperTipSettings.FooterText = resources.GetString("cmdSalidaDiversa.SuperTipSettings.FooterText")
		Me.cmdSalidaDiversa.SuperTipSettings.HeaderText = resources.GetString("cmdSalidaDiversa.SuperTipSettings.HeaderText")
		Me.cmdSalidaDiversa.SuperTipSettings.ImageListProvider = CType(Me.cmdSalidaDiversa, Janus.Windows.Common.IImageListProvider)
		Me.cmdSalidaDiversa.SuperTipSettings.Text = resources.GetString("cmdSalidaDiversa.SuperTipSettings.Text")
		Me.cmdSalidaDiversa.Visible = False
		'
		'cmdMovSeparator5
		'
		Me.cmdMovSeparator5.Key = "cmdMovSeparator5"
		resources.ApplyResources(Me.cmdMovSeparator5, "cmdMovSeparator5")
		Me.cmdMovSeparator5.Name = "cmdMovSeparator5"
		Me.cmdMovSeparator5.Visible = False
		'
		'rbngInventory
		'
		Me.rbngInventory.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.cmdKardexInv})
		Me.rbngInventory.DialogButtonSuperTipSettings.FooterText = resources.GetString("rbngInventory.DialogButtonSuperTipSettings.FooterText")
		Me.rbngInventory.DialogButtonSuperTipSettings.HeaderText = resources.GetString("rbngInventory.DialogButtonSuperTipSettings.HeaderText")
		Me.rbngInventory.DialogButtonSuperTipSettings.ImageListProvider = CType(Me.rbngInventory, Janus.Windows.Common.IImageListProvider)
		Me.rbngInventory.DialogButtonSuperTipSettings.Text = resources.GetString("rbngInventory.DialogButtonSuperTipSettings.Text")
		resources.ApplyResources(Me.rbngInventory, "rbngInventory")
		Me.rbngInventory.Key = "rbngVentas"
		Me.rbngInventory.Name = "rbngInventory"
		Me.rbngInventory.SuperTipSettings.FooterText = resources.GetString("rbngInventory.SuperTipSettings.FooterText")
		Me.rbngInventory.SuperTipSettings.HeaderText = resources.GetString("rbngInventory.SuperTipSettings.HeaderText")
		Me.rbngInventory.SuperTipSettings.ImageListProvider = CType(Me.rbngInventory, Janus.Windows.Common.IImageListProvider)
		Me.rbngInventory.SuperTipSettings.Text = resources.GetString("rbngInventory.SuperTipSettings.Text")
		'
		'cmdKardexInv
		'
		resources.ApplyResources(Me.cmdKardexInv, "cmdKardexInv")
		Me.cmdKardexInv.Key = "cmdKardexInv"
		Me.cmdKardexInv.Name = "cmdKardexInv"
		Me.cmdKardexInv.SizeStyle = Janus.Windows.Ribbon.CommandSizeStyle.Small
		Me.cmdKardexInv.SuperTipSettings.FooterText = resources.GetString("cmdKardexInv.SuperTipSettings.FooterText")
		Me.cmdKardexInv.SuperTipSettings.HeaderText = resources.GetString("cmdKardexInv.SuperTipSettings.HeaderText")
		Me.cmdKardexInv.SuperTipSettings.ImageListProvider = CType(Me.cmdKardexInv, Janus.Windows.Common.IImageListProvider)
		Me.cmdKardexInv.SuperTipSettings.Text = resources.GetString("cmdKardexInv.SuperTipSettings.Text")
		'
		'cmdGarantia
		'
		resources.ApplyResources(Me.cmdGarantia, "cmdGarantia")
		Me.cmdGarantia.Key = "cmdGarantia"
		Me.cmdGarantia.Name = "cmdGarantia"
		Me.cmdGarantia.SuperTipSettings.FooterText = resources.GetString("ButtonCommand1.SuperTipSettings.FooterText")
		Me.cmdGarantia.SuperTipSettings.HeaderText = resources.GetString("ButtonCommand1.SuperTipSettings.HeaderText")
		Me.cmdGarantia.SuperTipSettings.ImageListProvider = CType(Me.cmdGarantia, Janus.Windows.Common.IImageListProvider)
		Me.cmdGarantia.SuperTipSettings.Text = resources.GetString("ButtonCommand1.SuperTipSettings.Text")
		Me.cmdGarantia.Visible = False
		'
		'cmdMovSeparator6
		'
		Me.cmdMovSeparator6.Key = "cmdMovSeparator6"
		resources.ApplyResources(Me.cmdMovSeparator6, "cmdMovSeparator6")
		Me.cmdMovSeparator6.Name = "cmdMovSeparator6"
		Me.cmdMovSeparator6.Visible = False
		'
		'$this
		'
		resources.ApplyResources(Me, "$this")
		Me.Name = "InventariosGridEXView"
		Me.Controls.SetChildIndex(Me.TopRebar1, 0)
		Me.Controls.SetChildIndex(Me.ribbon1, 0)
		Me.Controls.SetChildIndex(Me.uisLegend, 0)
		CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmdHeader, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.commandManager, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ribbon1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.GridEX, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.panelManager, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.uipFilter, System.ComponentModel.ISupportInitialize).EndInit()
		Me.uipFilter.ResumeLayout(False)
		Me.uipFilterContainer.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents InventariosFilterControl1 As InventariosFilterControl
    Friend WithEvents rtabMovimientos As Janus.Windows.Ribbon.RibbonTab
    Friend WithEvents rbngMovimientos As Janus.Windows.Ribbon.RibbonGroup
    Friend WithEvents cmdMovSeparator0 As Janus.Windows.Ribbon.SeparatorCommand
    Friend WithEvents cmdOrdenTraspaso As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents cmdMovSeparator1 As Janus.Windows.Ribbon.SeparatorCommand
    Friend WithEvents cmdTransferencia As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents cmdMovSeparator3 As Janus.Windows.Ribbon.SeparatorCommand
    Friend WithEvents cmdEntradaDiversa As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents cmdMovSeparator4 As Janus.Windows.Ribbon.SeparatorCommand
    Friend WithEvents cmdSalidaDiversa As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents cmdMovSeparator5 As Janus.Windows.Ribbon.SeparatorCommand
    Friend WithEvents rbngInventory As Janus.Windows.Ribbon.RibbonGroup
    Friend WithEvents cmdKardexInv As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents cmdSalidaTraspaso As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents cmdMovSeparator2 As Janus.Windows.Ribbon.SeparatorCommand
    Friend WithEvents cmdGarantia As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents cmdMovSeparator6 As Janus.Windows.Ribbon.SeparatorCommand
End Class
