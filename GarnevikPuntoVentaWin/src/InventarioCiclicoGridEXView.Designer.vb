<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InventarioCiclicoGridEXView
    Inherits GridEXView

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InventarioCiclicoGridEXView))
        Dim GridEX_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.InventarioCiclicoFilterControl1 = New Garnevik.PuntoVenta.Win.InventarioCiclicoFilterControl()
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
        Me.commandManager.EditContextMenu.ImageList = CType(resources.GetObject("commandManager.EditContextMenu.ImageList"), System.Windows.Forms.ImageList)
        Me.commandManager.EditContextMenu.Key = resources.GetString("commandManager.EditContextMenu.Key")
        Me.commandManager.EditContextMenu.LargeImageList = CType(resources.GetObject("commandManager.EditContextMenu.LargeImageList"), System.Windows.Forms.ImageList)
        Me.commandManager.EditContextMenu.SetUseJanusEditMenu(Me.GridEX, True)
        '
        'cmdCurrentView1
        '
        resources.ApplyResources(Me.cmdCurrentView1, "cmdCurrentView1")
        '
        'cmdView
        '
        resources.ApplyResources(Me.cmdView, "cmdView")
        '
        'cmdShowFields1
        '
        resources.ApplyResources(Me.cmdShowFields1, "cmdShowFields1")
        '
        'cmdSort1
        '
        resources.ApplyResources(Me.cmdSort1, "cmdSort1")
        '
        'cmdCurrentView
        '
        resources.ApplyResources(Me.cmdCurrentView, "cmdCurrentView")
        '
        'cmdShowFields
        '
        resources.ApplyResources(Me.cmdShowFields, "cmdShowFields")
        '
        'cmdSort
        '
        resources.ApplyResources(Me.cmdSort, "cmdSort")
        '
        'cmdGroupBy
        '
        resources.ApplyResources(Me.cmdGroupBy, "cmdGroupBy")
        '
        'cmdFormatView
        '
        resources.ApplyResources(Me.cmdFormatView, "cmdFormatView")
        '
        'cmdAutomaticFormatting
        '
        resources.ApplyResources(Me.cmdAutomaticFormatting, "cmdAutomaticFormatting")
        '
        'cmdViewSummary
        '
        resources.ApplyResources(Me.cmdViewSummary, "cmdViewSummary")
        '
        'cmdSortAscending
        '
        resources.ApplyResources(Me.cmdSortAscending, "cmdSortAscending")
        '
        'cmdSortDescending
        '
        resources.ApplyResources(Me.cmdSortDescending, "cmdSortDescending")
        '
        'cmdGroupByThisField
        '
        resources.ApplyResources(Me.cmdGroupByThisField, "cmdGroupByThisField")
        '
        'cmdGroupByBox
        '
        resources.ApplyResources(Me.cmdGroupByBox, "cmdGroupByBox")
        '
        'cmdRemoveThisColumn
        '
        resources.ApplyResources(Me.cmdRemoveThisColumn, "cmdRemoveThisColumn")
        '
        'cmdFieldChooser
        '
        resources.ApplyResources(Me.cmdFieldChooser, "cmdFieldChooser")
        '
        'cmdColumnAlignment
        '
        resources.ApplyResources(Me.cmdColumnAlignment, "cmdColumnAlignment")
        '
        'cmdBestFit
        '
        resources.ApplyResources(Me.cmdBestFit, "cmdBestFit")
        '
        'cmdCustomizeView
        '
        resources.ApplyResources(Me.cmdCustomizeView, "cmdCustomizeView")
        '
        'cmdAlignLeft
        '
        resources.ApplyResources(Me.cmdAlignLeft, "cmdAlignLeft")
        '
        'cmdAlignRight
        '
        resources.ApplyResources(Me.cmdAlignRight, "cmdAlignRight")
        '
        'cmdAlignCenter
        '
        resources.ApplyResources(Me.cmdAlignCenter, "cmdAlignCenter")
        '
        'cmdGroupBy1
        '
        resources.ApplyResources(Me.cmdGroupBy1, "cmdGroupBy1")
        '
        'cmdFormatView1
        '
        resources.ApplyResources(Me.cmdFormatView1, "cmdFormatView1")
        '
        'cmdAutomaticFormatting1
        '
        resources.ApplyResources(Me.cmdAutomaticFormatting1, "cmdAutomaticFormatting1")
        '
        'cmdViewSummary1
        '
        resources.ApplyResources(Me.cmdViewSummary1, "cmdViewSummary1")
        '
        'cmdAlignLeft1
        '
        resources.ApplyResources(Me.cmdAlignLeft1, "cmdAlignLeft1")
        '
        'cmdAlignRight1
        '
        resources.ApplyResources(Me.cmdAlignRight1, "cmdAlignRight1")
        '
        'cmdAlignCenter1
        '
        resources.ApplyResources(Me.cmdAlignCenter1, "cmdAlignCenter1")
        '
        'cmdSortAscending1
        '
        resources.ApplyResources(Me.cmdSortAscending1, "cmdSortAscending1")
        '
        'cmdSortDescending1
        '
        resources.ApplyResources(Me.cmdSortDescending1, "cmdSortDescending1")
        '
        'cmdSeparator1
        '
        resources.ApplyResources(Me.cmdSeparator1, "cmdSeparator1")
        '
        'cmdGroupByThisField1
        '
        resources.ApplyResources(Me.cmdGroupByThisField1, "cmdGroupByThisField1")
        '
        'cmdGroupByBox1
        '
        resources.ApplyResources(Me.cmdGroupByBox1, "cmdGroupByBox1")
        '
        'cmdSeparator2
        '
        resources.ApplyResources(Me.cmdSeparator2, "cmdSeparator2")
        '
        'cmdRemoveThisColumn1
        '
        resources.ApplyResources(Me.cmdRemoveThisColumn1, "cmdRemoveThisColumn1")
        '
        'cmdFieldChooser1
        '
        resources.ApplyResources(Me.cmdFieldChooser1, "cmdFieldChooser1")
        '
        'cmdSeparator3
        '
        resources.ApplyResources(Me.cmdSeparator3, "cmdSeparator3")
        '
        'cmdColumnAlignment1
        '
        resources.ApplyResources(Me.cmdColumnAlignment1, "cmdColumnAlignment1")
        '
        'cmdBestFit1
        '
        resources.ApplyResources(Me.cmdBestFit1, "cmdBestFit1")
        '
        'cmdSeparator4
        '
        resources.ApplyResources(Me.cmdSeparator4, "cmdSeparator4")
        '
        'cmdCustomizeView1
        '
        resources.ApplyResources(Me.cmdCustomizeView1, "cmdCustomizeView1")
        '
        'Separator1
        '
        resources.ApplyResources(Me.Separator1, "Separator1")
        '
        'ribbon1
        '
        resources.ApplyResources(Me.ribbon1, "ribbon1")
        Me.ribbon1.ControlBoxMenu.SuperTipSettings.FooterText = resources.GetString("ribbon1.ControlBoxMenu.SuperTipSettings.FooterText")
        Me.ribbon1.ControlBoxMenu.SuperTipSettings.HeaderText = resources.GetString("ribbon1.ControlBoxMenu.SuperTipSettings.HeaderText")
        Me.ribbon1.ControlBoxMenu.SuperTipSettings.ImageListProvider = Me.ribbon1.ControlBoxMenu
        Me.ribbon1.ControlBoxMenu.SuperTipSettings.Text = resources.GetString("ribbon1.ControlBoxMenu.SuperTipSettings.Text")
        Me.ribbon1.SuperTipComponent.AutoPopDelay = 2000
        Me.ribbon1.SuperTipComponent.Font = New System.Drawing.Font("Tahoma", 8.25!)
        '
        'rtabHome
        '
        resources.ApplyResources(Me.rtabHome, "rtabHome")
        '
        'rbngViewSettings
        '
        Me.rbngViewSettings.DialogButtonSuperTipSettings.FooterText = resources.GetString("rbngViewSettings.DialogButtonSuperTipSettings.FooterText")
        Me.rbngViewSettings.DialogButtonSuperTipSettings.HeaderText = resources.GetString("rbngViewSettings.DialogButtonSuperTipSettings.HeaderText")
        Me.rbngViewSettings.DialogButtonSuperTipSettings.ImageListProvider = Me.rbngViewSettings
        Me.rbngViewSettings.DialogButtonSuperTipSettings.Text = resources.GetString("rbngViewSettings.DialogButtonSuperTipSettings.Text")
        resources.ApplyResources(Me.rbngViewSettings, "rbngViewSettings")
        Me.rbngViewSettings.SuperTipSettings.FooterText = resources.GetString("rbngViewSettings.SuperTipSettings.FooterText")
        Me.rbngViewSettings.SuperTipSettings.HeaderText = resources.GetString("rbngViewSettings.SuperTipSettings.HeaderText")
        Me.rbngViewSettings.SuperTipSettings.ImageListProvider = Me.rbngViewSettings
        Me.rbngViewSettings.SuperTipSettings.Text = resources.GetString("rbngViewSettings.SuperTipSettings.Text")
        '
        'rcmdGroupByBox
        '
        resources.ApplyResources(Me.rcmdGroupByBox, "rcmdGroupByBox")
        Me.rcmdGroupByBox.SuperTipSettings.FooterText = resources.GetString("rcmdGroupByBox.SuperTipSettings.FooterText")
        Me.rcmdGroupByBox.SuperTipSettings.HeaderText = resources.GetString("rcmdGroupByBox.SuperTipSettings.HeaderText")
        Me.rcmdGroupByBox.SuperTipSettings.ImageListProvider = Me.rcmdGroupByBox
        Me.rcmdGroupByBox.SuperTipSettings.Text = resources.GetString("rcmdGroupByBox.SuperTipSettings.Text")
        '
        'rcmdFieldChooser
        '
        resources.ApplyResources(Me.rcmdFieldChooser, "rcmdFieldChooser")
        Me.rcmdFieldChooser.SuperTipSettings.FooterText = resources.GetString("rcmdFieldChooser.SuperTipSettings.FooterText")
        Me.rcmdFieldChooser.SuperTipSettings.HeaderText = resources.GetString("rcmdFieldChooser.SuperTipSettings.HeaderText")
        Me.rcmdFieldChooser.SuperTipSettings.ImageListProvider = Me.rcmdFieldChooser
        Me.rcmdFieldChooser.SuperTipSettings.Text = resources.GetString("rcmdFieldChooser.SuperTipSettings.Text")
        '
        'rcmdFilterEditor
        '
        resources.ApplyResources(Me.rcmdFilterEditor, "rcmdFilterEditor")
        Me.rcmdFilterEditor.SuperTipSettings.FooterText = resources.GetString("rcmdFilterEditor.SuperTipSettings.FooterText")
        Me.rcmdFilterEditor.SuperTipSettings.HeaderText = resources.GetString("rcmdFilterEditor.SuperTipSettings.HeaderText")
        Me.rcmdFilterEditor.SuperTipSettings.ImageListProvider = Me.rcmdFilterEditor
        Me.rcmdFilterEditor.SuperTipSettings.Text = resources.GetString("rcmdFilterEditor.SuperTipSettings.Text")
        '
        'ddCurrentView
        '
        resources.ApplyResources(Me.ddCurrentView, "ddCurrentView")
        Me.ddCurrentView.SuperTipSettings.FooterText = resources.GetString("ddCurrentView.SuperTipSettings.FooterText")
        Me.ddCurrentView.SuperTipSettings.HeaderText = resources.GetString("ddCurrentView.SuperTipSettings.HeaderText")
        Me.ddCurrentView.SuperTipSettings.ImageListProvider = Me.ddCurrentView
        Me.ddCurrentView.SuperTipSettings.Text = resources.GetString("ddCurrentView.SuperTipSettings.Text")
        '
        'rcmdShowFields
        '
        resources.ApplyResources(Me.rcmdShowFields, "rcmdShowFields")
        Me.rcmdShowFields.SuperTipSettings.FooterText = resources.GetString("rcmdShowFields.SuperTipSettings.FooterText")
        Me.rcmdShowFields.SuperTipSettings.HeaderText = resources.GetString("rcmdShowFields.SuperTipSettings.HeaderText")
        Me.rcmdShowFields.SuperTipSettings.ImageListProvider = Me.rcmdShowFields
        Me.rcmdShowFields.SuperTipSettings.Text = resources.GetString("rcmdShowFields.SuperTipSettings.Text")
        '
        'rcmdSort
        '
        resources.ApplyResources(Me.rcmdSort, "rcmdSort")
        Me.rcmdSort.SuperTipSettings.FooterText = resources.GetString("rcmdSort.SuperTipSettings.FooterText")
        Me.rcmdSort.SuperTipSettings.HeaderText = resources.GetString("rcmdSort.SuperTipSettings.HeaderText")
        Me.rcmdSort.SuperTipSettings.ImageListProvider = Me.rcmdSort
        Me.rcmdSort.SuperTipSettings.Text = resources.GetString("rcmdSort.SuperTipSettings.Text")
        '
        'rcmdGroupBy
        '
        resources.ApplyResources(Me.rcmdGroupBy, "rcmdGroupBy")
        Me.rcmdGroupBy.SuperTipSettings.FooterText = resources.GetString("rcmdGroupBy.SuperTipSettings.FooterText")
        Me.rcmdGroupBy.SuperTipSettings.HeaderText = resources.GetString("rcmdGroupBy.SuperTipSettings.HeaderText")
        Me.rcmdGroupBy.SuperTipSettings.ImageListProvider = Me.rcmdGroupBy
        Me.rcmdGroupBy.SuperTipSettings.Text = resources.GetString("rcmdGroupBy.SuperTipSettings.Text")
        '
        'rcmdFormatView
        '
        resources.ApplyResources(Me.rcmdFormatView, "rcmdFormatView")
        Me.rcmdFormatView.SuperTipSettings.FooterText = resources.GetString("rcmdFormatView.SuperTipSettings.FooterText")
        Me.rcmdFormatView.SuperTipSettings.HeaderText = resources.GetString("rcmdFormatView.SuperTipSettings.HeaderText")
        Me.rcmdFormatView.SuperTipSettings.ImageListProvider = Me.rcmdFormatView
        Me.rcmdFormatView.SuperTipSettings.Text = resources.GetString("rcmdFormatView.SuperTipSettings.Text")
        '
        'rcmdFormatConditions
        '
        resources.ApplyResources(Me.rcmdFormatConditions, "rcmdFormatConditions")
        Me.rcmdFormatConditions.SuperTipSettings.FooterText = resources.GetString("rcmdFormatConditions.SuperTipSettings.FooterText")
        Me.rcmdFormatConditions.SuperTipSettings.HeaderText = resources.GetString("rcmdFormatConditions.SuperTipSettings.HeaderText")
        Me.rcmdFormatConditions.SuperTipSettings.ImageListProvider = Me.rcmdFormatConditions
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
        Me.rcmdViewSummary.SuperTipSettings.ImageListProvider = Me.rcmdViewSummary
        Me.rcmdViewSummary.SuperTipSettings.Text = resources.GetString("rcmdViewSummary.SuperTipSettings.Text")
        '
        'GridEX
        '
        resources.ApplyResources(Me.GridEX, "GridEX")
        resources.ApplyResources(GridEX_DesignTimeLayout, "GridEX_DesignTimeLayout")
        Me.GridEX.DesignTimeLayout = GridEX_DesignTimeLayout
        Me.GridEX.HeaderFormatStyle.FontBold = Janus.Windows.GridEX.TriState.True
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
        Me.rbngReportes.DialogButtonSuperTipSettings.ImageListProvider = Me.rbngReportes
        Me.rbngReportes.DialogButtonSuperTipSettings.Text = resources.GetString("rbngReportes.DialogButtonSuperTipSettings.Text")
        resources.ApplyResources(Me.rbngReportes, "rbngReportes")
        Me.rbngReportes.SuperTipSettings.FooterText = resources.GetString("rbngReportes.SuperTipSettings.FooterText")
        Me.rbngReportes.SuperTipSettings.HeaderText = resources.GetString("rbngReportes.SuperTipSettings.HeaderText")
        Me.rbngReportes.SuperTipSettings.ImageListProvider = Me.rbngReportes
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
        Me.panelManager.AddDockPanelInfo(New System.Guid("b6ff36fb-7717-4af9-a2e2-68d5d9aaded5"), New System.Guid("3e71f98a-db02-4395-bbe1-84d3b9151441"), 120, True)
        Me.panelManager.AddDockPanelInfo(New System.Guid("63ce0a18-2a84-4dd8-8d09-436f86e84c70"), New System.Guid("3e71f98a-db02-4395-bbe1-84d3b9151441"), 317, True)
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
        Me.uipFilterContainer.Controls.Add(Me.InventarioCiclicoFilterControl1)
        '
        'uisLegend
        '
        resources.ApplyResources(Me.uisLegend, "uisLegend")
        Me.uisLegend.SuperTipComponent.AutoPopDelay = 2000
        Me.uisLegend.SuperTipComponent.ImageList = Nothing
        '
        'InventarioCiclicoFilterControl1
        '
        resources.ApplyResources(Me.InventarioCiclicoFilterControl1, "InventarioCiclicoFilterControl1")
        Me.InventarioCiclicoFilterControl1.ContentControl = Nothing
        Me.InventarioCiclicoFilterControl1.Name = "InventarioCiclicoFilterControl1"
        Me.InventarioCiclicoFilterControl1.ShowAll = True
        '
        'InventarioCiclicoGridEXView
        '
        resources.ApplyResources(Me, "$this")
        Me.Name = "InventarioCiclicoGridEXView"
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
        Me.uipFilterContainer.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents InventarioCiclicoFilterControl1 As Garnevik.PuntoVenta.Win.InventarioCiclicoFilterControl


End Class
