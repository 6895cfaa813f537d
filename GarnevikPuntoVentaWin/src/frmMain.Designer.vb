Partial Public NotInheritable Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim JanusColorScheme1 As Janus.Windows.Common.JanusColorScheme = New Janus.Windows.Common.JanusColorScheme()
        Dim JanusColorScheme2 As Janus.Windows.Common.JanusColorScheme = New Janus.Windows.Common.JanusColorScheme()
        Me.PanelIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.panelManager = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.imgToolbars = New System.Windows.Forms.ImageList(Me.components)
        Me.uipNavigator = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.uipLogistics = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.uipLogisticsTree = New Janus.Windows.UI.Dock.UIPanel()
        Me.uipContactsTreeContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.treeLogistics = New Janus.Windows.GridEX.GridEX()
        Me.VisualStyleManager1 = New Janus.Windows.Common.VisualStyleManager(Me.components)
        Me.uipLogisticsFolderView = New Janus.Windows.UI.Dock.UIPanel()
        Me.uipLogisticsFolderViewContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.uipInventory = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.uipInventoryTree = New Janus.Windows.UI.Dock.UIPanel()
        Me.uipProdAndOrdersTreeContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.treeInventory = New Janus.Windows.GridEX.GridEX()
        Me.uipInventoryFolderView = New Janus.Windows.UI.Dock.UIPanel()
        Me.uipInventoryViewsContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.uipCatalogs = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.uipCatalogsTree = New Janus.Windows.UI.Dock.UIPanel()
        Me.uipCatalogsTreeContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.treeCatalogs = New Janus.Windows.GridEX.GridEX()
        Me.uipCatalogsFolderView = New Janus.Windows.UI.Dock.UIPanel()
        Me.uipCatalogsFolderViewContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.uipConfiguration = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.uipConfigurationTree = New Janus.Windows.UI.Dock.UIPanel()
        Me.uipConfigurationTreeContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.treeConfiguration = New Janus.Windows.GridEX.GridEX()
        Me.uipConfigurationFolderView = New Janus.Windows.UI.Dock.UIPanel()
        Me.uipConfigurationFolderViewContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.uipContentGroup = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.uipContent = New Janus.Windows.UI.Dock.UIPanel()
        Me.uipContentContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.uipContentPreview = New Janus.Windows.UI.Dock.UIPanel()
        Me.uipContentPreviewContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.previewPager = New Janus.Windows.UI.Dock.UIPager()
        Me.uipVisibleCalendars = New Janus.Windows.UI.Dock.UIPanel()
        Me.uipVisibleCalendarsContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.uisbMainForm = New Janus.Windows.Ribbon.RibbonStatusBar()
        Me.imgStatusBar = New System.Windows.Forms.ImageList(Me.components)
        Me.sbInfoText = New Janus.Windows.Ribbon.LabelCommand()
        Me.stbEstatusCatalogos = New Janus.Windows.Ribbon.StatusBarPanel()
        Me.sbVersion = New Janus.Windows.Ribbon.LabelCommand()
        Me.sbConnected = New Janus.Windows.Ribbon.LabelCommand()
        Me.sbPosType = New Janus.Windows.Ribbon.LabelCommand()
        Me.sbDate = New Janus.Windows.Ribbon.LabelCommand()
        Me.ribbon1 = New Janus.Windows.Ribbon.Ribbon()
        Me.cbExit = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rcbNew = New Janus.Windows.Ribbon.DropDownCommand()
        Me.rcbPrintPreview = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rcbPrint = New Janus.Windows.Ribbon.ButtonCommand()
        Me.SeparatorCommand2 = New Janus.Windows.Ribbon.SeparatorCommand()
        Me.cmdSync = New Janus.Windows.Ribbon.ButtonCommand()
        Me.cmdCatalogs = New Janus.Windows.Ribbon.ButtonCommand()
        Me.cmdOptions = New Janus.Windows.Ribbon.ButtonCommand()
        Me.SeparatorCommand1 = New Janus.Windows.Ribbon.SeparatorCommand()
        Me.cmdHelpDesk = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rcbPassword = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rcbClose = New Janus.Windows.Ribbon.ButtonCommand()
        Me.ribbonLargeImages = New System.Windows.Forms.ImageList(Me.components)
        Me.rcmdPrint = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rcmdPrintPreview = New Janus.Windows.Ribbon.ButtonCommand()
        Me.cmdAbout = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rtabHome = New Janus.Windows.Ribbon.RibbonTab()
        Me.rbngRecords = New Janus.Windows.Ribbon.RibbonGroup()
        Me.cmdRecordsEdit = New Janus.Windows.Ribbon.ButtonCommand()
        Me.cmdSave = New Janus.Windows.Ribbon.ButtonCommand()
        Me.cmdRecordsNew = New Janus.Windows.Ribbon.ButtonCommand()
        Me.cmdRecordsDelete = New Janus.Windows.Ribbon.ButtonCommand()
        Me.cmdRefresh = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rbngPrint = New Janus.Windows.Ribbon.RibbonGroup()
        Me.rbngReadingPane = New Janus.Windows.Ribbon.RibbonGroup()
        Me.rcmdReadingPaneOff = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rcmdReadingPaneBottom = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rcmdReadingPaneRight = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rtabVisualStyle = New Janus.Windows.Ribbon.RibbonTab()
        Me.rbngOfficeColors = New Janus.Windows.Ribbon.RibbonGroup()
        Me.rbngCustomColors = New Janus.Windows.Ribbon.RibbonGroup()
        Me.rgalColors = New Janus.Windows.Ribbon.Gallery()
        Me.rbnView = New Janus.Windows.Ribbon.RibbonGroup()
        Me.cmdNavigationPanel = New Janus.Windows.Ribbon.ButtonCommand()
        Me.cmdStatusBar = New Janus.Windows.Ribbon.ButtonCommand()
        Me.cmdHideMinimized = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rtabHelp = New Janus.Windows.Ribbon.RibbonTab()
        Me.rbngAyuda = New Janus.Windows.Ribbon.RibbonGroup()
        Me.cmdDynamicHelp = New Janus.Windows.Ribbon.ButtonCommand()
        Me.cmdHelpContents = New Janus.Windows.Ribbon.ButtonCommand()
        Me.cmdHelpIndex = New Janus.Windows.Ribbon.ButtonCommand()
        Me.cmdHelpSearch = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rbngAbout = New Janus.Windows.Ribbon.RibbonGroup()
        Me.cmdTechSupport = New Janus.Windows.Ribbon.ButtonCommand()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.tmrDate = New System.Windows.Forms.Timer(Me.components)
        CType(Me.panelManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uipNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uipNavigator.SuspendLayout()
        CType(Me.uipLogistics, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uipLogistics.SuspendLayout()
        CType(Me.uipLogisticsTree, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uipLogisticsTree.SuspendLayout()
        Me.uipContactsTreeContainer.SuspendLayout()
        CType(Me.treeLogistics, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uipLogisticsFolderView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uipLogisticsFolderView.SuspendLayout()
        CType(Me.uipInventory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uipInventory.SuspendLayout()
        CType(Me.uipInventoryTree, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uipInventoryTree.SuspendLayout()
        Me.uipProdAndOrdersTreeContainer.SuspendLayout()
        CType(Me.treeInventory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uipInventoryFolderView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uipInventoryFolderView.SuspendLayout()
        CType(Me.uipCatalogs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uipCatalogs.SuspendLayout()
        CType(Me.uipCatalogsTree, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uipCatalogsTree.SuspendLayout()
        Me.uipCatalogsTreeContainer.SuspendLayout()
        CType(Me.treeCatalogs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uipCatalogsFolderView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uipCatalogsFolderView.SuspendLayout()
        CType(Me.uipConfiguration, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uipConfiguration.SuspendLayout()
        CType(Me.uipConfigurationTree, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uipConfigurationTree.SuspendLayout()
        Me.uipConfigurationTreeContainer.SuspendLayout()
        CType(Me.treeConfiguration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uipConfigurationFolderView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uipConfigurationFolderView.SuspendLayout()
        CType(Me.uipContentGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uipContentGroup.SuspendLayout()
        CType(Me.uipContent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uipContent.SuspendLayout()
        CType(Me.uipContentPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uipContentPreview.SuspendLayout()
        Me.uipContentPreviewContainer.SuspendLayout()
        CType(Me.uipVisibleCalendars, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uipVisibleCalendars.SuspendLayout()
        CType(Me.ribbon1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelIcons
        '
        Me.PanelIcons.ImageStream = CType(resources.GetObject("PanelIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.PanelIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.PanelIcons.Images.SetKeyName(0, "")
        Me.PanelIcons.Images.SetKeyName(1, "")
        Me.PanelIcons.Images.SetKeyName(2, "ProductsandOrders24.ico")
        Me.PanelIcons.Images.SetKeyName(3, "")
        Me.PanelIcons.Images.SetKeyName(4, "")
        Me.PanelIcons.Images.SetKeyName(5, "Folder 049.ico")
        Me.PanelIcons.Images.SetKeyName(6, "Folder 043.ico")
        '
        'panelManager
        '
        Me.panelManager.ContainerControl = Me
        Me.panelManager.DefaultPanelSettings.ActiveCaptionMode = Janus.Windows.UI.Dock.ActiveCaptionMode.NeverNorthernSouthern
        Me.panelManager.DefaultPanelSettings.AutoHideButtonVisible = CType(resources.GetObject("panelManager.DefaultPanelSettings.AutoHideButtonVisible"), Boolean)
        Me.panelManager.DefaultPanelSettings.BorderCaption = CType(resources.GetObject("panelManager.DefaultPanelSettings.BorderCaption"), Boolean)
        Me.panelManager.DefaultPanelSettings.CaptionFormatStyle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelManager.DefaultPanelSettings.CaptionHeight = CType(resources.GetObject("panelManager.DefaultPanelSettings.CaptionHeight"), Integer)
        Me.panelManager.DefaultPanelSettings.CaptionVisible = CType(resources.GetObject("panelManager.DefaultPanelSettings.CaptionVisible"), Boolean)
        Me.panelManager.DefaultPanelSettings.CloseButtonVisible = CType(resources.GetObject("panelManager.DefaultPanelSettings.CloseButtonVisible"), Boolean)
        Me.panelManager.DefaultPanelSettings.DarkCaptionFormatStyle.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.panelManager.DefaultPanelSettings.InnerAreaStyle = Janus.Windows.UI.Dock.PanelInnerAreaStyle.Flat
        Me.panelManager.DefaultPanelSettings.TabStateStyles.FormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.panelManager.ImageList = Me.imgToolbars
        Me.panelManager.LargeImageList = Me.PanelIcons
        resources.ApplyResources(Me.panelManager, "panelManager")
        Me.panelManager.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.panelManager.TabbedMdiSettings.AllowDrag = CType(resources.GetObject("panelManager.TabbedMdiSettings.AllowDrag"), Boolean)
        Me.panelManager.TabbedMdiSettings.MaxTabSize = CType(resources.GetObject("panelManager.TabbedMdiSettings.MaxTabSize"), Integer)
        Me.panelManager.TabbedMdiSettings.ShowCloseButton = CType(resources.GetObject("panelManager.TabbedMdiSettings.ShowCloseButton"), Boolean)
        Me.panelManager.TabbedMdiSettings.TabCaptionTrimming = CType(resources.GetObject("panelManager.TabbedMdiSettings.TabCaptionTrimming"), System.Drawing.StringTrimming)
        Me.panelManager.TabbedMdiSettings.UseFormIcons = CType(resources.GetObject("panelManager.TabbedMdiSettings.UseFormIcons"), Boolean)
        Me.panelManager.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.OfficeXP
        '
        'uipNavigator
        '
        Me.uipNavigator.Id = New System.Guid("2c1b3a6a-f792-40aa-9ab5-a4ebb9c0ab20")
        Me.uipNavigator.StaticGroup = True
        '
        'uipLogistics
        '
        Me.uipLogistics.Id = New System.Guid("df43e1bf-cd6b-40d8-acca-ba6ca3f6e1e1")
        Me.uipLogistics.StaticGroup = True
        '
        'uipLogisticsTree
        '
        Me.uipLogisticsTree.Id = New System.Guid("80ecb8ee-c762-4931-908d-b70c04f04f23")
        Me.uipLogistics.Panels.Add(Me.uipLogisticsTree)
        '
        'uipLogisticsFolderView
        '
        Me.uipLogisticsFolderView.Id = New System.Guid("10253383-db21-4980-904b-ad151fc239f0")
        Me.uipLogistics.Panels.Add(Me.uipLogisticsFolderView)
        Me.uipNavigator.Panels.Add(Me.uipLogistics)
        '
        'uipInventory
        '
        Me.uipInventory.Id = New System.Guid("c82d89d6-c783-4712-be90-02cbdcb532b8")
        Me.uipInventory.StaticGroup = True
        '
        'uipInventoryTree
        '
        Me.uipInventoryTree.Id = New System.Guid("b6fd16d7-f5af-4bb7-85d2-1a968b768c4d")
        Me.uipInventory.Panels.Add(Me.uipInventoryTree)
        '
        'uipInventoryFolderView
        '
        Me.uipInventoryFolderView.Id = New System.Guid("63138bef-2d95-4373-9480-203fc132011d")
        Me.uipInventory.Panels.Add(Me.uipInventoryFolderView)
        Me.uipNavigator.Panels.Add(Me.uipInventory)
        '
        'uipCatalogs
        '
        Me.uipCatalogs.Id = New System.Guid("a5aba44d-c287-4e20-80df-5bf1b6c58f54")
        Me.uipCatalogs.StaticGroup = True
        '
        'uipCatalogsTree
        '
        Me.uipCatalogsTree.Id = New System.Guid("b860d9bb-d652-4a9c-ad41-c6f255318f5d")
        Me.uipCatalogs.Panels.Add(Me.uipCatalogsTree)
        '
        'uipCatalogsFolderView
        '
        Me.uipCatalogsFolderView.Id = New System.Guid("eef22a86-96f4-45ae-aacc-72dec12ac4fd")
        Me.uipCatalogs.Panels.Add(Me.uipCatalogsFolderView)
        Me.uipNavigator.Panels.Add(Me.uipCatalogs)
        '
        'uipConfiguration
        '
        Me.uipConfiguration.Id = New System.Guid("8d8ed42e-0875-43dc-ac7a-6431e36ad3d9")
        Me.uipConfiguration.StaticGroup = True
        '
        'uipConfigurationTree
        '
        Me.uipConfigurationTree.Id = New System.Guid("45ba872d-f65e-45e1-ae57-63232c2dd1e7")
        Me.uipConfiguration.Panels.Add(Me.uipConfigurationTree)
        '
        'uipConfigurationFolderView
        '
        Me.uipConfigurationFolderView.Id = New System.Guid("7d2dca55-8b4f-4ba5-be3b-cf4352e3ae1f")
        Me.uipConfiguration.Panels.Add(Me.uipConfigurationFolderView)
        Me.uipNavigator.Panels.Add(Me.uipConfiguration)
        Me.panelManager.Panels.Add(Me.uipNavigator)
        '
        'uipContentGroup
        '
        Me.uipContentGroup.Id = New System.Guid("6a93f48a-279d-483c-8603-ce95e6744008")
        Me.uipContentGroup.StaticGroup = True
        '
        'uipContent
        '
        Me.uipContent.Id = New System.Guid("440f8119-4010-49e3-8dc9-518c521edd8f")
        Me.uipContentGroup.Panels.Add(Me.uipContent)
        '
        'uipContentPreview
        '
        Me.uipContentPreview.Id = New System.Guid("0c673dac-e7e3-4479-a2db-398a70ad7a54")
        Me.uipContentGroup.Panels.Add(Me.uipContentPreview)
        Me.panelManager.Panels.Add(Me.uipContentGroup)
        Me.panelManager.BeginPanelInfo()
        Me.panelManager.AddDockPanelInfo(New System.Guid("2c1b3a6a-f792-40aa-9ab5-a4ebb9c0ab20"), Janus.Windows.UI.Dock.PanelGroupStyle.Tabs, Janus.Windows.UI.Dock.PanelDockStyle.Left, True, New System.Drawing.Size(195, 515), True)
        Me.panelManager.AddDockPanelInfo(New System.Guid("df43e1bf-cd6b-40d8-acca-ba6ca3f6e1e1"), New System.Guid("2c1b3a6a-f792-40aa-9ab5-a4ebb9c0ab20"), Janus.Windows.UI.Dock.PanelGroupStyle.Default, True, -1, True)
        Me.panelManager.AddDockPanelInfo(New System.Guid("80ecb8ee-c762-4931-908d-b70c04f04f23"), New System.Guid("df43e1bf-cd6b-40d8-acca-ba6ca3f6e1e1"), 195, True)
        Me.panelManager.AddDockPanelInfo(New System.Guid("10253383-db21-4980-904b-ad151fc239f0"), New System.Guid("df43e1bf-cd6b-40d8-acca-ba6ca3f6e1e1"), 130, True)
        Me.panelManager.AddDockPanelInfo(New System.Guid("c82d89d6-c783-4712-be90-02cbdcb532b8"), New System.Guid("2c1b3a6a-f792-40aa-9ab5-a4ebb9c0ab20"), Janus.Windows.UI.Dock.PanelGroupStyle.Default, True, -1, True)
        Me.panelManager.AddDockPanelInfo(New System.Guid("b6fd16d7-f5af-4bb7-85d2-1a968b768c4d"), New System.Guid("c82d89d6-c783-4712-be90-02cbdcb532b8"), 179, True)
        Me.panelManager.AddDockPanelInfo(New System.Guid("63138bef-2d95-4373-9480-203fc132011d"), New System.Guid("c82d89d6-c783-4712-be90-02cbdcb532b8"), 118, True)
        Me.panelManager.AddDockPanelInfo(New System.Guid("a5aba44d-c287-4e20-80df-5bf1b6c58f54"), New System.Guid("2c1b3a6a-f792-40aa-9ab5-a4ebb9c0ab20"), Janus.Windows.UI.Dock.PanelGroupStyle.Default, True, -1, True)
        Me.panelManager.AddDockPanelInfo(New System.Guid("b860d9bb-d652-4a9c-ad41-c6f255318f5d"), New System.Guid("a5aba44d-c287-4e20-80df-5bf1b6c58f54"), 179, True)
        Me.panelManager.AddDockPanelInfo(New System.Guid("eef22a86-96f4-45ae-aacc-72dec12ac4fd"), New System.Guid("a5aba44d-c287-4e20-80df-5bf1b6c58f54"), 118, True)
        Me.panelManager.AddDockPanelInfo(New System.Guid("8d8ed42e-0875-43dc-ac7a-6431e36ad3d9"), New System.Guid("2c1b3a6a-f792-40aa-9ab5-a4ebb9c0ab20"), Janus.Windows.UI.Dock.PanelGroupStyle.Default, True, -1, True)
        Me.panelManager.AddDockPanelInfo(New System.Guid("45ba872d-f65e-45e1-ae57-63232c2dd1e7"), New System.Guid("8d8ed42e-0875-43dc-ac7a-6431e36ad3d9"), 179, True)
        Me.panelManager.AddDockPanelInfo(New System.Guid("7d2dca55-8b4f-4ba5-be3b-cf4352e3ae1f"), New System.Guid("8d8ed42e-0875-43dc-ac7a-6431e36ad3d9"), 118, True)
        Me.panelManager.AddDockPanelInfo(New System.Guid("6a93f48a-279d-483c-8603-ce95e6744008"), Janus.Windows.UI.Dock.PanelGroupStyle.Default, Janus.Windows.UI.Dock.PanelDockStyle.Fill, True, New System.Drawing.Size(689, 515), True)
        Me.panelManager.AddDockPanelInfo(New System.Guid("440f8119-4010-49e3-8dc9-518c521edd8f"), New System.Guid("6a93f48a-279d-483c-8603-ce95e6744008"), 297, True)
        Me.panelManager.AddDockPanelInfo(New System.Guid("0c673dac-e7e3-4479-a2db-398a70ad7a54"), New System.Guid("6a93f48a-279d-483c-8603-ce95e6744008"), 225, True)
        Me.panelManager.AddFloatingPanelInfo(New System.Guid("2c1b3a6a-f792-40aa-9ab5-a4ebb9c0ab20"), Janus.Windows.UI.Dock.PanelGroupStyle.Tabs, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.panelManager.AddFloatingPanelInfo(New System.Guid("df43e1bf-cd6b-40d8-acca-ba6ca3f6e1e1"), Janus.Windows.UI.Dock.PanelGroupStyle.Default, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.panelManager.AddFloatingPanelInfo(New System.Guid("80ecb8ee-c762-4931-908d-b70c04f04f23"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.panelManager.AddFloatingPanelInfo(New System.Guid("10253383-db21-4980-904b-ad151fc239f0"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.panelManager.AddFloatingPanelInfo(New System.Guid("d6889952-80e3-43cc-a717-b374c162b541"), Janus.Windows.UI.Dock.PanelGroupStyle.Default, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.panelManager.AddFloatingPanelInfo(New System.Guid("5514de77-aaae-45d0-a2fb-d8128c1d7fd9"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.panelManager.AddFloatingPanelInfo(New System.Guid("691052ec-c26e-4524-832a-96947795eec1"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.panelManager.AddFloatingPanelInfo(New System.Guid("c82d89d6-c783-4712-be90-02cbdcb532b8"), Janus.Windows.UI.Dock.PanelGroupStyle.Default, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.panelManager.AddFloatingPanelInfo(New System.Guid("b6fd16d7-f5af-4bb7-85d2-1a968b768c4d"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.panelManager.AddFloatingPanelInfo(New System.Guid("63138bef-2d95-4373-9480-203fc132011d"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.panelManager.AddFloatingPanelInfo(New System.Guid("6a93f48a-279d-483c-8603-ce95e6744008"), Janus.Windows.UI.Dock.PanelGroupStyle.Default, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.panelManager.AddFloatingPanelInfo(New System.Guid("440f8119-4010-49e3-8dc9-518c521edd8f"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.panelManager.AddFloatingPanelInfo(New System.Guid("0c673dac-e7e3-4479-a2db-398a70ad7a54"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.panelManager.AddFloatingPanelInfo(New System.Guid("a5aba44d-c287-4e20-80df-5bf1b6c58f54"), Janus.Windows.UI.Dock.PanelGroupStyle.Default, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.panelManager.AddFloatingPanelInfo(New System.Guid("b860d9bb-d652-4a9c-ad41-c6f255318f5d"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.panelManager.AddFloatingPanelInfo(New System.Guid("eef22a86-96f4-45ae-aacc-72dec12ac4fd"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.panelManager.AddFloatingPanelInfo(New System.Guid("8d8ed42e-0875-43dc-ac7a-6431e36ad3d9"), Janus.Windows.UI.Dock.PanelGroupStyle.Default, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.panelManager.AddFloatingPanelInfo(New System.Guid("45ba872d-f65e-45e1-ae57-63232c2dd1e7"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.panelManager.AddFloatingPanelInfo(New System.Guid("7d2dca55-8b4f-4ba5-be3b-cf4352e3ae1f"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.panelManager.EndPanelInfo()
        '
        'imgToolbars
        '
        Me.imgToolbars.ImageStream = CType(resources.GetObject("imgToolbars.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgToolbars.TransparentColor = System.Drawing.Color.Transparent
        Me.imgToolbars.Images.SetKeyName(0, "Print")
        Me.imgToolbars.Images.SetKeyName(1, "PrintPreview")
        Me.imgToolbars.Images.SetKeyName(2, "EditItem")
        Me.imgToolbars.Images.SetKeyName(3, "Delete")
        Me.imgToolbars.Images.SetKeyName(4, "ReadingPaneBottom")
        Me.imgToolbars.Images.SetKeyName(5, "NoReadingPane")
        Me.imgToolbars.Images.SetKeyName(6, "ReadingPaneBottom")
        Me.imgToolbars.Images.SetKeyName(7, "Orders")
        Me.imgToolbars.Images.SetKeyName(8, "Customers")
        Me.imgToolbars.Images.SetKeyName(9, "Employees")
        Me.imgToolbars.Images.SetKeyName(10, "Suppliers")
        Me.imgToolbars.Images.SetKeyName(11, "Products")
        Me.imgToolbars.Images.SetKeyName(12, "Appointments")
        Me.imgToolbars.Images.SetKeyName(13, "NewCustomer")
        Me.imgToolbars.Images.SetKeyName(14, "NewSupplier")
        Me.imgToolbars.Images.SetKeyName(15, "NewEmployee")
        Me.imgToolbars.Images.SetKeyName(16, "NewAppointment")
        Me.imgToolbars.Images.SetKeyName(17, "NewOrder")
        Me.imgToolbars.Images.SetKeyName(18, "NewItem")
        Me.imgToolbars.Images.SetKeyName(19, "ContactsFolder")
        Me.imgToolbars.Images.SetKeyName(20, "ProductsAndOrders")
        Me.imgToolbars.Images.SetKeyName(21, "EditCustomer")
        Me.imgToolbars.Images.SetKeyName(22, "EditSupplier")
        Me.imgToolbars.Images.SetKeyName(23, "EditOrder")
        Me.imgToolbars.Images.SetKeyName(24, "EditProduct")
        Me.imgToolbars.Images.SetKeyName(25, "EditEmployee")
        Me.imgToolbars.Images.SetKeyName(26, "NewProduct")
        Me.imgToolbars.Images.SetKeyName(27, "NewAppointment")
        Me.imgToolbars.Images.SetKeyName(28, "EditAppointment")
        Me.imgToolbars.Images.SetKeyName(29, "Refresh")
        Me.imgToolbars.Images.SetKeyName(30, "HelpIndex")
        Me.imgToolbars.Images.SetKeyName(31, "HelpContent")
        Me.imgToolbars.Images.SetKeyName(32, "Find")
        Me.imgToolbars.Images.SetKeyName(33, "CatalogsFolder")
        Me.imgToolbars.Images.SetKeyName(34, "ConfigurationFolder")
        Me.imgToolbars.Images.SetKeyName(35, "Lealtad")
        Me.imgToolbars.Images.SetKeyName(36, "Clientes")
        Me.imgToolbars.Images.SetKeyName(37, "Agentes")
        Me.imgToolbars.Images.SetKeyName(38, "Almacenes")
        Me.imgToolbars.Images.SetKeyName(39, "Compras")
        Me.imgToolbars.Images.SetKeyName(40, "Traspasos")
        Me.imgToolbars.Images.SetKeyName(41, "Sugerido")
        Me.imgToolbars.Images.SetKeyName(42, "InventarioFisico")
        Me.imgToolbars.Images.SetKeyName(43, "GruposUsuario")
        Me.imgToolbars.Images.SetKeyName(44, "Usuarios")
        Me.imgToolbars.Images.SetKeyName(45, "Alert 05.ico")
        Me.imgToolbars.Images.SetKeyName(46, "Alert 35.ico")
        '
        'uipNavigator
        '
        resources.ApplyResources(Me.uipNavigator, "uipNavigator")
        Me.uipNavigator.AllowPanelDrag = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uipNavigator.AutoHideButtonVisible = Janus.Windows.UI.InheritableBoolean.[True]
        Me.uipNavigator.CaptionDoubleClickAction = Janus.Windows.UI.Dock.CaptionDoubleClickAction.MaximizeGroup
        Me.uipNavigator.GroupStyle = Janus.Windows.UI.Dock.PanelGroupStyle.Tabs
        Me.HelpProvider1.SetHelpKeyword(Me.uipNavigator, resources.GetString("uipNavigator.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.uipNavigator, CType(resources.GetObject("uipNavigator.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.uipNavigator, resources.GetString("uipNavigator.HelpString"))
        Me.uipNavigator.Name = "uipNavigator"
        Me.uipNavigator.SelectedPanel = Me.uipLogistics
        Me.HelpProvider1.SetShowHelp(Me.uipNavigator, CType(resources.GetObject("uipNavigator.ShowHelp"), Boolean))
        '
        'uipLogistics
        '
        resources.ApplyResources(Me.uipLogistics, "uipLogistics")
        Me.uipLogistics.AllowPanelDrag = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uipLogistics.CaptionDisplayMode = Janus.Windows.UI.Dock.PanelCaptionDisplayMode.IconAndText
        Me.HelpProvider1.SetHelpKeyword(Me.uipLogistics, resources.GetString("uipLogistics.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.uipLogistics, CType(resources.GetObject("uipLogistics.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.uipLogistics, resources.GetString("uipLogistics.HelpString"))
        Me.uipLogistics.Name = "uipLogistics"
        Me.HelpProvider1.SetShowHelp(Me.uipLogistics, CType(resources.GetObject("uipLogistics.ShowHelp"), Boolean))
        '
        'uipLogisticsTree
        '
        resources.ApplyResources(Me.uipLogisticsTree, "uipLogisticsTree")
        Me.uipLogisticsTree.CaptionStyle = Janus.Windows.UI.Dock.PanelCaptionStyle.Normal
        Me.uipLogisticsTree.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.HelpProvider1.SetHelpKeyword(Me.uipLogisticsTree, resources.GetString("uipLogisticsTree.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.uipLogisticsTree, CType(resources.GetObject("uipLogisticsTree.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.uipLogisticsTree, resources.GetString("uipLogisticsTree.HelpString"))
        Me.uipLogisticsTree.InnerContainer = Me.uipContactsTreeContainer
        Me.uipLogisticsTree.Name = "uipLogisticsTree"
        Me.HelpProvider1.SetShowHelp(Me.uipLogisticsTree, CType(resources.GetObject("uipLogisticsTree.ShowHelp"), Boolean))
        '
        'uipContactsTreeContainer
        '
        resources.ApplyResources(Me.uipContactsTreeContainer, "uipContactsTreeContainer")
        Me.uipContactsTreeContainer.Controls.Add(Me.treeLogistics)
        Me.HelpProvider1.SetHelpKeyword(Me.uipContactsTreeContainer, resources.GetString("uipContactsTreeContainer.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.uipContactsTreeContainer, CType(resources.GetObject("uipContactsTreeContainer.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.uipContactsTreeContainer, resources.GetString("uipContactsTreeContainer.HelpString"))
        Me.uipContactsTreeContainer.Name = "uipContactsTreeContainer"
        Me.HelpProvider1.SetShowHelp(Me.uipContactsTreeContainer, CType(resources.GetObject("uipContactsTreeContainer.ShowHelp"), Boolean))
        '
        'treeLogistics
        '
        resources.ApplyResources(Me.treeLogistics, "treeLogistics")
        Me.HelpProvider1.SetHelpKeyword(Me.treeLogistics, resources.GetString("treeLogistics.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.treeLogistics, CType(resources.GetObject("treeLogistics.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.treeLogistics, resources.GetString("treeLogistics.HelpString"))
        Me.treeLogistics.ImageList = Me.imgToolbars
        Me.treeLogistics.Name = "treeLogistics"
        Me.treeLogistics.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.treeLogistics.ScrollBarWidth = 17
        Me.HelpProvider1.SetShowHelp(Me.treeLogistics, CType(resources.GetObject("treeLogistics.ShowHelp"), Boolean))
        Me.treeLogistics.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ControlNavigation
        Me.treeLogistics.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.treeLogistics.VisualStyleManager = Me.VisualStyleManager1
        '
        'VisualStyleManager1
        '
        JanusColorScheme1.HighlightTextColor = System.Drawing.SystemColors.HighlightText
        JanusColorScheme1.Name = "Office2007"
        JanusColorScheme1.Office2007ColorScheme = Janus.Windows.Common.Office2007ColorScheme.Blue
        JanusColorScheme1.Office2007CustomColor = System.Drawing.Color.Empty
        JanusColorScheme1.UseThemes = False
        JanusColorScheme1.VisualStyle = Janus.Windows.Common.VisualStyle.Office2007
        JanusColorScheme2.HighlightTextColor = System.Drawing.SystemColors.HighlightText
        JanusColorScheme2.Name = "OfficeThemes"
        JanusColorScheme2.Office2007CustomColor = System.Drawing.Color.Empty
        Me.VisualStyleManager1.ColorSchemes.Add(JanusColorScheme1)
        Me.VisualStyleManager1.ColorSchemes.Add(JanusColorScheme2)
        Me.VisualStyleManager1.DefaultColorScheme = "Office2007"
        '
        'uipLogisticsFolderView
        '
        resources.ApplyResources(Me.uipLogisticsFolderView, "uipLogisticsFolderView")
        Me.uipLogisticsFolderView.CaptionStyle = Janus.Windows.UI.Dock.PanelCaptionStyle.Normal
        Me.HelpProvider1.SetHelpKeyword(Me.uipLogisticsFolderView, resources.GetString("uipLogisticsFolderView.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.uipLogisticsFolderView, CType(resources.GetObject("uipLogisticsFolderView.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.uipLogisticsFolderView, resources.GetString("uipLogisticsFolderView.HelpString"))
        Me.uipLogisticsFolderView.InnerContainer = Me.uipLogisticsFolderViewContainer
        Me.uipLogisticsFolderView.Name = "uipLogisticsFolderView"
        Me.HelpProvider1.SetShowHelp(Me.uipLogisticsFolderView, CType(resources.GetObject("uipLogisticsFolderView.ShowHelp"), Boolean))
        '
        'uipLogisticsFolderViewContainer
        '
        resources.ApplyResources(Me.uipLogisticsFolderViewContainer, "uipLogisticsFolderViewContainer")
        Me.uipLogisticsFolderViewContainer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HelpProvider1.SetHelpKeyword(Me.uipLogisticsFolderViewContainer, resources.GetString("uipLogisticsFolderViewContainer.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.uipLogisticsFolderViewContainer, CType(resources.GetObject("uipLogisticsFolderViewContainer.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.uipLogisticsFolderViewContainer, resources.GetString("uipLogisticsFolderViewContainer.HelpString"))
        Me.uipLogisticsFolderViewContainer.Name = "uipLogisticsFolderViewContainer"
        Me.HelpProvider1.SetShowHelp(Me.uipLogisticsFolderViewContainer, CType(resources.GetObject("uipLogisticsFolderViewContainer.ShowHelp"), Boolean))
        Me.uipLogisticsFolderViewContainer.TabStop = False
        '
        'uipInventory
        '
        resources.ApplyResources(Me.uipInventory, "uipInventory")
        Me.uipInventory.CaptionDisplayMode = Janus.Windows.UI.Dock.PanelCaptionDisplayMode.IconAndText
        Me.HelpProvider1.SetHelpKeyword(Me.uipInventory, resources.GetString("uipInventory.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.uipInventory, CType(resources.GetObject("uipInventory.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.uipInventory, resources.GetString("uipInventory.HelpString"))
        Me.uipInventory.Name = "uipInventory"
        Me.HelpProvider1.SetShowHelp(Me.uipInventory, CType(resources.GetObject("uipInventory.ShowHelp"), Boolean))
        '
        'uipInventoryTree
        '
        resources.ApplyResources(Me.uipInventoryTree, "uipInventoryTree")
        Me.uipInventoryTree.CaptionStyle = Janus.Windows.UI.Dock.PanelCaptionStyle.Normal
        Me.uipInventoryTree.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.HelpProvider1.SetHelpKeyword(Me.uipInventoryTree, resources.GetString("uipInventoryTree.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.uipInventoryTree, CType(resources.GetObject("uipInventoryTree.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.uipInventoryTree, resources.GetString("uipInventoryTree.HelpString"))
        Me.uipInventoryTree.InnerAreaStyle = Janus.Windows.UI.Dock.PanelInnerAreaStyle.Flat
        Me.uipInventoryTree.InnerContainer = Me.uipProdAndOrdersTreeContainer
        Me.uipInventoryTree.Name = "uipInventoryTree"
        Me.HelpProvider1.SetShowHelp(Me.uipInventoryTree, CType(resources.GetObject("uipInventoryTree.ShowHelp"), Boolean))
        '
        'uipProdAndOrdersTreeContainer
        '
        resources.ApplyResources(Me.uipProdAndOrdersTreeContainer, "uipProdAndOrdersTreeContainer")
        Me.uipProdAndOrdersTreeContainer.Controls.Add(Me.treeInventory)
        Me.HelpProvider1.SetHelpKeyword(Me.uipProdAndOrdersTreeContainer, resources.GetString("uipProdAndOrdersTreeContainer.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.uipProdAndOrdersTreeContainer, CType(resources.GetObject("uipProdAndOrdersTreeContainer.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.uipProdAndOrdersTreeContainer, resources.GetString("uipProdAndOrdersTreeContainer.HelpString"))
        Me.uipProdAndOrdersTreeContainer.Name = "uipProdAndOrdersTreeContainer"
        Me.HelpProvider1.SetShowHelp(Me.uipProdAndOrdersTreeContainer, CType(resources.GetObject("uipProdAndOrdersTreeContainer.ShowHelp"), Boolean))
        Me.uipProdAndOrdersTreeContainer.TabStop = False
        '
        'treeInventory
        '
        resources.ApplyResources(Me.treeInventory, "treeInventory")
        Me.HelpProvider1.SetHelpKeyword(Me.treeInventory, resources.GetString("treeInventory.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.treeInventory, CType(resources.GetObject("treeInventory.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.treeInventory, resources.GetString("treeInventory.HelpString"))
        Me.treeInventory.ImageList = Me.imgToolbars
        Me.treeInventory.Name = "treeInventory"
        Me.treeInventory.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.treeInventory.ScrollBarWidth = 17
        Me.HelpProvider1.SetShowHelp(Me.treeInventory, CType(resources.GetObject("treeInventory.ShowHelp"), Boolean))
        Me.treeInventory.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ControlNavigation
        Me.treeInventory.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.treeInventory.VisualStyleManager = Me.VisualStyleManager1
        '
        'uipInventoryFolderView
        '
        resources.ApplyResources(Me.uipInventoryFolderView, "uipInventoryFolderView")
        Me.uipInventoryFolderView.CaptionStyle = Janus.Windows.UI.Dock.PanelCaptionStyle.Normal
        Me.HelpProvider1.SetHelpKeyword(Me.uipInventoryFolderView, resources.GetString("uipInventoryFolderView.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.uipInventoryFolderView, CType(resources.GetObject("uipInventoryFolderView.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.uipInventoryFolderView, resources.GetString("uipInventoryFolderView.HelpString"))
        Me.uipInventoryFolderView.InnerAreaStyle = Janus.Windows.UI.Dock.PanelInnerAreaStyle.Flat
        Me.uipInventoryFolderView.InnerContainer = Me.uipInventoryViewsContainer
        Me.uipInventoryFolderView.Name = "uipInventoryFolderView"
        Me.HelpProvider1.SetShowHelp(Me.uipInventoryFolderView, CType(resources.GetObject("uipInventoryFolderView.ShowHelp"), Boolean))
        '
        'uipInventoryViewsContainer
        '
        resources.ApplyResources(Me.uipInventoryViewsContainer, "uipInventoryViewsContainer")
        Me.uipInventoryViewsContainer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HelpProvider1.SetHelpKeyword(Me.uipInventoryViewsContainer, resources.GetString("uipInventoryViewsContainer.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.uipInventoryViewsContainer, CType(resources.GetObject("uipInventoryViewsContainer.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.uipInventoryViewsContainer, resources.GetString("uipInventoryViewsContainer.HelpString"))
        Me.uipInventoryViewsContainer.Name = "uipInventoryViewsContainer"
        Me.HelpProvider1.SetShowHelp(Me.uipInventoryViewsContainer, CType(resources.GetObject("uipInventoryViewsContainer.ShowHelp"), Boolean))
        Me.uipInventoryViewsContainer.TabStop = False
        '
        'uipCatalogs
        '
        resources.ApplyResources(Me.uipCatalogs, "uipCatalogs")
        Me.uipCatalogs.CaptionDisplayMode = Janus.Windows.UI.Dock.PanelCaptionDisplayMode.IconAndText
        Me.HelpProvider1.SetHelpKeyword(Me.uipCatalogs, resources.GetString("uipCatalogs.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.uipCatalogs, CType(resources.GetObject("uipCatalogs.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.uipCatalogs, resources.GetString("uipCatalogs.HelpString"))
        Me.uipCatalogs.Name = "uipCatalogs"
        Me.HelpProvider1.SetShowHelp(Me.uipCatalogs, CType(resources.GetObject("uipCatalogs.ShowHelp"), Boolean))
        '
        'uipCatalogsTree
        '
        resources.ApplyResources(Me.uipCatalogsTree, "uipCatalogsTree")
        Me.uipCatalogsTree.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.HelpProvider1.SetHelpKeyword(Me.uipCatalogsTree, resources.GetString("uipCatalogsTree.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.uipCatalogsTree, CType(resources.GetObject("uipCatalogsTree.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.uipCatalogsTree, resources.GetString("uipCatalogsTree.HelpString"))
        Me.uipCatalogsTree.InnerContainer = Me.uipCatalogsTreeContainer
        Me.uipCatalogsTree.Name = "uipCatalogsTree"
        Me.HelpProvider1.SetShowHelp(Me.uipCatalogsTree, CType(resources.GetObject("uipCatalogsTree.ShowHelp"), Boolean))
        '
        'uipCatalogsTreeContainer
        '
        resources.ApplyResources(Me.uipCatalogsTreeContainer, "uipCatalogsTreeContainer")
        Me.uipCatalogsTreeContainer.Controls.Add(Me.treeCatalogs)
        Me.HelpProvider1.SetHelpKeyword(Me.uipCatalogsTreeContainer, resources.GetString("uipCatalogsTreeContainer.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.uipCatalogsTreeContainer, CType(resources.GetObject("uipCatalogsTreeContainer.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.uipCatalogsTreeContainer, resources.GetString("uipCatalogsTreeContainer.HelpString"))
        Me.uipCatalogsTreeContainer.Name = "uipCatalogsTreeContainer"
        Me.HelpProvider1.SetShowHelp(Me.uipCatalogsTreeContainer, CType(resources.GetObject("uipCatalogsTreeContainer.ShowHelp"), Boolean))
        '
        'treeCatalogs
        '
        resources.ApplyResources(Me.treeCatalogs, "treeCatalogs")
        Me.HelpProvider1.SetHelpKeyword(Me.treeCatalogs, resources.GetString("treeCatalogs.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.treeCatalogs, CType(resources.GetObject("treeCatalogs.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.treeCatalogs, resources.GetString("treeCatalogs.HelpString"))
        Me.treeCatalogs.ImageList = Me.imgToolbars
        Me.treeCatalogs.Name = "treeCatalogs"
        Me.treeCatalogs.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.treeCatalogs.ScrollBarWidth = 17
        Me.HelpProvider1.SetShowHelp(Me.treeCatalogs, CType(resources.GetObject("treeCatalogs.ShowHelp"), Boolean))
        Me.treeCatalogs.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ControlNavigation
        Me.treeCatalogs.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.treeCatalogs.VisualStyleManager = Me.VisualStyleManager1
        '
        'uipCatalogsFolderView
        '
        resources.ApplyResources(Me.uipCatalogsFolderView, "uipCatalogsFolderView")
        Me.uipCatalogsFolderView.CaptionStyle = Janus.Windows.UI.Dock.PanelCaptionStyle.Normal
        Me.HelpProvider1.SetHelpKeyword(Me.uipCatalogsFolderView, resources.GetString("uipCatalogsFolderView.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.uipCatalogsFolderView, CType(resources.GetObject("uipCatalogsFolderView.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.uipCatalogsFolderView, resources.GetString("uipCatalogsFolderView.HelpString"))
        Me.uipCatalogsFolderView.InnerContainer = Me.uipCatalogsFolderViewContainer
        Me.uipCatalogsFolderView.Name = "uipCatalogsFolderView"
        Me.HelpProvider1.SetShowHelp(Me.uipCatalogsFolderView, CType(resources.GetObject("uipCatalogsFolderView.ShowHelp"), Boolean))
        '
        'uipCatalogsFolderViewContainer
        '
        resources.ApplyResources(Me.uipCatalogsFolderViewContainer, "uipCatalogsFolderViewContainer")
        Me.HelpProvider1.SetHelpKeyword(Me.uipCatalogsFolderViewContainer, resources.GetString("uipCatalogsFolderViewContainer.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.uipCatalogsFolderViewContainer, CType(resources.GetObject("uipCatalogsFolderViewContainer.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.uipCatalogsFolderViewContainer, resources.GetString("uipCatalogsFolderViewContainer.HelpString"))
        Me.uipCatalogsFolderViewContainer.Name = "uipCatalogsFolderViewContainer"
        Me.HelpProvider1.SetShowHelp(Me.uipCatalogsFolderViewContainer, CType(resources.GetObject("uipCatalogsFolderViewContainer.ShowHelp"), Boolean))
        '
        'uipConfiguration
        '
        resources.ApplyResources(Me.uipConfiguration, "uipConfiguration")
        Me.uipConfiguration.CaptionDisplayMode = Janus.Windows.UI.Dock.PanelCaptionDisplayMode.IconAndText
        Me.HelpProvider1.SetHelpKeyword(Me.uipConfiguration, resources.GetString("uipConfiguration.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.uipConfiguration, CType(resources.GetObject("uipConfiguration.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.uipConfiguration, resources.GetString("uipConfiguration.HelpString"))
        Me.uipConfiguration.Name = "uipConfiguration"
        Me.HelpProvider1.SetShowHelp(Me.uipConfiguration, CType(resources.GetObject("uipConfiguration.ShowHelp"), Boolean))
        '
        'uipConfigurationTree
        '
        resources.ApplyResources(Me.uipConfigurationTree, "uipConfigurationTree")
        Me.uipConfigurationTree.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.HelpProvider1.SetHelpKeyword(Me.uipConfigurationTree, resources.GetString("uipConfigurationTree.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.uipConfigurationTree, CType(resources.GetObject("uipConfigurationTree.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.uipConfigurationTree, resources.GetString("uipConfigurationTree.HelpString"))
        Me.uipConfigurationTree.InnerContainer = Me.uipConfigurationTreeContainer
        Me.uipConfigurationTree.Name = "uipConfigurationTree"
        Me.HelpProvider1.SetShowHelp(Me.uipConfigurationTree, CType(resources.GetObject("uipConfigurationTree.ShowHelp"), Boolean))
        '
        'uipConfigurationTreeContainer
        '
        resources.ApplyResources(Me.uipConfigurationTreeContainer, "uipConfigurationTreeContainer")
        Me.uipConfigurationTreeContainer.Controls.Add(Me.treeConfiguration)
        Me.HelpProvider1.SetHelpKeyword(Me.uipConfigurationTreeContainer, resources.GetString("uipConfigurationTreeContainer.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.uipConfigurationTreeContainer, CType(resources.GetObject("uipConfigurationTreeContainer.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.uipConfigurationTreeContainer, resources.GetString("uipConfigurationTreeContainer.HelpString"))
        Me.uipConfigurationTreeContainer.Name = "uipConfigurationTreeContainer"
        Me.HelpProvider1.SetShowHelp(Me.uipConfigurationTreeContainer, CType(resources.GetObject("uipConfigurationTreeContainer.ShowHelp"), Boolean))
        '
        'treeConfiguration
        '
        resources.ApplyResources(Me.treeConfiguration, "treeConfiguration")
        Me.HelpProvider1.SetHelpKeyword(Me.treeConfiguration, resources.GetString("treeConfiguration.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.treeConfiguration, CType(resources.GetObject("treeConfiguration.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.treeConfiguration, resources.GetString("treeConfiguration.HelpString"))
        Me.treeConfiguration.ImageList = Me.imgToolbars
        Me.treeConfiguration.Name = "treeConfiguration"
        Me.treeConfiguration.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.treeConfiguration.ScrollBarWidth = 17
        Me.HelpProvider1.SetShowHelp(Me.treeConfiguration, CType(resources.GetObject("treeConfiguration.ShowHelp"), Boolean))
        Me.treeConfiguration.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ControlNavigation
        Me.treeConfiguration.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.treeConfiguration.VisualStyleManager = Me.VisualStyleManager1
        '
        'uipConfigurationFolderView
        '
        resources.ApplyResources(Me.uipConfigurationFolderView, "uipConfigurationFolderView")
        Me.uipConfigurationFolderView.CaptionStyle = Janus.Windows.UI.Dock.PanelCaptionStyle.Normal
        Me.HelpProvider1.SetHelpKeyword(Me.uipConfigurationFolderView, resources.GetString("uipConfigurationFolderView.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.uipConfigurationFolderView, CType(resources.GetObject("uipConfigurationFolderView.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.uipConfigurationFolderView, resources.GetString("uipConfigurationFolderView.HelpString"))
        Me.uipConfigurationFolderView.InnerContainer = Me.uipConfigurationFolderViewContainer
        Me.uipConfigurationFolderView.Name = "uipConfigurationFolderView"
        Me.HelpProvider1.SetShowHelp(Me.uipConfigurationFolderView, CType(resources.GetObject("uipConfigurationFolderView.ShowHelp"), Boolean))
        '
        'uipConfigurationFolderViewContainer
        '
        resources.ApplyResources(Me.uipConfigurationFolderViewContainer, "uipConfigurationFolderViewContainer")
        Me.HelpProvider1.SetHelpKeyword(Me.uipConfigurationFolderViewContainer, resources.GetString("uipConfigurationFolderViewContainer.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.uipConfigurationFolderViewContainer, CType(resources.GetObject("uipConfigurationFolderViewContainer.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.uipConfigurationFolderViewContainer, resources.GetString("uipConfigurationFolderViewContainer.HelpString"))
        Me.uipConfigurationFolderViewContainer.Name = "uipConfigurationFolderViewContainer"
        Me.HelpProvider1.SetShowHelp(Me.uipConfigurationFolderViewContainer, CType(resources.GetObject("uipConfigurationFolderViewContainer.ShowHelp"), Boolean))
        '
        'uipContentGroup
        '
        resources.ApplyResources(Me.uipContentGroup, "uipContentGroup")
        Me.uipContentGroup.CaptionDisplayMode = Janus.Windows.UI.Dock.PanelCaptionDisplayMode.TextOnly
        Me.uipContentGroup.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.HelpProvider1.SetHelpKeyword(Me.uipContentGroup, resources.GetString("uipContentGroup.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.uipContentGroup, CType(resources.GetObject("uipContentGroup.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.uipContentGroup, resources.GetString("uipContentGroup.HelpString"))
        Me.uipContentGroup.ImageAlignment = Janus.Windows.UI.Dock.PanelImageAlignment.MiddleRight
        Me.uipContentGroup.InfoTextAlignment = Janus.Windows.UI.Dock.PanelTextAlignment.FarAway
        Me.uipContentGroup.Name = "uipContentGroup"
        Me.HelpProvider1.SetShowHelp(Me.uipContentGroup, CType(resources.GetObject("uipContentGroup.ShowHelp"), Boolean))
        '
        'uipContent
        '
        resources.ApplyResources(Me.uipContent, "uipContent")
        Me.uipContent.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.HelpProvider1.SetHelpKeyword(Me.uipContent, resources.GetString("uipContent.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.uipContent, CType(resources.GetObject("uipContent.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.uipContent, resources.GetString("uipContent.HelpString"))
        Me.uipContent.InnerContainer = Me.uipContentContainer
        Me.uipContent.Name = "uipContent"
        Me.HelpProvider1.SetShowHelp(Me.uipContent, CType(resources.GetObject("uipContent.ShowHelp"), Boolean))
        '
        'uipContentContainer
        '
        resources.ApplyResources(Me.uipContentContainer, "uipContentContainer")
        Me.HelpProvider1.SetHelpKeyword(Me.uipContentContainer, resources.GetString("uipContentContainer.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.uipContentContainer, CType(resources.GetObject("uipContentContainer.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.uipContentContainer, resources.GetString("uipContentContainer.HelpString"))
        Me.uipContentContainer.Name = "uipContentContainer"
        Me.HelpProvider1.SetShowHelp(Me.uipContentContainer, CType(resources.GetObject("uipContentContainer.ShowHelp"), Boolean))
        Me.uipContentContainer.TabStop = False
        '
        'uipContentPreview
        '
        resources.ApplyResources(Me.uipContentPreview, "uipContentPreview")
        Me.uipContentPreview.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.HelpProvider1.SetHelpKeyword(Me.uipContentPreview, resources.GetString("uipContentPreview.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.uipContentPreview, CType(resources.GetObject("uipContentPreview.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.uipContentPreview, resources.GetString("uipContentPreview.HelpString"))
        Me.uipContentPreview.InnerAreaStyle = Janus.Windows.UI.Dock.PanelInnerAreaStyle.GradientVertical
        Me.uipContentPreview.InnerContainer = Me.uipContentPreviewContainer
        Me.uipContentPreview.Name = "uipContentPreview"
        Me.HelpProvider1.SetShowHelp(Me.uipContentPreview, CType(resources.GetObject("uipContentPreview.ShowHelp"), Boolean))
        '
        'uipContentPreviewContainer
        '
        resources.ApplyResources(Me.uipContentPreviewContainer, "uipContentPreviewContainer")
        Me.uipContentPreviewContainer.Controls.Add(Me.previewPager)
        Me.HelpProvider1.SetHelpKeyword(Me.uipContentPreviewContainer, resources.GetString("uipContentPreviewContainer.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.uipContentPreviewContainer, CType(resources.GetObject("uipContentPreviewContainer.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.uipContentPreviewContainer, resources.GetString("uipContentPreviewContainer.HelpString"))
        Me.uipContentPreviewContainer.Name = "uipContentPreviewContainer"
        Me.HelpProvider1.SetShowHelp(Me.uipContentPreviewContainer, CType(resources.GetObject("uipContentPreviewContainer.ShowHelp"), Boolean))
        Me.uipContentPreviewContainer.TabStop = False
        '
        'previewPager
        '
        resources.ApplyResources(Me.previewPager, "previewPager")
        Me.HelpProvider1.SetHelpKeyword(Me.previewPager, resources.GetString("previewPager.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.previewPager, CType(resources.GetObject("previewPager.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.previewPager, resources.GetString("previewPager.HelpString"))
        Me.previewPager.MinSize = New System.Drawing.Size(50, 50)
        Me.previewPager.Name = "previewPager"
        Me.previewPager.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Blue
        Me.previewPager.ScrollMode = Janus.Windows.UI.Dock.ScrollMode.Vertical
        Me.HelpProvider1.SetShowHelp(Me.previewPager, CType(resources.GetObject("previewPager.ShowHelp"), Boolean))
        Me.previewPager.VisualStyleManager = Me.VisualStyleManager1
        '
        'uipVisibleCalendars
        '
        resources.ApplyResources(Me.uipVisibleCalendars, "uipVisibleCalendars")
        Me.uipVisibleCalendars.CaptionStyle = Janus.Windows.UI.Dock.PanelCaptionStyle.Normal
        Me.HelpProvider1.SetHelpKeyword(Me.uipVisibleCalendars, resources.GetString("uipVisibleCalendars.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.uipVisibleCalendars, CType(resources.GetObject("uipVisibleCalendars.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.uipVisibleCalendars, resources.GetString("uipVisibleCalendars.HelpString"))
        Me.uipVisibleCalendars.InnerContainer = Me.uipVisibleCalendarsContainer
        Me.uipVisibleCalendars.Name = "uipVisibleCalendars"
        Me.HelpProvider1.SetShowHelp(Me.uipVisibleCalendars, CType(resources.GetObject("uipVisibleCalendars.ShowHelp"), Boolean))
        '
        'uipVisibleCalendarsContainer
        '
        resources.ApplyResources(Me.uipVisibleCalendarsContainer, "uipVisibleCalendarsContainer")
        Me.HelpProvider1.SetHelpKeyword(Me.uipVisibleCalendarsContainer, resources.GetString("uipVisibleCalendarsContainer.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.uipVisibleCalendarsContainer, CType(resources.GetObject("uipVisibleCalendarsContainer.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.uipVisibleCalendarsContainer, resources.GetString("uipVisibleCalendarsContainer.HelpString"))
        Me.uipVisibleCalendarsContainer.Name = "uipVisibleCalendarsContainer"
        Me.HelpProvider1.SetShowHelp(Me.uipVisibleCalendarsContainer, CType(resources.GetObject("uipVisibleCalendarsContainer.ShowHelp"), Boolean))
        '
        'uisbMainForm
        '
        resources.ApplyResources(Me.uisbMainForm, "uisbMainForm")
        Me.HelpProvider1.SetHelpKeyword(Me.uisbMainForm, resources.GetString("uisbMainForm.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.uisbMainForm, CType(resources.GetObject("uisbMainForm.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.uisbMainForm, resources.GetString("uisbMainForm.HelpString"))
        Me.uisbMainForm.ImageList = Me.imgStatusBar
        Me.uisbMainForm.LeftPanelCommands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.sbInfoText})
        Me.uisbMainForm.Name = "uisbMainForm"
        Me.uisbMainForm.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black
        Me.uisbMainForm.Office2007CustomColor = System.Drawing.Color.Empty
        Me.uisbMainForm.RightPanelCommands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.stbEstatusCatalogos, Me.sbVersion, Me.sbConnected, Me.sbPosType, Me.sbDate})
        Me.HelpProvider1.SetShowHelp(Me.uisbMainForm, CType(resources.GetObject("uisbMainForm.ShowHelp"), Boolean))
        Me.uisbMainForm.ShowToolTips = False
        Me.uisbMainForm.SuperTipComponent.AutoPopDelay = 2000
        Me.uisbMainForm.SuperTipComponent.ImageList = Me.imgToolbars
        Me.uisbMainForm.UseCompatibleTextRendering = False
        '
        'imgStatusBar
        '
        Me.imgStatusBar.ImageStream = CType(resources.GetObject("imgStatusBar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgStatusBar.TransparentColor = System.Drawing.Color.Transparent
        Me.imgStatusBar.Images.SetKeyName(0, "Alert 35.ico")
        Me.imgStatusBar.Images.SetKeyName(1, "Alert 40.ico")
        '
        'sbInfoText
        '
        resources.ApplyResources(Me.sbInfoText, "sbInfoText")
        Me.sbInfoText.Key = "labelCommand1"
        Me.sbInfoText.Name = "labelCommand1"
        Me.sbInfoText.SuperTipSettings.FooterText = resources.GetString("sbInfoText.SuperTipSettings.FooterText")
        Me.sbInfoText.SuperTipSettings.HeaderText = resources.GetString("sbInfoText.SuperTipSettings.HeaderText")
        Me.sbInfoText.SuperTipSettings.ImageListProvider = Me.sbInfoText
        Me.sbInfoText.SuperTipSettings.Text = resources.GetString("sbInfoText.SuperTipSettings.Text")
        '
        'stbEstatusCatalogos
        '
        Me.stbEstatusCatalogos.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        resources.ApplyResources(Me.stbEstatusCatalogos, "stbEstatusCatalogos")
        Me.stbEstatusCatalogos.Key = "stbEstatus"
        Me.stbEstatusCatalogos.Name = "stbEstatusCatalogos"
        Me.stbEstatusCatalogos.SizeStyle = Janus.Windows.Ribbon.CommandSizeStyle.ImageAndText
        Me.stbEstatusCatalogos.SuperTipSettings.FooterText = resources.GetString("stbEstatusCatalogos.SuperTipSettings.FooterText")
        Me.stbEstatusCatalogos.SuperTipSettings.HeaderText = resources.GetString("stbEstatusCatalogos.SuperTipSettings.HeaderText")
        Me.stbEstatusCatalogos.SuperTipSettings.ImageListProvider = Me.stbEstatusCatalogos
        Me.stbEstatusCatalogos.SuperTipSettings.Text = resources.GetString("stbEstatusCatalogos.SuperTipSettings.Text")
        '
        'sbVersion
        '
        resources.ApplyResources(Me.sbVersion, "sbVersion")
        Me.sbVersion.Key = "sbVersion"
        Me.sbVersion.Name = "sbVersion"
        Me.sbVersion.SuperTipSettings.FooterText = resources.GetString("sbVersion.SuperTipSettings.FooterText")
        Me.sbVersion.SuperTipSettings.HeaderText = resources.GetString("sbVersion.SuperTipSettings.HeaderText")
        Me.sbVersion.SuperTipSettings.ImageListProvider = Me.sbVersion
        Me.sbVersion.SuperTipSettings.Text = resources.GetString("sbVersion.SuperTipSettings.Text")
        '
        'sbConnected
        '
        resources.ApplyResources(Me.sbConnected, "sbConnected")
        Me.sbConnected.Key = "sbConnected"
        Me.sbConnected.Name = "sbConnected"
        Me.sbConnected.SuperTipSettings.FooterText = resources.GetString("sbConnected.SuperTipSettings.FooterText")
        Me.sbConnected.SuperTipSettings.HeaderText = resources.GetString("sbConnected.SuperTipSettings.HeaderText")
        Me.sbConnected.SuperTipSettings.ImageListProvider = Me.sbConnected
        Me.sbConnected.SuperTipSettings.Text = resources.GetString("sbConnected.SuperTipSettings.Text")
        '
        'sbPosType
        '
        resources.ApplyResources(Me.sbPosType, "sbPosType")
        Me.sbPosType.Key = "LabelCommand1"
        Me.sbPosType.Name = "sbPosType"
        Me.sbPosType.SuperTipSettings.FooterText = resources.GetString("sbPosType.SuperTipSettings.FooterText")
        Me.sbPosType.SuperTipSettings.HeaderText = resources.GetString("sbPosType.SuperTipSettings.HeaderText")
        Me.sbPosType.SuperTipSettings.ImageListProvider = Me.sbPosType
        Me.sbPosType.SuperTipSettings.Text = resources.GetString("sbPosType.SuperTipSettings.Text")
        '
        'sbDate
        '
        resources.ApplyResources(Me.sbDate, "sbDate")
        Me.sbDate.Key = "sbDate"
        Me.sbDate.Name = "labelCommand1"
        Me.sbDate.SuperTipSettings.FooterText = resources.GetString("sbDate.SuperTipSettings.FooterText")
        Me.sbDate.SuperTipSettings.HeaderText = resources.GetString("sbDate.SuperTipSettings.HeaderText")
        Me.sbDate.SuperTipSettings.ImageListProvider = Me.sbDate
        Me.sbDate.SuperTipSettings.Text = resources.GetString("sbDate.SuperTipSettings.Text")
        '
        'ribbon1
        '
        resources.ApplyResources(Me.ribbon1, "ribbon1")
        Me.ribbon1.ControlBoxMenu.BottomCommands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.cbExit})
        Me.ribbon1.ControlBoxMenu.LeftCommands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.rcbNew, Me.rcbPrintPreview, Me.rcbPrint, Me.SeparatorCommand2, Me.cmdSync, Me.cmdCatalogs, Me.cmdOptions, Me.SeparatorCommand1, Me.cmdHelpDesk, Me.rcbPassword, Me.rcbClose})
        Me.ribbon1.ControlBoxMenu.SuperTipSettings.FooterText = resources.GetString("ribbon1.ControlBoxMenu.SuperTipSettings.FooterText")
        Me.ribbon1.ControlBoxMenu.SuperTipSettings.HeaderText = resources.GetString("ribbon1.ControlBoxMenu.SuperTipSettings.HeaderText")
        Me.ribbon1.ControlBoxMenu.SuperTipSettings.ImageListProvider = Me.ribbon1.ControlBoxMenu
        Me.ribbon1.ControlBoxMenu.SuperTipSettings.Text = resources.GetString("ribbon1.ControlBoxMenu.SuperTipSettings.Text")
        Me.HelpProvider1.SetHelpKeyword(Me.ribbon1, resources.GetString("ribbon1.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.ribbon1, CType(resources.GetObject("ribbon1.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me.ribbon1, resources.GetString("ribbon1.HelpString"))
        Me.ribbon1.ImageList = Me.imgToolbars
        Me.ribbon1.LargeImageList = Me.ribbonLargeImages
        Me.ribbon1.Name = "ribbon1"
        Me.ribbon1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black
        Me.ribbon1.QuickAccessCommands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.rcmdPrint, Me.rcmdPrintPreview, Me.cmdAbout})
        Me.HelpProvider1.SetShowHelp(Me.ribbon1, CType(resources.GetObject("ribbon1.ShowHelp"), Boolean))
        Me.ribbon1.SuperTipComponent.AutoPopDelay = 2000
        Me.ribbon1.SuperTipComponent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.ribbon1.SuperTipComponent.ImageList = Me.imgToolbars
        Me.ribbon1.Tabs.AddRange(New Janus.Windows.Ribbon.RibbonTab() {Me.rtabHome, Me.rtabVisualStyle, Me.rtabHelp})
        '
        'cbExit
        '
        resources.ApplyResources(Me.cbExit, "cbExit")
        Me.cbExit.Key = "cbExit"
        Me.cbExit.Name = "cbExit"
        Me.cbExit.SuperTipSettings.FooterText = resources.GetString("cbExit.SuperTipSettings.FooterText")
        Me.cbExit.SuperTipSettings.HeaderText = resources.GetString("cbExit.SuperTipSettings.HeaderText")
        Me.cbExit.SuperTipSettings.ImageListProvider = Me.cbExit
        Me.cbExit.SuperTipSettings.Text = resources.GetString("cbExit.SuperTipSettings.Text")
        '
        'rcbNew
        '
        resources.ApplyResources(Me.rcbNew, "rcbNew")
        Me.rcbNew.Key = "rcbNew"
        Me.rcbNew.Name = "rcbNew"
        Me.rcbNew.SuperTipSettings.FooterText = resources.GetString("rcbNew.SuperTipSettings.FooterText")
        Me.rcbNew.SuperTipSettings.HeaderText = resources.GetString("rcbNew.SuperTipSettings.HeaderText")
        Me.rcbNew.SuperTipSettings.ImageListProvider = Me.rcbNew
        Me.rcbNew.SuperTipSettings.Text = resources.GetString("rcbNew.SuperTipSettings.Text")
        '
        'rcbPrintPreview
        '
        resources.ApplyResources(Me.rcbPrintPreview, "rcbPrintPreview")
        Me.rcbPrintPreview.Key = "rcbPrintPreview"
        Me.rcbPrintPreview.Name = "rcbPrintPreview"
        Me.rcbPrintPreview.SuperTipSettings.FooterText = resources.GetString("rcbPrintPreview.SuperTipSettings.FooterText")
        Me.rcbPrintPreview.SuperTipSettings.HeaderText = resources.GetString("rcbPrintPreview.SuperTipSettings.HeaderText")
        Me.rcbPrintPreview.SuperTipSettings.ImageListProvider = Me.rcbPrintPreview
        Me.rcbPrintPreview.SuperTipSettings.Text = resources.GetString("rcbPrintPreview.SuperTipSettings.Text")
        '
        'rcbPrint
        '
        resources.ApplyResources(Me.rcbPrint, "rcbPrint")
        Me.rcbPrint.Key = "rcbPrint"
        Me.rcbPrint.Name = "rcbPrint"
        Me.rcbPrint.SuperTipSettings.FooterText = resources.GetString("rcbPrint.SuperTipSettings.FooterText")
        Me.rcbPrint.SuperTipSettings.HeaderText = resources.GetString("rcbPrint.SuperTipSettings.HeaderText")
        Me.rcbPrint.SuperTipSettings.ImageListProvider = Me.rcbPrint
        Me.rcbPrint.SuperTipSettings.Text = resources.GetString("rcbPrint.SuperTipSettings.Text")
        '
        'SeparatorCommand2
        '
        Me.SeparatorCommand2.Key = "SeparatorCommand2"
        resources.ApplyResources(Me.SeparatorCommand2, "SeparatorCommand2")
        Me.SeparatorCommand2.Name = "SeparatorCommand2"
        '
        'cmdSync
        '
        resources.ApplyResources(Me.cmdSync, "cmdSync")
        Me.cmdSync.Key = "cmdSync"
        Me.cmdSync.Name = "cmdSync"
        Me.cmdSync.SuperTipSettings.FooterText = resources.GetString("cmdSync.SuperTipSettings.FooterText")
        Me.cmdSync.SuperTipSettings.HeaderText = resources.GetString("cmdSync.SuperTipSettings.HeaderText")
        Me.cmdSync.SuperTipSettings.ImageListProvider = Me.cmdSync
        Me.cmdSync.SuperTipSettings.Text = resources.GetString("cmdSync.SuperTipSettings.Text")
        Me.cmdSync.Visible = False
        '
        'cmdCatalogs
        '
        resources.ApplyResources(Me.cmdCatalogs, "cmdCatalogs")
        Me.cmdCatalogs.Key = "cmdCatalogs"
        Me.cmdCatalogs.Name = "cmdCatalogs"
        Me.cmdCatalogs.SuperTipSettings.FooterText = resources.GetString("cmdCatalogs.SuperTipSettings.FooterText")
        Me.cmdCatalogs.SuperTipSettings.HeaderText = resources.GetString("cmdCatalogs.SuperTipSettings.HeaderText")
        Me.cmdCatalogs.SuperTipSettings.ImageListProvider = Me.cmdCatalogs
        Me.cmdCatalogs.SuperTipSettings.Text = resources.GetString("cmdCatalogs.SuperTipSettings.Text")
        Me.cmdCatalogs.Visible = False
        '
        'cmdOptions
        '
        resources.ApplyResources(Me.cmdOptions, "cmdOptions")
        Me.cmdOptions.Key = "cmdOptions"
        Me.cmdOptions.Name = "cmdOptions"
        Me.cmdOptions.SuperTipSettings.FooterText = resources.GetString("cmdOptions.SuperTipSettings.FooterText")
        Me.cmdOptions.SuperTipSettings.HeaderText = resources.GetString("cmdOptions.SuperTipSettings.HeaderText")
        Me.cmdOptions.SuperTipSettings.ImageListProvider = Me.cmdOptions
        Me.cmdOptions.SuperTipSettings.Text = resources.GetString("cmdOptions.SuperTipSettings.Text")
        '
        'SeparatorCommand1
        '
        Me.SeparatorCommand1.Key = "SeparatorCommand1"
        resources.ApplyResources(Me.SeparatorCommand1, "SeparatorCommand1")
        Me.SeparatorCommand1.Name = "SeparatorCommand1"
        '
        'cmdHelpDesk
        '
        resources.ApplyResources(Me.cmdHelpDesk, "cmdHelpDesk")
        Me.cmdHelpDesk.Key = "cmdHelpDesk"
        Me.cmdHelpDesk.Name = "cmdHelpDesk"
        Me.cmdHelpDesk.SuperTipSettings.FooterText = resources.GetString("cmdHelpDesk.SuperTipSettings.FooterText")
        Me.cmdHelpDesk.SuperTipSettings.HeaderText = resources.GetString("cmdHelpDesk.SuperTipSettings.HeaderText")
        Me.cmdHelpDesk.SuperTipSettings.ImageListProvider = Me.cmdHelpDesk
        Me.cmdHelpDesk.SuperTipSettings.Text = resources.GetString("cmdHelpDesk.SuperTipSettings.Text")
        '
        'rcbPassword
        '
        resources.ApplyResources(Me.rcbPassword, "rcbPassword")
        Me.rcbPassword.Key = "rcbPassword"
        Me.rcbPassword.Name = "rcbPassword"
        Me.rcbPassword.SuperTipSettings.FooterText = resources.GetString("rcbPassword.SuperTipSettings.FooterText")
        Me.rcbPassword.SuperTipSettings.HeaderText = resources.GetString("rcbPassword.SuperTipSettings.HeaderText")
        Me.rcbPassword.SuperTipSettings.ImageListProvider = Me.rcbPassword
        Me.rcbPassword.SuperTipSettings.Text = resources.GetString("rcbPassword.SuperTipSettings.Text")
        '
        'rcbClose
        '
        resources.ApplyResources(Me.rcbClose, "rcbClose")
        Me.rcbClose.Key = "rcbClose"
        Me.rcbClose.Name = "rcbClose"
        Me.rcbClose.SuperTipSettings.FooterText = resources.GetString("rcbClose.SuperTipSettings.FooterText")
        Me.rcbClose.SuperTipSettings.HeaderText = resources.GetString("rcbClose.SuperTipSettings.HeaderText")
        Me.rcbClose.SuperTipSettings.ImageListProvider = Me.rcbClose
        Me.rcbClose.SuperTipSettings.Text = resources.GetString("rcbClose.SuperTipSettings.Text")
        '
        'ribbonLargeImages
        '
        Me.ribbonLargeImages.ImageStream = CType(resources.GetObject("ribbonLargeImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ribbonLargeImages.TransparentColor = System.Drawing.Color.Transparent
        Me.ribbonLargeImages.Images.SetKeyName(0, "Print")
        Me.ribbonLargeImages.Images.SetKeyName(1, "PrintPreview")
        Me.ribbonLargeImages.Images.SetKeyName(2, "Close")
        Me.ribbonLargeImages.Images.SetKeyName(3, "NoReadingPane")
        Me.ribbonLargeImages.Images.SetKeyName(4, "ReadingPaneBottom")
        Me.ribbonLargeImages.Images.SetKeyName(5, "ReadingPaneRight")
        Me.ribbonLargeImages.Images.SetKeyName(6, "EditCustomer")
        Me.ribbonLargeImages.Images.SetKeyName(7, "EditEmployee")
        Me.ribbonLargeImages.Images.SetKeyName(8, "EditOrder")
        Me.ribbonLargeImages.Images.SetKeyName(9, "EditProduct")
        Me.ribbonLargeImages.Images.SetKeyName(10, "EditSupplier")
        Me.ribbonLargeImages.Images.SetKeyName(11, "NewItem")
        Me.ribbonLargeImages.Images.SetKeyName(12, "NewCustomer")
        Me.ribbonLargeImages.Images.SetKeyName(13, "NewEmployee")
        Me.ribbonLargeImages.Images.SetKeyName(14, "NewOrder")
        Me.ribbonLargeImages.Images.SetKeyName(15, "NewSupplier")
        Me.ribbonLargeImages.Images.SetKeyName(16, "NewProduct")
        Me.ribbonLargeImages.Images.SetKeyName(17, "EditAppointment")
        Me.ribbonLargeImages.Images.SetKeyName(18, "NewAppointment")
        Me.ribbonLargeImages.Images.SetKeyName(19, "save2.ico")
        Me.ribbonLargeImages.Images.SetKeyName(20, "CP 30.ico")
        Me.ribbonLargeImages.Images.SetKeyName(21, "Other 65.ico")
        Me.ribbonLargeImages.Images.SetKeyName(22, "Net 31.ico")
        Me.ribbonLargeImages.Images.SetKeyName(23, "Alert 32.ico")
        Me.ribbonLargeImages.Images.SetKeyName(24, "Alert 38.ico")
        Me.ribbonLargeImages.Images.SetKeyName(25, "Alert 39.ico")
        Me.ribbonLargeImages.Images.SetKeyName(26, "App 38.ico")
        Me.ribbonLargeImages.Images.SetKeyName(27, "App 37.ico")
        Me.ribbonLargeImages.Images.SetKeyName(28, "Alert 01.ico")
        '
        'rcmdPrint
        '
        resources.ApplyResources(Me.rcmdPrint, "rcmdPrint")
        Me.rcmdPrint.Key = "rcmdPrint"
        Me.rcmdPrint.Name = "rcmdPrint"
        Me.rcmdPrint.SizeStyle = Janus.Windows.Ribbon.CommandSizeStyle.Small
        Me.rcmdPrint.SuperTipSettings.FooterText = resources.GetString("rcmdPrint.SuperTipSettings.FooterText")
        Me.rcmdPrint.SuperTipSettings.HeaderText = resources.GetString("rcmdPrint.SuperTipSettings.HeaderText")
        Me.rcmdPrint.SuperTipSettings.ImageListProvider = Me.rcmdPrint
        Me.rcmdPrint.SuperTipSettings.Text = resources.GetString("rcmdPrint.SuperTipSettings.Text")
        '
        'rcmdPrintPreview
        '
        resources.ApplyResources(Me.rcmdPrintPreview, "rcmdPrintPreview")
        Me.rcmdPrintPreview.Key = "rcmdPrintPreview"
        Me.rcmdPrintPreview.Name = "rcmdPrintPreview"
        Me.rcmdPrintPreview.SizeStyle = Janus.Windows.Ribbon.CommandSizeStyle.Small
        Me.rcmdPrintPreview.SuperTipSettings.FooterText = resources.GetString("rcmdPrintPreview.SuperTipSettings.FooterText")
        Me.rcmdPrintPreview.SuperTipSettings.HeaderText = resources.GetString("rcmdPrintPreview.SuperTipSettings.HeaderText")
        Me.rcmdPrintPreview.SuperTipSettings.ImageListProvider = Me.rcmdPrintPreview
        Me.rcmdPrintPreview.SuperTipSettings.Text = resources.GetString("rcmdPrintPreview.SuperTipSettings.Text")
        '
        'cmdAbout
        '
        resources.ApplyResources(Me.cmdAbout, "cmdAbout")
        Me.cmdAbout.Key = "cmdAbout"
        Me.cmdAbout.Name = "cmdAbout"
        Me.cmdAbout.SuperTipSettings.FooterText = resources.GetString("cmdAbout.SuperTipSettings.FooterText")
        Me.cmdAbout.SuperTipSettings.HeaderText = resources.GetString("cmdAbout.SuperTipSettings.HeaderText")
        Me.cmdAbout.SuperTipSettings.ImageListProvider = Me.cmdAbout
        Me.cmdAbout.SuperTipSettings.Text = resources.GetString("cmdAbout.SuperTipSettings.Text")
        '
        'rtabHome
        '
        Me.rtabHome.Groups.AddRange(New Janus.Windows.Ribbon.RibbonGroup() {Me.rbngRecords, Me.rbngPrint, Me.rbngReadingPane})
        resources.ApplyResources(Me.rtabHome, "rtabHome")
        Me.rtabHome.Key = "rtabHome"
        Me.rtabHome.KeyTip = "S"
        Me.rtabHome.Name = "rtabHome"
        '
        'rbngRecords
        '
        Me.rbngRecords.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.cmdRecordsEdit, Me.cmdSave, Me.cmdRecordsNew, Me.cmdRecordsDelete, Me.cmdRefresh})
        Me.rbngRecords.DialogButtonSuperTipSettings.FooterText = resources.GetString("rbngRecords.DialogButtonSuperTipSettings.FooterText")
        Me.rbngRecords.DialogButtonSuperTipSettings.HeaderText = resources.GetString("rbngRecords.DialogButtonSuperTipSettings.HeaderText")
        Me.rbngRecords.DialogButtonSuperTipSettings.ImageListProvider = Me.rbngRecords
        Me.rbngRecords.DialogButtonSuperTipSettings.Text = resources.GetString("rbngRecords.DialogButtonSuperTipSettings.Text")
        resources.ApplyResources(Me.rbngRecords, "rbngRecords")
        Me.rbngRecords.Key = "rbngRecords"
        Me.rbngRecords.Name = "rbngRecords"
        Me.rbngRecords.SuperTipSettings.FooterText = resources.GetString("rbngRecords.SuperTipSettings.FooterText")
        Me.rbngRecords.SuperTipSettings.HeaderText = resources.GetString("rbngRecords.SuperTipSettings.HeaderText")
        Me.rbngRecords.SuperTipSettings.ImageListProvider = Me.rbngRecords
        Me.rbngRecords.SuperTipSettings.Text = resources.GetString("rbngRecords.SuperTipSettings.Text")
        '
        'cmdRecordsEdit
        '
        resources.ApplyResources(Me.cmdRecordsEdit, "cmdRecordsEdit")
        Me.cmdRecordsEdit.Key = "cmdRecordsEdit"
        Me.cmdRecordsEdit.Name = "cmdRecordsEdit"
        Me.cmdRecordsEdit.SuperTipSettings.FooterText = resources.GetString("cmdRecordsEdit.SuperTipSettings.FooterText")
        Me.cmdRecordsEdit.SuperTipSettings.HeaderText = resources.GetString("cmdRecordsEdit.SuperTipSettings.HeaderText")
        Me.cmdRecordsEdit.SuperTipSettings.ImageListProvider = Me.cmdRecordsEdit
        Me.cmdRecordsEdit.SuperTipSettings.Text = resources.GetString("cmdRecordsEdit.SuperTipSettings.Text")
        '
        'cmdSave
        '
        resources.ApplyResources(Me.cmdSave, "cmdSave")
        Me.cmdSave.Key = "cmdSave"
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.SuperTipSettings.FooterText = resources.GetString("cmdSave.SuperTipSettings.FooterText")
        Me.cmdSave.SuperTipSettings.HeaderText = resources.GetString("cmdSave.SuperTipSettings.HeaderText")
        Me.cmdSave.SuperTipSettings.ImageListProvider = Me.cmdSave
        Me.cmdSave.SuperTipSettings.Text = resources.GetString("cmdSave.SuperTipSettings.Text")
        '
        'cmdRecordsNew
        '
        resources.ApplyResources(Me.cmdRecordsNew, "cmdRecordsNew")
        Me.cmdRecordsNew.Key = "cmdRecordsNew"
        Me.cmdRecordsNew.Name = "cmdRecordsNew"
        Me.cmdRecordsNew.SizeStyle = Janus.Windows.Ribbon.CommandSizeStyle.ImageAndText
        Me.cmdRecordsNew.SuperTipSettings.FooterText = resources.GetString("cmdRecordsNew.SuperTipSettings.FooterText")
        Me.cmdRecordsNew.SuperTipSettings.HeaderText = resources.GetString("cmdRecordsNew.SuperTipSettings.HeaderText")
        Me.cmdRecordsNew.SuperTipSettings.ImageListProvider = Me.cmdRecordsNew
        Me.cmdRecordsNew.SuperTipSettings.Text = resources.GetString("cmdRecordsNew.SuperTipSettings.Text")
        '
        'cmdRecordsDelete
        '
        resources.ApplyResources(Me.cmdRecordsDelete, "cmdRecordsDelete")
        Me.cmdRecordsDelete.Key = "cmdRecordsDelete"
        Me.cmdRecordsDelete.Name = "cmdRecordsDelete"
        Me.cmdRecordsDelete.SizeStyle = Janus.Windows.Ribbon.CommandSizeStyle.ImageAndText
        Me.cmdRecordsDelete.SuperTipSettings.FooterText = resources.GetString("cmdRecordsDelete.SuperTipSettings.FooterText")
        Me.cmdRecordsDelete.SuperTipSettings.HeaderText = resources.GetString("cmdRecordsDelete.SuperTipSettings.HeaderText")
        Me.cmdRecordsDelete.SuperTipSettings.ImageListProvider = Me.cmdRecordsDelete
        Me.cmdRecordsDelete.SuperTipSettings.Text = resources.GetString("cmdRecordsDelete.SuperTipSettings.Text")
        '
        'cmdRefresh
        '
        resources.ApplyResources(Me.cmdRefresh, "cmdRefresh")
        Me.cmdRefresh.Key = "cmdRefresh"
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.SizeStyle = Janus.Windows.Ribbon.CommandSizeStyle.ImageAndText
        Me.cmdRefresh.SuperTipSettings.FooterText = resources.GetString("cmdRefresh.SuperTipSettings.FooterText")
        Me.cmdRefresh.SuperTipSettings.HeaderText = resources.GetString("cmdRefresh.SuperTipSettings.HeaderText")
        Me.cmdRefresh.SuperTipSettings.ImageListProvider = Me.cmdRefresh
        Me.cmdRefresh.SuperTipSettings.Text = resources.GetString("cmdRefresh.SuperTipSettings.Text")
        '
        'rbngPrint
        '
        Me.rbngPrint.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.rcmdPrint, Me.rcmdPrintPreview})
        Me.rbngPrint.DialogButtonSuperTipSettings.FooterText = resources.GetString("rbngPrint.DialogButtonSuperTipSettings.FooterText")
        Me.rbngPrint.DialogButtonSuperTipSettings.HeaderText = resources.GetString("rbngPrint.DialogButtonSuperTipSettings.HeaderText")
        Me.rbngPrint.DialogButtonSuperTipSettings.ImageListProvider = Me.rbngPrint
        Me.rbngPrint.DialogButtonSuperTipSettings.Text = resources.GetString("rbngPrint.DialogButtonSuperTipSettings.Text")
        resources.ApplyResources(Me.rbngPrint, "rbngPrint")
        Me.rbngPrint.Key = "rbngPrint"
        Me.rbngPrint.Name = "rbngPrint"
        Me.rbngPrint.SuperTipSettings.FooterText = resources.GetString("rbngPrint.SuperTipSettings.FooterText")
        Me.rbngPrint.SuperTipSettings.HeaderText = resources.GetString("rbngPrint.SuperTipSettings.HeaderText")
        Me.rbngPrint.SuperTipSettings.ImageListProvider = Me.rbngPrint
        Me.rbngPrint.SuperTipSettings.Text = resources.GetString("rbngPrint.SuperTipSettings.Text")
        '
        'rbngReadingPane
        '
        Me.rbngReadingPane.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.rcmdReadingPaneOff, Me.rcmdReadingPaneBottom, Me.rcmdReadingPaneRight})
        Me.rbngReadingPane.DialogButtonSuperTipSettings.FooterText = resources.GetString("rbngReadingPane.DialogButtonSuperTipSettings.FooterText")
        Me.rbngReadingPane.DialogButtonSuperTipSettings.HeaderText = resources.GetString("rbngReadingPane.DialogButtonSuperTipSettings.HeaderText")
        Me.rbngReadingPane.DialogButtonSuperTipSettings.ImageListProvider = Me.rbngReadingPane
        Me.rbngReadingPane.DialogButtonSuperTipSettings.Text = resources.GetString("rbngReadingPane.DialogButtonSuperTipSettings.Text")
        resources.ApplyResources(Me.rbngReadingPane, "rbngReadingPane")
        Me.rbngReadingPane.Key = "rbngReadingPane"
        Me.rbngReadingPane.Name = "rbngReadingPane"
        Me.rbngReadingPane.SuperTipSettings.FooterText = resources.GetString("rbngReadingPane.SuperTipSettings.FooterText")
        Me.rbngReadingPane.SuperTipSettings.HeaderText = resources.GetString("rbngReadingPane.SuperTipSettings.HeaderText")
        Me.rbngReadingPane.SuperTipSettings.ImageListProvider = Me.rbngReadingPane
        Me.rbngReadingPane.SuperTipSettings.Text = resources.GetString("rbngReadingPane.SuperTipSettings.Text")
        '
        'rcmdReadingPaneOff
        '
        Me.rcmdReadingPaneOff.ActAsOptionButton = True
        Me.rcmdReadingPaneOff.CheckOnClick = True
        resources.ApplyResources(Me.rcmdReadingPaneOff, "rcmdReadingPaneOff")
        Me.rcmdReadingPaneOff.Key = "rcmdReadingPaneOff"
        Me.rcmdReadingPaneOff.Name = "rcmdReadingPaneOff"
        Me.rcmdReadingPaneOff.SuperTipSettings.FooterText = resources.GetString("rcmdReadingPaneOff.SuperTipSettings.FooterText")
        Me.rcmdReadingPaneOff.SuperTipSettings.HeaderText = resources.GetString("rcmdReadingPaneOff.SuperTipSettings.HeaderText")
        Me.rcmdReadingPaneOff.SuperTipSettings.ImageListProvider = Me.rcmdReadingPaneOff
        Me.rcmdReadingPaneOff.SuperTipSettings.Text = resources.GetString("rcmdReadingPaneOff.SuperTipSettings.Text")
        '
        'rcmdReadingPaneBottom
        '
        Me.rcmdReadingPaneBottom.ActAsOptionButton = True
        Me.rcmdReadingPaneBottom.Checked = True
        Me.rcmdReadingPaneBottom.CheckOnClick = True
        resources.ApplyResources(Me.rcmdReadingPaneBottom, "rcmdReadingPaneBottom")
        Me.rcmdReadingPaneBottom.Key = "rcmdReadingPaneBottom"
        Me.rcmdReadingPaneBottom.Name = "rcmdReadingPaneBottom"
        Me.rcmdReadingPaneBottom.SuperTipSettings.FooterText = resources.GetString("rcmdReadingPaneBottom.SuperTipSettings.FooterText")
        Me.rcmdReadingPaneBottom.SuperTipSettings.HeaderText = resources.GetString("rcmdReadingPaneBottom.SuperTipSettings.HeaderText")
        Me.rcmdReadingPaneBottom.SuperTipSettings.ImageListProvider = Me.rcmdReadingPaneBottom
        Me.rcmdReadingPaneBottom.SuperTipSettings.Text = resources.GetString("rcmdReadingPaneBottom.SuperTipSettings.Text")
        '
        'rcmdReadingPaneRight
        '
        Me.rcmdReadingPaneRight.ActAsOptionButton = True
        Me.rcmdReadingPaneRight.CheckOnClick = True
        resources.ApplyResources(Me.rcmdReadingPaneRight, "rcmdReadingPaneRight")
        Me.rcmdReadingPaneRight.Key = "rcmdReadingPaneRight"
        Me.rcmdReadingPaneRight.Name = "rcmdReadingPaneRight"
        Me.rcmdReadingPaneRight.SuperTipSettings.FooterText = resources.GetString("rcmdReadingPaneRight.SuperTipSettings.FooterText")
        Me.rcmdReadingPaneRight.SuperTipSettings.HeaderText = resources.GetString("rcmdReadingPaneRight.SuperTipSettings.HeaderText")
        Me.rcmdReadingPaneRight.SuperTipSettings.ImageListProvider = Me.rcmdReadingPaneRight
        Me.rcmdReadingPaneRight.SuperTipSettings.Text = resources.GetString("rcmdReadingPaneRight.SuperTipSettings.Text")
        '
        'rtabVisualStyle
        '
        Me.rtabVisualStyle.Groups.AddRange(New Janus.Windows.Ribbon.RibbonGroup() {Me.rbngOfficeColors, Me.rbngCustomColors, Me.rbnView})
        resources.ApplyResources(Me.rtabVisualStyle, "rtabVisualStyle")
        Me.rtabVisualStyle.Key = "rtabVisualStyle"
        Me.rtabVisualStyle.KeyTip = "V"
        Me.rtabVisualStyle.Name = "rtabVisualStyle"
        '
        'rbngOfficeColors
        '
        Me.rbngOfficeColors.DialogButtonSuperTipSettings.FooterText = resources.GetString("rbngOfficeColors.DialogButtonSuperTipSettings.FooterText")
        Me.rbngOfficeColors.DialogButtonSuperTipSettings.HeaderText = resources.GetString("rbngOfficeColors.DialogButtonSuperTipSettings.HeaderText")
        Me.rbngOfficeColors.DialogButtonSuperTipSettings.ImageListProvider = Me.rbngOfficeColors
        Me.rbngOfficeColors.DialogButtonSuperTipSettings.Text = resources.GetString("rbngOfficeColors.DialogButtonSuperTipSettings.Text")
        resources.ApplyResources(Me.rbngOfficeColors, "rbngOfficeColors")
        Me.rbngOfficeColors.Key = "rbngOfficeColors"
        Me.rbngOfficeColors.Name = "rbngOfficeColors"
        Me.rbngOfficeColors.SuperTipSettings.FooterText = resources.GetString("rbngOfficeColors.SuperTipSettings.FooterText")
        Me.rbngOfficeColors.SuperTipSettings.HeaderText = resources.GetString("rbngOfficeColors.SuperTipSettings.HeaderText")
        Me.rbngOfficeColors.SuperTipSettings.ImageListProvider = Me.rbngOfficeColors
        Me.rbngOfficeColors.SuperTipSettings.Text = resources.GetString("rbngOfficeColors.SuperTipSettings.Text")
        Me.rbngOfficeColors.Visible = False
        '
        'rbngCustomColors
        '
        Me.rbngCustomColors.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.rgalColors})
        Me.rbngCustomColors.DialogButtonSuperTipSettings.FooterText = resources.GetString("rbngCustomColors.DialogButtonSuperTipSettings.FooterText")
        Me.rbngCustomColors.DialogButtonSuperTipSettings.HeaderText = resources.GetString("rbngCustomColors.DialogButtonSuperTipSettings.HeaderText")
        Me.rbngCustomColors.DialogButtonSuperTipSettings.ImageListProvider = Me.rbngCustomColors
        Me.rbngCustomColors.DialogButtonSuperTipSettings.Text = resources.GetString("rbngCustomColors.DialogButtonSuperTipSettings.Text")
        resources.ApplyResources(Me.rbngCustomColors, "rbngCustomColors")
        Me.rbngCustomColors.Key = "rbngCustomColors"
        Me.rbngCustomColors.Name = "rbngCustomColors"
        Me.rbngCustomColors.SuperTipSettings.FooterText = resources.GetString("rbngCustomColors.SuperTipSettings.FooterText")
        Me.rbngCustomColors.SuperTipSettings.HeaderText = resources.GetString("rbngCustomColors.SuperTipSettings.HeaderText")
        Me.rbngCustomColors.SuperTipSettings.ImageListProvider = Me.rbngCustomColors
        Me.rbngCustomColors.SuperTipSettings.Text = resources.GetString("rbngCustomColors.SuperTipSettings.Text")
        Me.rbngCustomColors.Visible = False
        '
        'rgalColors
        '
        resources.ApplyResources(Me.rgalColors, "rgalColors")
        Me.rgalColors.ItemsBackColor = System.Drawing.Color.Empty
        Me.rgalColors.Key = "rgalColors"
        Me.rgalColors.Name = "rgalColors"
        Me.rgalColors.SuperTipSettings.FooterText = resources.GetString("rgalColors.SuperTipSettings.FooterText")
        Me.rgalColors.SuperTipSettings.HeaderText = resources.GetString("rgalColors.SuperTipSettings.HeaderText")
        Me.rgalColors.SuperTipSettings.ImageListProvider = Me.rgalColors
        Me.rgalColors.SuperTipSettings.Text = resources.GetString("rgalColors.SuperTipSettings.Text")
        '
        'rbnView
        '
        Me.rbnView.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.cmdNavigationPanel, Me.cmdStatusBar, Me.cmdHideMinimized})
        Me.rbnView.DialogButtonSuperTipSettings.FooterText = resources.GetString("rbnView.DialogButtonSuperTipSettings.FooterText")
        Me.rbnView.DialogButtonSuperTipSettings.HeaderText = resources.GetString("rbnView.DialogButtonSuperTipSettings.HeaderText")
        Me.rbnView.DialogButtonSuperTipSettings.ImageListProvider = Me.rbnView
        Me.rbnView.DialogButtonSuperTipSettings.Text = resources.GetString("rbnView.DialogButtonSuperTipSettings.Text")
        resources.ApplyResources(Me.rbnView, "rbnView")
        Me.rbnView.Key = "rbnView"
        Me.rbnView.Name = "rbnView"
        Me.rbnView.SuperTipSettings.FooterText = resources.GetString("rbnView.SuperTipSettings.FooterText")
        Me.rbnView.SuperTipSettings.HeaderText = resources.GetString("rbnView.SuperTipSettings.HeaderText")
        Me.rbnView.SuperTipSettings.ImageListProvider = Me.rbnView
        Me.rbnView.SuperTipSettings.Text = resources.GetString("rbnView.SuperTipSettings.Text")
        '
        'cmdNavigationPanel
        '
        Me.cmdNavigationPanel.CheckOnClick = True
        resources.ApplyResources(Me.cmdNavigationPanel, "cmdNavigationPanel")
        Me.cmdNavigationPanel.Key = "cmdNavigationPanel"
        Me.cmdNavigationPanel.Name = "cmdNavigationPanel"
        Me.cmdNavigationPanel.SuperTipSettings.FooterText = resources.GetString("cmdNavigationPanel.SuperTipSettings.FooterText")
        Me.cmdNavigationPanel.SuperTipSettings.HeaderText = resources.GetString("cmdNavigationPanel.SuperTipSettings.HeaderText")
        Me.cmdNavigationPanel.SuperTipSettings.ImageListProvider = Me.cmdNavigationPanel
        Me.cmdNavigationPanel.SuperTipSettings.Text = resources.GetString("cmdNavigationPanel.SuperTipSettings.Text")
        '
        'cmdStatusBar
        '
        Me.cmdStatusBar.CheckOnClick = True
        resources.ApplyResources(Me.cmdStatusBar, "cmdStatusBar")
        Me.cmdStatusBar.Key = "cmdStatusBar"
        Me.cmdStatusBar.Name = "cmdStatusBar"
        Me.cmdStatusBar.SizeStyle = Janus.Windows.Ribbon.CommandSizeStyle.ImageAndText
        Me.cmdStatusBar.SuperTipSettings.FooterText = resources.GetString("cmdStatusBar.SuperTipSettings.FooterText")
        Me.cmdStatusBar.SuperTipSettings.HeaderText = resources.GetString("cmdStatusBar.SuperTipSettings.HeaderText")
        Me.cmdStatusBar.SuperTipSettings.ImageListProvider = Me.cmdStatusBar
        Me.cmdStatusBar.SuperTipSettings.Text = resources.GetString("cmdStatusBar.SuperTipSettings.Text")
        '
        'cmdHideMinimized
        '
        Me.cmdHideMinimized.CheckOnClick = True
        resources.ApplyResources(Me.cmdHideMinimized, "cmdHideMinimized")
        Me.cmdHideMinimized.Key = "cmdHideMinimized"
        Me.cmdHideMinimized.Name = "cmdHideMinimized"
        Me.cmdHideMinimized.SizeStyle = Janus.Windows.Ribbon.CommandSizeStyle.ImageAndText
        Me.cmdHideMinimized.SuperTipSettings.FooterText = resources.GetString("cmdHideMinimized.SuperTipSettings.FooterText")
        Me.cmdHideMinimized.SuperTipSettings.HeaderText = resources.GetString("cmdHideMinimized.SuperTipSettings.HeaderText")
        Me.cmdHideMinimized.SuperTipSettings.ImageListProvider = Me.cmdHideMinimized
        Me.cmdHideMinimized.SuperTipSettings.Text = resources.GetString("cmdHideMinimized.SuperTipSettings.Text")
        '
        'rtabHelp
        '
        Me.rtabHelp.Groups.AddRange(New Janus.Windows.Ribbon.RibbonGroup() {Me.rbngAyuda, Me.rbngAbout})
        resources.ApplyResources(Me.rtabHelp, "rtabHelp")
        Me.rtabHelp.Key = "rtabHelp"
        Me.rtabHelp.KeyTip = "A"
        Me.rtabHelp.Name = "rtabHelp"
        '
        'rbngAyuda
        '
        Me.rbngAyuda.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.cmdDynamicHelp, Me.cmdHelpContents, Me.cmdHelpIndex, Me.cmdHelpSearch})
        Me.rbngAyuda.DialogButtonSuperTipSettings.FooterText = resources.GetString("rbngAyuda.DialogButtonSuperTipSettings.FooterText")
        Me.rbngAyuda.DialogButtonSuperTipSettings.HeaderText = resources.GetString("rbngAyuda.DialogButtonSuperTipSettings.HeaderText")
        Me.rbngAyuda.DialogButtonSuperTipSettings.ImageListProvider = Me.rbngAyuda
        Me.rbngAyuda.DialogButtonSuperTipSettings.Text = resources.GetString("rbngAyuda.DialogButtonSuperTipSettings.Text")
        resources.ApplyResources(Me.rbngAyuda, "rbngAyuda")
        Me.rbngAyuda.Key = "rbngAyuda"
        Me.rbngAyuda.Name = "rbngAyuda"
        Me.rbngAyuda.SuperTipSettings.FooterText = resources.GetString("rbngAyuda.SuperTipSettings.FooterText")
        Me.rbngAyuda.SuperTipSettings.HeaderText = resources.GetString("rbngAyuda.SuperTipSettings.HeaderText")
        Me.rbngAyuda.SuperTipSettings.ImageListProvider = Me.rbngAyuda
        Me.rbngAyuda.SuperTipSettings.Text = resources.GetString("rbngAyuda.SuperTipSettings.Text")
        '
        'cmdDynamicHelp
        '
        resources.ApplyResources(Me.cmdDynamicHelp, "cmdDynamicHelp")
        Me.cmdDynamicHelp.Key = "cmdDynamicHelp"
        Me.cmdDynamicHelp.Name = "cmdDynamicHelp"
        Me.cmdDynamicHelp.SuperTipSettings.FooterText = resources.GetString("cmdDynamicHelp.SuperTipSettings.FooterText")
        Me.cmdDynamicHelp.SuperTipSettings.HeaderText = resources.GetString("cmdDynamicHelp.SuperTipSettings.HeaderText")
        Me.cmdDynamicHelp.SuperTipSettings.ImageListProvider = Me.cmdDynamicHelp
        Me.cmdDynamicHelp.SuperTipSettings.Text = resources.GetString("cmdDynamicHelp.SuperTipSettings.Text")
        '
        'cmdHelpContents
        '
        resources.ApplyResources(Me.cmdHelpContents, "cmdHelpContents")
        Me.cmdHelpContents.Key = "cmdHelpContents"
        Me.cmdHelpContents.Name = "cmdHelpContents"
        Me.cmdHelpContents.SizeStyle = Janus.Windows.Ribbon.CommandSizeStyle.ImageAndText
        Me.cmdHelpContents.SuperTipSettings.FooterText = resources.GetString("cmdHelpContents.SuperTipSettings.FooterText")
        Me.cmdHelpContents.SuperTipSettings.HeaderText = resources.GetString("cmdHelpContents.SuperTipSettings.HeaderText")
        Me.cmdHelpContents.SuperTipSettings.ImageListProvider = Me.cmdHelpContents
        Me.cmdHelpContents.SuperTipSettings.Text = resources.GetString("cmdHelpContents.SuperTipSettings.Text")
        '
        'cmdHelpIndex
        '
        resources.ApplyResources(Me.cmdHelpIndex, "cmdHelpIndex")
        Me.cmdHelpIndex.Key = "cmdHelpIndex"
        Me.cmdHelpIndex.Name = "cmdHelpIndex"
        Me.cmdHelpIndex.SizeStyle = Janus.Windows.Ribbon.CommandSizeStyle.ImageAndText
        Me.cmdHelpIndex.SuperTipSettings.FooterText = resources.GetString("cmdHelpIndex.SuperTipSettings.FooterText")
        Me.cmdHelpIndex.SuperTipSettings.HeaderText = resources.GetString("cmdHelpIndex.SuperTipSettings.HeaderText")
        Me.cmdHelpIndex.SuperTipSettings.ImageListProvider = Me.cmdHelpIndex
        Me.cmdHelpIndex.SuperTipSettings.Text = resources.GetString("cmdHelpIndex.SuperTipSettings.Text")
        '
        'cmdHelpSearch
        '
        resources.ApplyResources(Me.cmdHelpSearch, "cmdHelpSearch")
        Me.cmdHelpSearch.Key = "cmdHelpSearch"
        Me.cmdHelpSearch.Name = "cmdHelpSearch"
        Me.cmdHelpSearch.SizeStyle = Janus.Windows.Ribbon.CommandSizeStyle.ImageAndText
        Me.cmdHelpSearch.SuperTipSettings.FooterText = resources.GetString("cmdHelpSearch.SuperTipSettings.FooterText")
        Me.cmdHelpSearch.SuperTipSettings.HeaderText = resources.GetString("cmdHelpSearch.SuperTipSettings.HeaderText")
        Me.cmdHelpSearch.SuperTipSettings.ImageListProvider = Me.cmdHelpSearch
        Me.cmdHelpSearch.SuperTipSettings.Text = resources.GetString("cmdHelpSearch.SuperTipSettings.Text")
        '
        'rbngAbout
        '
        Me.rbngAbout.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.cmdTechSupport, Me.cmdAbout})
        Me.rbngAbout.DialogButtonSuperTipSettings.FooterText = resources.GetString("rbngAbout.DialogButtonSuperTipSettings.FooterText")
        Me.rbngAbout.DialogButtonSuperTipSettings.HeaderText = resources.GetString("rbngAbout.DialogButtonSuperTipSettings.HeaderText")
        Me.rbngAbout.DialogButtonSuperTipSettings.ImageListProvider = Me.rbngAbout
        Me.rbngAbout.DialogButtonSuperTipSettings.Text = resources.GetString("rbngAbout.DialogButtonSuperTipSettings.Text")
        resources.ApplyResources(Me.rbngAbout, "rbngAbout")
        Me.rbngAbout.Key = "rbngAbout"
        Me.rbngAbout.Name = "rbngAbout"
        Me.rbngAbout.SuperTipSettings.FooterText = resources.GetString("rbngAbout.SuperTipSettings.FooterText")
        Me.rbngAbout.SuperTipSettings.HeaderText = resources.GetString("rbngAbout.SuperTipSettings.HeaderText")
        Me.rbngAbout.SuperTipSettings.ImageListProvider = Me.rbngAbout
        Me.rbngAbout.SuperTipSettings.Text = resources.GetString("rbngAbout.SuperTipSettings.Text")
        '
        'cmdTechSupport
        '
        resources.ApplyResources(Me.cmdTechSupport, "cmdTechSupport")
        Me.cmdTechSupport.Key = "cmdTechSupport"
        Me.cmdTechSupport.Name = "cmdTechSupport"
        Me.cmdTechSupport.SuperTipSettings.FooterText = resources.GetString("cmdTechSupport.SuperTipSettings.FooterText")
        Me.cmdTechSupport.SuperTipSettings.HeaderText = resources.GetString("cmdTechSupport.SuperTipSettings.HeaderText")
        Me.cmdTechSupport.SuperTipSettings.ImageListProvider = Me.cmdTechSupport
        Me.cmdTechSupport.SuperTipSettings.Text = resources.GetString("cmdTechSupport.SuperTipSettings.Text")
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'tmrDate
        '
        Me.tmrDate.Enabled = True
        Me.tmrDate.Interval = 1000
        '
        'frmMain
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.uipContentGroup)
        Me.Controls.Add(Me.uipNavigator)
        Me.Controls.Add(Me.ribbon1)
        Me.Controls.Add(Me.uisbMainForm)
        Me.DoubleBuffered = True
        Me.HelpProvider1.SetHelpKeyword(Me, resources.GetString("$this.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me, resources.GetString("$this.HelpString"))
        Me.Name = "frmMain"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.panelManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uipNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uipNavigator.ResumeLayout(False)
        CType(Me.uipLogistics, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uipLogistics.ResumeLayout(False)
        CType(Me.uipLogisticsTree, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uipLogisticsTree.ResumeLayout(False)
        Me.uipContactsTreeContainer.ResumeLayout(False)
        CType(Me.treeLogistics, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uipLogisticsFolderView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uipLogisticsFolderView.ResumeLayout(False)
        CType(Me.uipInventory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uipInventory.ResumeLayout(False)
        CType(Me.uipInventoryTree, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uipInventoryTree.ResumeLayout(False)
        Me.uipProdAndOrdersTreeContainer.ResumeLayout(False)
        CType(Me.treeInventory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uipInventoryFolderView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uipInventoryFolderView.ResumeLayout(False)
        CType(Me.uipCatalogs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uipCatalogs.ResumeLayout(False)
        CType(Me.uipCatalogsTree, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uipCatalogsTree.ResumeLayout(False)
        Me.uipCatalogsTreeContainer.ResumeLayout(False)
        CType(Me.treeCatalogs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uipCatalogsFolderView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uipCatalogsFolderView.ResumeLayout(False)
        CType(Me.uipConfiguration, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uipConfiguration.ResumeLayout(False)
        CType(Me.uipConfigurationTree, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uipConfigurationTree.ResumeLayout(False)
        Me.uipConfigurationTreeContainer.ResumeLayout(False)
        CType(Me.treeConfiguration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uipConfigurationFolderView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uipConfigurationFolderView.ResumeLayout(False)
        CType(Me.uipContentGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uipContentGroup.ResumeLayout(False)
        CType(Me.uipContent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uipContent.ResumeLayout(False)
        CType(Me.uipContentPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uipContentPreview.ResumeLayout(False)
        Me.uipContentPreviewContainer.ResumeLayout(False)
        CType(Me.uipVisibleCalendars, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uipVisibleCalendars.ResumeLayout(False)
        CType(Me.ribbon1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
