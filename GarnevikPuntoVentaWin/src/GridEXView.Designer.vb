<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GridEXView
    Inherits Garnevik.PuntoVenta.Win.ContentViewControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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
        Me.commandManager = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.cmdHeader = New Janus.Windows.UI.CommandBars.UIContextMenu()
        Me.cmdView = New Janus.Windows.UI.CommandBars.UICommand("cmdView")
        Me.cmdCurrentView = New Janus.Windows.UI.CommandBars.UICommand("cmdCurrentView")
        Me.cmdShowFields = New Janus.Windows.UI.CommandBars.UICommand("cmdShowFields")
        Me.cmdSort = New Janus.Windows.UI.CommandBars.UICommand("cmdSort")
        Me.cmdGroupBy = New Janus.Windows.UI.CommandBars.UICommand("cmdGroupBy")
        Me.cmdFormatView = New Janus.Windows.UI.CommandBars.UICommand("cmdFormatView")
        Me.cmdAutomaticFormatting = New Janus.Windows.UI.CommandBars.UICommand("cmdAutomaticFormatting")
        Me.cmdViewSummary = New Janus.Windows.UI.CommandBars.UICommand("cmdViewSummary")
        Me.cmdSortAscending = New Janus.Windows.UI.CommandBars.UICommand("cmdSortAscending")
        Me.cmdSortDescending = New Janus.Windows.UI.CommandBars.UICommand("cmdSortDescending")
        Me.cmdGroupByThisField = New Janus.Windows.UI.CommandBars.UICommand("cmdGroupByThisField")
        Me.cmdGroupByBox = New Janus.Windows.UI.CommandBars.UICommand("cmdGroupByBox")
        Me.cmdRemoveThisColumn = New Janus.Windows.UI.CommandBars.UICommand("cmdRemoveThisColumn")
        Me.cmdFieldChooser = New Janus.Windows.UI.CommandBars.UICommand("cmdFieldChooser")
        Me.cmdColumnAlignment = New Janus.Windows.UI.CommandBars.UICommand("cmdColumnAlignment")
        Me.cmdBestFit = New Janus.Windows.UI.CommandBars.UICommand("cmdBestFit")
        Me.cmdCustomizeView = New Janus.Windows.UI.CommandBars.UICommand("cmdCustomizeView")
        Me.cmdAlignLeft = New Janus.Windows.UI.CommandBars.UICommand("cmdAlignLeft")
        Me.cmdAlignRight = New Janus.Windows.UI.CommandBars.UICommand("cmdAlignRight")
        Me.cmdAlignCenter = New Janus.Windows.UI.CommandBars.UICommand("cmdAlignCenter")
        Me.cmdCurrentView1 = New Janus.Windows.UI.CommandBars.UICommand("cmdCurrentView")
        Me.Separator1 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.cmdShowFields1 = New Janus.Windows.UI.CommandBars.UICommand("cmdShowFields")
        Me.cmdSort1 = New Janus.Windows.UI.CommandBars.UICommand("cmdSort")
        Me.cmdGroupBy1 = New Janus.Windows.UI.CommandBars.UICommand("cmdGroupBy")
        Me.cmdFormatView1 = New Janus.Windows.UI.CommandBars.UICommand("cmdFormatView")
        Me.cmdAutomaticFormatting1 = New Janus.Windows.UI.CommandBars.UICommand("cmdAutomaticFormatting")
        Me.cmdViewSummary1 = New Janus.Windows.UI.CommandBars.UICommand("cmdViewSummary")
        Me.cmdAlignLeft1 = New Janus.Windows.UI.CommandBars.UICommand("cmdAlignLeft")
        Me.cmdAlignRight1 = New Janus.Windows.UI.CommandBars.UICommand("cmdAlignRight")
        Me.cmdAlignCenter1 = New Janus.Windows.UI.CommandBars.UICommand("cmdAlignCenter")
        Me.cmdSortAscending1 = New Janus.Windows.UI.CommandBars.UICommand("cmdSortAscending")
        Me.cmdSortDescending1 = New Janus.Windows.UI.CommandBars.UICommand("cmdSortDescending")
        Me.cmdSeparator1 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.cmdGroupByThisField1 = New Janus.Windows.UI.CommandBars.UICommand("cmdGroupByThisField")
        Me.cmdGroupByBox1 = New Janus.Windows.UI.CommandBars.UICommand("cmdGroupByBox")
        Me.cmdSeparator2 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.cmdRemoveThisColumn1 = New Janus.Windows.UI.CommandBars.UICommand("cmdRemoveThisColumn")
        Me.cmdFieldChooser1 = New Janus.Windows.UI.CommandBars.UICommand("cmdFieldChooser")
        Me.cmdSeparator3 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.cmdColumnAlignment1 = New Janus.Windows.UI.CommandBars.UICommand("cmdColumnAlignment")
        Me.cmdBestFit1 = New Janus.Windows.UI.CommandBars.UICommand("cmdBestFit")
        Me.cmdSeparator4 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.cmdCustomizeView1 = New Janus.Windows.UI.CommandBars.UICommand("cmdCustomizeView")
        Me.ribbon1 = New Janus.Windows.Ribbon.Ribbon()
        Me.rtabHome = New Janus.Windows.Ribbon.RibbonTab()
        Me.rbngViewSettings = New Janus.Windows.Ribbon.RibbonGroup()
        Me.rbngReportes = New Janus.Windows.Ribbon.RibbonGroup()
        Me.ddCurrentView = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rcmdGroupByBox = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rcmdFieldChooser = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rcmdFilterEditor = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rcmdShowFields = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rcmdSort = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rcmdGroupBy = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rcmdFormatView = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rcmdFormatConditions = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rcmdViewSummary = New Janus.Windows.Ribbon.ButtonCommand()
        Me.separatorCommand2 = New Janus.Windows.Ribbon.SeparatorCommand()
        Me.panelManager = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.uipMain = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.uipFilter = New Janus.Windows.UI.Dock.UIPanel()
        Me.uipFilterContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.uipContent = New Janus.Windows.UI.Dock.UIPanel()
        Me.uipContentContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.GridEX = New Janus.Windows.GridEX.GridEX()
        Me.FilterEditor1 = New Janus.Windows.FilterEditor.FilterEditor()
        Me.printDocument = New Janus.Windows.GridEX.GridEXPrintDocument()
        CType(Me.commandManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ribbon1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridEX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panelManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uipMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uipFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uipContent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uipFilter.SuspendLayout()
        Me.uipContent.SuspendLayout()
        Me.uipContentContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'commandManager
        '
        Me.commandManager.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdView, Me.cmdCurrentView, Me.cmdShowFields, Me.cmdSort, Me.cmdGroupBy, Me.cmdFormatView, Me.cmdAutomaticFormatting, Me.cmdViewSummary, Me.cmdSortAscending, Me.cmdSortDescending, Me.cmdGroupByThisField, Me.cmdGroupByBox, Me.cmdRemoveThisColumn, Me.cmdFieldChooser, Me.cmdColumnAlignment, Me.cmdBestFit, Me.cmdCustomizeView, Me.cmdAlignLeft, Me.cmdAlignRight, Me.cmdAlignCenter})
        Me.commandManager.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.cmdHeader})
        Me.commandManager.ContainerControl = Me
        Me.commandManager.EditContextMenu.SetUseJanusEditMenu(Me.GridEX, True)
        Me.commandManager.TopRebar = Me.TopRebar1
        '
        'TopRebar1
        '
        Me.TopRebar1.CommandManager = Me.commandManager
        Me.TopRebar1.Name = "TopRebar1"
        '
        'cmdHeader
        '
        Me.cmdHeader.CommandManager = Me.commandManager
        Me.cmdHeader.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdSortAscending1, Me.cmdSortDescending1, Me.cmdSeparator1, Me.cmdGroupByThisField1, Me.cmdGroupByBox1, Me.cmdSeparator2, Me.cmdRemoveThisColumn1, Me.cmdFieldChooser1, Me.cmdSeparator3, Me.cmdColumnAlignment1, Me.cmdBestFit1, Me.cmdSeparator4, Me.cmdCustomizeView1})
        Me.cmdHeader.Key = "cmdHeader"
        '
        'cmdView
        '
        Me.cmdView.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdCurrentView1, Me.Separator1, Me.cmdShowFields1, Me.cmdSort1, Me.cmdGroupBy1, Me.cmdFormatView1, Me.cmdAutomaticFormatting1, Me.cmdViewSummary1})
        Me.cmdView.Key = "cmdView"
        Me.cmdView.Name = "cmdView"
        Me.cmdView.Text = "Vista"
        '
        'cmdCurrentView
        '
        Me.cmdCurrentView.Key = "cmdCurrentView"
        Me.cmdCurrentView.Name = "cmdCurrentView"
        Me.cmdCurrentView.Text = "Vista actual"
        '
        'cmdShowFields
        '
        Me.cmdShowFields.Key = "cmdShowFields"
        Me.cmdShowFields.Name = "cmdShowFields"
        Me.cmdShowFields.Text = "Mostrar campos..."
        '
        'cmdSort
        '
        Me.cmdSort.Key = "cmdSort"
        Me.cmdSort.Name = "cmdSort"
        Me.cmdSort.Text = "Ordenar..."
        '
        'cmdGroupBy
        '
        Me.cmdGroupBy.Key = "cmdGroupBy"
        Me.cmdGroupBy.Name = "cmdGroupBy"
        Me.cmdGroupBy.Text = "Agrupar por..."
        '
        'cmdFormatView
        '
        Me.cmdFormatView.Key = "cmdFormatView"
        Me.cmdFormatView.Name = "cmdFormatView"
        Me.cmdFormatView.Text = "Formato de vista..."
        '
        'cmdAutomaticFormatting
        '
        Me.cmdAutomaticFormatting.Key = "cmdAutomaticFormatting"
        Me.cmdAutomaticFormatting.Name = "cmdAutomaticFormatting"
        Me.cmdAutomaticFormatting.Text = "Formato automático..."
        '
        'cmdViewSummary
        '
        Me.cmdViewSummary.Key = "cmdViewSummary"
        Me.cmdViewSummary.Name = "cmdViewSummary"
        Me.cmdViewSummary.Text = "Resumen de vista..."
        '
        'cmdSortAscending
        '
        Me.cmdSortAscending.Key = "cmdSortAscending"
        Me.cmdSortAscending.Name = "cmdSortAscending"
        Me.cmdSortAscending.Text = "Orden ascendente"
        '
        'cmdSortDescending
        '
        Me.cmdSortDescending.Key = "cmdSortDescending"
        Me.cmdSortDescending.Name = "cmdSortDescending"
        Me.cmdSortDescending.Text = "Orden descendente"
        '
        'cmdGroupByThisField
        '
        Me.cmdGroupByThisField.Key = "cmdGroupByThisField"
        Me.cmdGroupByThisField.Name = "cmdGroupByThisField"
        Me.cmdGroupByThisField.Text = "Agrupar por este campo"
        '
        'cmdGroupByBox
        '
        Me.cmdGroupByBox.Key = "cmdGroupByBox"
        Me.cmdGroupByBox.Name = "cmdGroupByBox"
        Me.cmdGroupByBox.Text = "Cuadro de agrupación"
        '
        'cmdRemoveThisColumn
        '
        Me.cmdRemoveThisColumn.Key = "cmdRemoveThisColumn"
        Me.cmdRemoveThisColumn.Name = "cmdRemoveThisColumn"
        Me.cmdRemoveThisColumn.Text = "Quitar esta columna"
        '
        'cmdFieldChooser
        '
        Me.cmdFieldChooser.Key = "cmdFieldChooser"
        Me.cmdFieldChooser.Name = "cmdFieldChooser"
        Me.cmdFieldChooser.Text = "Selector de campos"
        '
        'cmdColumnAlignment
        '
        Me.cmdColumnAlignment.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdAlignLeft1, Me.cmdAlignRight1, Me.cmdAlignCenter1})
        Me.cmdColumnAlignment.Key = "cmdColumnAlignment"
        Me.cmdColumnAlignment.Name = "cmdColumnAlignment"
        Me.cmdColumnAlignment.Text = "Alineación"
        '
        'cmdBestFit
        '
        Me.cmdBestFit.Key = "cmdBestFit"
        Me.cmdBestFit.Name = "cmdBestFit"
        Me.cmdBestFit.Text = "Ajuste óptimo"
        '
        'cmdCustomizeView
        '
        Me.cmdCustomizeView.Key = "cmdCustomizeView"
        Me.cmdCustomizeView.Name = "cmdCustomizeView"
        Me.cmdCustomizeView.Text = "Personalizar vista..."
        '
        'cmdAlignLeft
        '
        Me.cmdAlignLeft.Key = "cmdAlignLeft"
        Me.cmdAlignLeft.Name = "cmdAlignLeft"
        Me.cmdAlignLeft.Text = "Izquierda"
        '
        'cmdAlignRight
        '
        Me.cmdAlignRight.Key = "cmdAlignRight"
        Me.cmdAlignRight.Name = "cmdAlignRight"
        Me.cmdAlignRight.Text = "Derecha"
        '
        'cmdAlignCenter
        '
        Me.cmdAlignCenter.Key = "cmdAlignCenter"
        Me.cmdAlignCenter.Name = "cmdAlignCenter"
        Me.cmdAlignCenter.Text = "Centro"
        '
        'cmdCurrentView1
        '
        Me.cmdCurrentView1.Key = "cmdCurrentView"
        Me.cmdCurrentView1.Name = "cmdCurrentView1"
        '
        'Separator1
        '
        Me.Separator1.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator1.Key = "Separator"
        Me.Separator1.Name = "Separator1"
        '
        'cmdShowFields1
        '
        Me.cmdShowFields1.Key = "cmdShowFields"
        Me.cmdShowFields1.Name = "cmdShowFields1"
        '
        'cmdSort1
        '
        Me.cmdSort1.Key = "cmdSort"
        Me.cmdSort1.Name = "cmdSort1"
        '
        'cmdGroupBy1
        '
        Me.cmdGroupBy1.Key = "cmdGroupBy"
        Me.cmdGroupBy1.Name = "cmdGroupBy1"
        '
        'cmdFormatView1
        '
        Me.cmdFormatView1.Key = "cmdFormatView"
        Me.cmdFormatView1.Name = "cmdFormatView1"
        '
        'cmdAutomaticFormatting1
        '
        Me.cmdAutomaticFormatting1.Key = "cmdAutomaticFormatting"
        Me.cmdAutomaticFormatting1.Name = "cmdAutomaticFormatting1"
        '
        'cmdViewSummary1
        '
        Me.cmdViewSummary1.Key = "cmdViewSummary"
        Me.cmdViewSummary1.Name = "cmdViewSummary1"
        '
        'cmdAlignLeft1
        '
        Me.cmdAlignLeft1.Key = "cmdAlignLeft"
        Me.cmdAlignLeft1.Name = "cmdAlignLeft1"
        '
        'cmdAlignRight1
        '
        Me.cmdAlignRight1.Key = "cmdAlignRight"
        Me.cmdAlignRight1.Name = "cmdAlignRight1"
        '
        'cmdAlignCenter1
        '
        Me.cmdAlignCenter1.Key = "cmdAlignCenter"
        Me.cmdAlignCenter1.Name = "cmdAlignCenter1"
        '
        'cmdSortAscending1
        '
        Me.cmdSortAscending1.Key = "cmdSortAscending"
        Me.cmdSortAscending1.Name = "cmdSortAscending1"
        '
        'cmdSortDescending1
        '
        Me.cmdSortDescending1.Key = "cmdSortDescending"
        Me.cmdSortDescending1.Name = "cmdSortDescending1"
        '
        'cmdSeparator1
        '
        Me.cmdSeparator1.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.cmdSeparator1.Key = "Separator"
        Me.cmdSeparator1.Name = "cmdSeparator1"
        '
        'cmdGroupByThisField1
        '
        Me.cmdGroupByThisField1.Key = "cmdGroupByThisField"
        Me.cmdGroupByThisField1.Name = "cmdGroupByThisField1"
        '
        'cmdGroupByBox1
        '
        Me.cmdGroupByBox1.Key = "cmdGroupByBox"
        Me.cmdGroupByBox1.Name = "cmdGroupByBox1"
        '
        'cmdSeparator2
        '
        Me.cmdSeparator2.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.cmdSeparator2.Key = "Separator"
        Me.cmdSeparator2.Name = "cmdSeparator2"
        '
        'cmdRemoveThisColumn1
        '
        Me.cmdRemoveThisColumn1.Key = "cmdRemoveThisColumn"
        Me.cmdRemoveThisColumn1.Name = "cmdRemoveThisColumn1"
        '
        'cmdFieldChooser1
        '
        Me.cmdFieldChooser1.Key = "cmdFieldChooser"
        Me.cmdFieldChooser1.Name = "cmdFieldChooser1"
        '
        'cmdSeparator3
        '
        Me.cmdSeparator3.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.cmdSeparator3.Key = "Separator"
        Me.cmdSeparator3.Name = "cmdSeparator3"
        '
        'cmdColumnAlignment1
        '
        Me.cmdColumnAlignment1.Key = "cmdColumnAlignment"
        Me.cmdColumnAlignment1.Name = "cmdColumnAlignment1"
        '
        'cmdBestFit1
        '
        Me.cmdBestFit1.Key = "cmdBestFit"
        Me.cmdBestFit1.Name = "cmdBestFit1"
        '
        'cmdSeparator4
        '
        Me.cmdSeparator4.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.cmdSeparator4.Key = "Separator"
        Me.cmdSeparator4.Name = "cmdSeparator4"
        '
        'cmdCustomizeView1
        '
        Me.cmdCustomizeView1.Key = "cmdCustomizeView"
        Me.cmdCustomizeView1.Name = "cmdCustomizeView1"
        '
        'ribbon1
        '
        Me.ribbon1.HandlesTitleBar = False
        Me.ribbon1.Name = "ribbon1"
        Me.ribbon1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black
        Me.ribbon1.ShowCaptionBar = False
        Me.ribbon1.ShowCustomizeButton = False
        Me.ribbon1.Tabs.AddRange(New Janus.Windows.Ribbon.RibbonTab() {Me.rtabHome})
        '
        'rtabHome
        '
        Me.rtabHome.Groups.AddRange(New Janus.Windows.Ribbon.RibbonGroup() {Me.rbngViewSettings, Me.rbngReportes})
        Me.rtabHome.Key = "rtabHome"
        Me.rtabHome.Name = "rtabHome"
        Me.rtabHome.Text = "Inicio"
        '
        'rbngViewSettings
        '
        Me.rbngViewSettings.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.rcmdGroupByBox, Me.rcmdFieldChooser, Me.rcmdFilterEditor, Me.ddCurrentView})
        Me.rbngViewSettings.Key = "rbngViewSettings"
        Me.rbngViewSettings.Name = "rbngViewSettings"
        Me.rbngViewSettings.Text = "Vista"
        '
        'rbngReportes
        '
        Me.rbngReportes.Key = "rbngReportes"
        Me.rbngReportes.Name = "rbngReportes"
        Me.rbngReportes.Text = "Reportes"
        '
        'ddCurrentView
        '
        Me.ddCurrentView.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.rcmdShowFields, Me.rcmdSort, Me.rcmdGroupBy, Me.rcmdFormatView, Me.rcmdFormatConditions, Me.separatorCommand2, Me.rcmdViewSummary})
        Me.ddCurrentView.Key = "ddCurrentView"
        Me.ddCurrentView.Name = "ddCurrentView"
        Me.ddCurrentView.Text = "Vista actual"
        '
        'rcmdGroupByBox
        '
        Me.rcmdGroupByBox.Key = "rcmdGroupByBox"
        Me.rcmdGroupByBox.Name = "rcmdGroupByBox"
        Me.rcmdGroupByBox.SizeStyle = Janus.Windows.Ribbon.CommandSizeStyle.Small
        Me.rcmdGroupByBox.Text = "Cuadro de agrupación"
        '
        'rcmdFieldChooser
        '
        Me.rcmdFieldChooser.Key = "rcmdFieldChooser"
        Me.rcmdFieldChooser.Name = "rcmdFieldChooser"
        Me.rcmdFieldChooser.SizeStyle = Janus.Windows.Ribbon.CommandSizeStyle.Small
        Me.rcmdFieldChooser.Text = "Selector de campos"
        '
        'rcmdFilterEditor
        '
        Me.rcmdFilterEditor.Key = "rcmdFilterEditor"
        Me.rcmdFilterEditor.Name = "rcmdFilterEditor"
        Me.rcmdFilterEditor.SizeStyle = Janus.Windows.Ribbon.CommandSizeStyle.Small
        Me.rcmdFilterEditor.Text = "Editor de filtros"
        '
        'rcmdShowFields
        '
        Me.rcmdShowFields.Key = "rcmdShowFields"
        Me.rcmdShowFields.Name = "rcmdShowFields"
        Me.rcmdShowFields.SizeStyle = Janus.Windows.Ribbon.CommandSizeStyle.Small
        Me.rcmdShowFields.Text = "Mostrar campos"
        '
        'rcmdSort
        '
        Me.rcmdSort.Key = "rcmdSort"
        Me.rcmdSort.Name = "rcmdSort"
        Me.rcmdSort.SizeStyle = Janus.Windows.Ribbon.CommandSizeStyle.Small
        Me.rcmdSort.Text = "Ordenar"
        '
        'rcmdGroupBy
        '
        Me.rcmdGroupBy.Key = "rcmdGroupBy"
        Me.rcmdGroupBy.Name = "rcmdGroupBy"
        Me.rcmdGroupBy.SizeStyle = Janus.Windows.Ribbon.CommandSizeStyle.Small
        Me.rcmdGroupBy.Text = "Agrupar por"
        '
        'rcmdFormatView
        '
        Me.rcmdFormatView.Key = "rcmdFormatView"
        Me.rcmdFormatView.Name = "rcmdFormatView"
        Me.rcmdFormatView.SizeStyle = Janus.Windows.Ribbon.CommandSizeStyle.Small
        Me.rcmdFormatView.Text = "Formato de vista"
        '
        'rcmdFormatConditions
        '
        Me.rcmdFormatConditions.Key = "rcmdFormatConditions"
        Me.rcmdFormatConditions.Name = "rcmdFormatConditions"
        Me.rcmdFormatConditions.SizeStyle = Janus.Windows.Ribbon.CommandSizeStyle.Small
        Me.rcmdFormatConditions.Text = "Formato condicional"
        '
        'rcmdViewSummary
        '
        Me.rcmdViewSummary.Key = "rcmdViewSummary"
        Me.rcmdViewSummary.Name = "rcmdViewSummary"
        Me.rcmdViewSummary.SizeStyle = Janus.Windows.Ribbon.CommandSizeStyle.Small
        Me.rcmdViewSummary.Text = "Resumen de vista"
        '
        'separatorCommand2
        '
        Me.separatorCommand2.Key = "separatorCommand2"
        Me.separatorCommand2.Name = "separatorCommand2"
        '
        'panelManager
        '
        Me.panelManager.ContainerControl = Me
        Me.panelManager.DefaultPanelSettings.CaptionVisible = False
        Me.panelManager.DefaultPanelSettings.CloseButtonVisible = False
        '
        'uipMain
        '
        Me.uipMain.Id = New System.Guid("3e71f98a-db02-4395-bbe1-84d3b9151441")
        Me.uipMain.Name = "uipMain"
        Me.uipMain.StaticGroup = True
        '
        'uipFilter
        '
        Me.uipFilter.Id = New System.Guid("b6ff36fb-7717-4af9-a2e2-68d5d9aaded5")
        Me.uipFilter.InnerContainer = Me.uipFilterContainer
        Me.uipFilter.Name = "uipFilter"
        Me.uipFilter.Text = "Filtro"
        '
        'uipFilterContainer
        '
        Me.uipFilterContainer.AutoScroll = True
        Me.uipFilterContainer.Name = "uipFilterContainer"
        '
        'uipContent
        '
        Me.uipContent.Id = New System.Guid("63ce0a18-2a84-4dd8-8d09-436f86e84c70")
        Me.uipContent.InnerContainer = Me.uipContentContainer
        Me.uipContent.Name = "uipContent"
        Me.uipContent.Text = "Resultados"
        '
        'uipContentContainer
        '
        Me.uipContentContainer.Controls.Add(Me.GridEX)
        Me.uipContentContainer.Controls.Add(Me.FilterEditor1)
        Me.uipContentContainer.Name = "uipContentContainer"
        '
        'GridEX
        '
        Me.GridEX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEX.Name = "GridEX"
        Me.GridEX.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection
        '
        'FilterEditor1
        '
        Me.FilterEditor1.AutoApply = True
        Me.FilterEditor1.Dock = System.Windows.Forms.DockStyle.Top
        Me.FilterEditor1.Name = "FilterEditor1"
        Me.FilterEditor1.Size = New System.Drawing.Size(734, 30)
        Me.FilterEditor1.SourceControl = Me.GridEX
        Me.FilterEditor1.Visible = False
        '
        'printDocument
        '
        Me.printDocument.GridEX = Me.GridEX
        '
        'GridEXView
        '
        Me.Controls.Add(Me.ribbon1)
        Me.Controls.Add(Me.TopRebar1)
        Me.Name = "GridEXView"
        Me.Size = New System.Drawing.Size(734, 560)
        Me.Controls.SetChildIndex(Me.TopRebar1, 0)
        Me.Controls.SetChildIndex(Me.ribbon1, 0)
        Me.Controls.SetChildIndex(Me.uisLegend, 0)
        CType(Me.commandManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ribbon1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridEX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panelManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uipMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uipFilter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uipContent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uipFilter.ResumeLayout(False)
        Me.uipContent.ResumeLayout(False)
        Me.uipContentContainer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents GridEX As Janus.Windows.GridEX.GridEX
    Protected WithEvents FilterEditor1 As Janus.Windows.FilterEditor.FilterEditor
    Protected WithEvents printDocument As Janus.Windows.GridEX.GridEXPrintDocument
    Protected WithEvents commandManager As Janus.Windows.UI.CommandBars.UICommandManager
    Protected WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Protected WithEvents cmdHeader As Janus.Windows.UI.CommandBars.UIContextMenu
    Protected WithEvents cmdView As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdCurrentView As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdShowFields As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdSort As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdGroupBy As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdFormatView As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdAutomaticFormatting As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdViewSummary As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdSortAscending As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdSortDescending As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdGroupByThisField As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdGroupByBox As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdRemoveThisColumn As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdFieldChooser As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdColumnAlignment As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdBestFit As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdCustomizeView As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdAlignLeft As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdAlignRight As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdAlignCenter As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdCurrentView1 As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents Separator1 As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdShowFields1 As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdSort1 As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdGroupBy1 As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdFormatView1 As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdAutomaticFormatting1 As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdViewSummary1 As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdAlignLeft1 As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdAlignRight1 As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdAlignCenter1 As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdSortAscending1 As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdSortDescending1 As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdSeparator1 As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdGroupByThisField1 As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdGroupByBox1 As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdSeparator2 As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdRemoveThisColumn1 As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdFieldChooser1 As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdSeparator3 As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdColumnAlignment1 As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdBestFit1 As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdSeparator4 As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents cmdCustomizeView1 As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents ribbon1 As Janus.Windows.Ribbon.Ribbon
    Protected WithEvents rtabHome As Janus.Windows.Ribbon.RibbonTab
    Protected WithEvents rbngViewSettings As Janus.Windows.Ribbon.RibbonGroup
    Protected WithEvents rbngReportes As Janus.Windows.Ribbon.RibbonGroup
    Protected WithEvents ddCurrentView As Janus.Windows.Ribbon.DropDownCommand
    Protected WithEvents rcmdGroupByBox As Janus.Windows.Ribbon.ButtonCommand
    Protected WithEvents rcmdFieldChooser As Janus.Windows.Ribbon.ButtonCommand
    Protected WithEvents rcmdFilterEditor As Janus.Windows.Ribbon.ButtonCommand
    Protected WithEvents rcmdShowFields As Janus.Windows.Ribbon.ButtonCommand
    Protected WithEvents rcmdSort As Janus.Windows.Ribbon.ButtonCommand
    Protected WithEvents rcmdGroupBy As Janus.Windows.Ribbon.ButtonCommand
    Protected WithEvents rcmdFormatView As Janus.Windows.Ribbon.ButtonCommand
    Protected WithEvents rcmdFormatConditions As Janus.Windows.Ribbon.ButtonCommand
    Protected WithEvents rcmdViewSummary As Janus.Windows.Ribbon.ButtonCommand
    Protected WithEvents separatorCommand2 As Janus.Windows.Ribbon.SeparatorCommand
    Protected WithEvents panelManager As Janus.Windows.UI.Dock.UIPanelManager
    Protected WithEvents uipMain As Janus.Windows.UI.Dock.UIPanelGroup
    Protected WithEvents uipFilter As Janus.Windows.UI.Dock.UIPanel
    Protected WithEvents uipFilterContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Protected WithEvents uipContent As Janus.Windows.UI.Dock.UIPanel
    Protected WithEvents uipContentContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer

End Class
