<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IncidenciasGridEXView
    Inherits Garnevik.PuntoVenta.Win.GridEXView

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IncidenciasGridEXView))
        Dim GridEX_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.IncidenciasFilterControl1 = New Garnevik.PuntoVenta.Win.IncidenciasFilterControl()
        Me.RibbonGroup1 = New Janus.Windows.Ribbon.RibbonGroup()
        Me.cmdAutorizarIncidencia = New Janus.Windows.Ribbon.ButtonCommand()
        Me.cmdCancelarIncidencia = New Janus.Windows.Ribbon.ButtonCommand()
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
        'commandManager_EditContextMenu_Toolbar
        '
        CType(Me.commandManager.EditContextMenu, Janus.Windows.UI.CommandBars.UIContextMenu).Key = resources.GetString("commandManager.EditContextMenu.Key")
        Me.commandManager.EditContextMenu.SetUseJanusEditMenu(Me.GridEX, True)
        '
        'ribbon1
        '
        Me.ribbon1.ControlBoxMenu.SuperTipSettings.ImageListProvider = Me.ribbon1.ControlBoxMenu
        resources.ApplyResources(Me.ribbon1, "ribbon1")
        Me.ribbon1.SuperTipComponent.AutoPopDelay = 2000
        Me.ribbon1.SuperTipComponent.Font = New System.Drawing.Font("Tahoma", 8.25!)
        '
        'rtabHome
        '
        Me.rtabHome.Groups.AddRange(New Janus.Windows.Ribbon.RibbonGroup() {Me.RibbonGroup1})
        '
        'rbngViewSettings
        '
        Me.rbngViewSettings.DialogButtonSuperTipSettings.ImageListProvider = Me.rbngViewSettings
        Me.rbngViewSettings.SuperTipSettings.ImageListProvider = Me.rbngViewSettings
        '
        'rcmdGroupByBox
        '
        Me.rcmdGroupByBox.SuperTipSettings.ImageListProvider = Me.rcmdGroupByBox
        '
        'rcmdFieldChooser
        '
        Me.rcmdFieldChooser.SuperTipSettings.ImageListProvider = Me.rcmdFieldChooser
        '
        'rcmdFilterEditor
        '
        Me.rcmdFilterEditor.SuperTipSettings.ImageListProvider = Me.rcmdFilterEditor
        '
        'ddCurrentView
        '
        Me.ddCurrentView.SuperTipSettings.ImageListProvider = Me.ddCurrentView
        '
        'rcmdShowFields
        '
        Me.rcmdShowFields.SuperTipSettings.ImageListProvider = Me.rcmdShowFields
        '
        'rcmdSort
        '
        Me.rcmdSort.SuperTipSettings.ImageListProvider = Me.rcmdSort
        '
        'rcmdGroupBy
        '
        Me.rcmdGroupBy.SuperTipSettings.ImageListProvider = Me.rcmdGroupBy
        '
        'rcmdFormatView
        '
        Me.rcmdFormatView.SuperTipSettings.ImageListProvider = Me.rcmdFormatView
        '
        'rcmdFormatConditions
        '
        Me.rcmdFormatConditions.SuperTipSettings.ImageListProvider = Me.rcmdFormatConditions
        '
        'rcmdViewSummary
        '
        Me.rcmdViewSummary.SuperTipSettings.ImageListProvider = Me.rcmdViewSummary
        '
        'GridEX
        '
        resources.ApplyResources(GridEX_DesignTimeLayout, "GridEX_DesignTimeLayout")
        Me.GridEX.DesignTimeLayout = GridEX_DesignTimeLayout
        Me.GridEX.HeaderFormatStyle.FontBold = Janus.Windows.GridEX.TriState.[True]
        Me.GridEX.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        resources.ApplyResources(Me.GridEX, "GridEX")
        '
        'FilterEditor1
        '
        Me.FilterEditor1.MinSize = New System.Drawing.Size(16, 44)
        resources.ApplyResources(Me.FilterEditor1, "FilterEditor1")
        '
        'rbngReportes
        '
        Me.rbngReportes.DialogButtonSuperTipSettings.ImageListProvider = Me.rbngReportes
        Me.rbngReportes.SuperTipSettings.ImageListProvider = Me.rbngReportes
        '
        'uipMain
        '
        Me.uipMain.Id = New System.Guid("3e71f98a-db02-4395-bbe1-84d3b9151441")
        Me.uipMain.StaticGroup = True
        '
        'uipFilter
        '
        Me.uipFilter.Id = New System.Guid("b6ff36fb-7717-4af9-a2e2-68d5d9aaded5")
        Me.uipMain.Panels.Add(Me.uipFilter)
        '
        'uipContent
        '
        Me.uipContent.Id = New System.Guid("63ce0a18-2a84-4dd8-8d09-436f86e84c70")
        Me.uipMain.Panels.Add(Me.uipContent)
        '
        'panelManager
        '
        Me.panelManager.Panels.Add(Me.uipMain)
        Me.panelManager.BeginPanelInfo()
        Me.panelManager.AddDockPanelInfo(New System.Guid("3e71f98a-db02-4395-bbe1-84d3b9151441"), Janus.Windows.UI.Dock.PanelGroupStyle.Tab, Janus.Windows.UI.Dock.PanelDockStyle.Fill, True, New System.Drawing.Size(734, 441), True)
        Me.panelManager.AddDockPanelInfo(New System.Guid("b6ff36fb-7717-4af9-a2e2-68d5d9aaded5"), New System.Guid("3e71f98a-db02-4395-bbe1-84d3b9151441"), 145, True)
        Me.panelManager.AddDockPanelInfo(New System.Guid("63ce0a18-2a84-4dd8-8d09-436f86e84c70"), New System.Guid("3e71f98a-db02-4395-bbe1-84d3b9151441"), 292, True)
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
        Me.uipFilterContainer.Controls.Add(Me.IncidenciasFilterControl1)
        resources.ApplyResources(Me.uipFilterContainer, "uipFilterContainer")
        '
        'uisLegend
        '
        Me.uisLegend.SuperTipComponent.AutoPopDelay = 2000
        Me.uisLegend.SuperTipComponent.ImageList = Nothing
        '
        'IncidenciasFilterControl1
        '
        resources.ApplyResources(Me.IncidenciasFilterControl1, "IncidenciasFilterControl1")
        Me.IncidenciasFilterControl1.ContentControl = Nothing
        Me.IncidenciasFilterControl1.Name = "IncidenciasFilterControl1"
        Me.IncidenciasFilterControl1.ShowAll = True
        '
        'RibbonGroup1
        '
        Me.RibbonGroup1.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.cmdAutorizarIncidencia, Me.cmdCancelarIncidencia})
        Me.RibbonGroup1.DialogButtonSuperTipSettings.ImageListProvider = Me.RibbonGroup1
        Me.RibbonGroup1.Key = "RibbonGroup1"
        Me.RibbonGroup1.Name = "RibbonGroup1"
        Me.RibbonGroup1.SuperTipSettings.ImageListProvider = Me.RibbonGroup1
        resources.ApplyResources(Me.RibbonGroup1, "RibbonGroup1")
        '
        'cmdAutorizarIncidencia
        '
        Me.cmdAutorizarIncidencia.Key = "ButtonCommand2"
        resources.ApplyResources(Me.cmdAutorizarIncidencia, "cmdAutorizarIncidencia")
        Me.cmdAutorizarIncidencia.Name = "cmdAutorizarIncidencia"
        Me.cmdAutorizarIncidencia.SuperTipSettings.ImageListProvider = Me.cmdAutorizarIncidencia
        '
        'cmdCancelarIncidencia
        '
        Me.cmdCancelarIncidencia.Key = "ButtonCommand1"
        resources.ApplyResources(Me.cmdCancelarIncidencia, "cmdCancelarIncidencia")
        Me.cmdCancelarIncidencia.Name = "cmdCancelarIncidencia"
        Me.cmdCancelarIncidencia.SuperTipSettings.ImageListProvider = Me.cmdCancelarIncidencia
        '
        'IncidenciasGridEXView
        '
        Me.Name = "IncidenciasGridEXView"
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
    Friend WithEvents IncidenciasFilterControl1 As Garnevik.PuntoVenta.Win.IncidenciasFilterControl
    Friend WithEvents RibbonGroup1 As Janus.Windows.Ribbon.RibbonGroup
    Friend WithEvents cmdCancelarIncidencia As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents cmdAutorizarIncidencia As Janus.Windows.Ribbon.ButtonCommand

End Class
