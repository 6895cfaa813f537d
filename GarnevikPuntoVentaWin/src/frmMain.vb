' Declares the main window of a point-of-sale program as a partial Windows Form, holding
' references to its Janus docking panels, tree grids, ribbon commands and status bar items. The
' panel fields come in matching pairs: each navigation group (logistics, inventory, catalogs,
' configuration) has a tree panel and a folder-view panel, each with an inner container that hosts
' the actual control. The constructor only runs InitializeComponent. Dispose releases the shared
' components container and then lets the base Form release its own resources.
Imports Janus.Windows.GridEX
Imports Janus.Windows.UI.Dock
Imports System.Threading
Imports System.Reflection.Assembly
Imports Janus.Windows.Ribbon
Imports Garnevik.PuntoVenta.Library
Imports Garnevik.PuntoVenta.Library.Business
Imports Garnevik.PuntoVenta.Library.Common
Imports CrystalDecisions.ReportSource


Partial Public NotInheritable Class frmMain
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Image list for panel icons; as a Friend field it can be reached by other code in the same
    ''' assembly, not only by this form.
    ''' </summary>
    Friend PanelIcons As System.Windows.Forms.ImageList
    ''' <summary>
    ''' Outer dock group for the navigation side; the logistics, inventory, catalogs and
    ''' configuration groups below follow the same tree-plus-folder-view layout.
    ''' </summary>
    Friend uipNavigator As Janus.Windows.UI.Dock.UIPanelGroup
    Friend uipContentGroup As Janus.Windows.UI.Dock.UIPanelGroup
    ''' <summary>
    ''' Content and preview panels are separate, each with its own inner container, so a view and
    ''' its preview can be shown side by side or hidden independently.
    ''' </summary>
    Friend uipContent As Janus.Windows.UI.Dock.UIPanel
    Friend uipContentContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend uipContentPreview As Janus.Windows.UI.Dock.UIPanel
    Friend uipContentPreviewContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend uipLogistics As Janus.Windows.UI.Dock.UIPanelGroup
    Friend uipLogisticsTree As Janus.Windows.UI.Dock.UIPanel
    Friend uipContactsTreeContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend uipLogisticsFolderView As Janus.Windows.UI.Dock.UIPanel
    Friend uipLogisticsFolderViewContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend uipInventory As Janus.Windows.UI.Dock.UIPanelGroup
    Friend uipInventoryTree As Janus.Windows.UI.Dock.UIPanel
    Friend uipProdAndOrdersTreeContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend uipInventoryFolderView As Janus.Windows.UI.Dock.UIPanel
    Friend uipInventoryViewsContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend imgToolbars As System.Windows.Forms.ImageList
    Friend uipVisibleCalendars As Janus.Windows.UI.Dock.UIPanel
    Friend uipVisibleCalendarsContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend VisualStyleManager1 As Janus.Windows.Common.VisualStyleManager
    ''' <summary>
    ''' WithEvents lets methods in this class handle these grids' events through Handles clauses;
    ''' assigning a new instance to the field moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents treeLogistics As Janus.Windows.GridEX.GridEX
    Friend WithEvents treeInventory As Janus.Windows.GridEX.GridEX
    ''' <summary>
    ''' Ribbon tabs, groups and commands declared Private are reachable only from this class, unlike
    ''' the Friend ones further down.
    ''' </summary>
    Private rtabHome As Janus.Windows.Ribbon.RibbonTab
    Private rbngRecords As Janus.Windows.Ribbon.RibbonGroup
    Private ribbonLargeImages As System.Windows.Forms.ImageList
    Private cmdRecordsNew As Janus.Windows.Ribbon.ButtonCommand
    Private cmdRecordsDelete As Janus.Windows.Ribbon.ButtonCommand
    Private cmdRecordsEdit As Janus.Windows.Ribbon.ButtonCommand
    Private rbngPrint As Janus.Windows.Ribbon.RibbonGroup
    Private rcmdPrint As Janus.Windows.Ribbon.ButtonCommand
    Private rcmdPrintPreview As Janus.Windows.Ribbon.ButtonCommand
    Private rtabVisualStyle As Janus.Windows.Ribbon.RibbonTab
    Private rbngOfficeColors As Janus.Windows.Ribbon.RibbonGroup
    Private rbngCustomColors As Janus.Windows.Ribbon.RibbonGroup
    Private rgalColors As Janus.Windows.Ribbon.Gallery
    Private rbngReadingPane As Janus.Windows.Ribbon.RibbonGroup
    Private rcmdReadingPaneOff As Janus.Windows.Ribbon.ButtonCommand
    Private rcmdReadingPaneBottom As Janus.Windows.Ribbon.ButtonCommand
    Private rcmdReadingPaneRight As Janus.Windows.Ribbon.ButtonCommand
    Private rcbNew As Janus.Windows.Ribbon.DropDownCommand
    Private rcbPrint As Janus.Windows.Ribbon.ButtonCommand
    Private rcbPrintPreview As Janus.Windows.Ribbon.ButtonCommand
    Private rcbClose As Janus.Windows.Ribbon.ButtonCommand
    Private cbExit As Janus.Windows.Ribbon.ButtonCommand
    ''' <summary>
    ''' Status bar labels; sbDate sits alongside tmrDate, whose Tick event can be handled here
    ''' because it is declared WithEvents.
    ''' </summary>
    Private sbInfoText As Janus.Windows.Ribbon.LabelCommand
    Private sbDate As Janus.Windows.Ribbon.LabelCommand
    ''' <summary>
    ''' Janus panel manager for the form; being WithEvents, its docking events can be handled in
    ''' this class.
    ''' </summary>
    Friend WithEvents panelManager As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents cmdSave As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents cmdRefresh As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents rtabHelp As Janus.Windows.Ribbon.RibbonTab
    Friend WithEvents cmdDynamicHelp As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents cmdHelpContents As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents cmdHelpIndex As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents cmdHelpSearch As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents rbngAbout As Janus.Windows.Ribbon.RibbonGroup
    Friend WithEvents cmdTechSupport As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents cmdAbout As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents rbnView As Janus.Windows.Ribbon.RibbonGroup
    Friend WithEvents cmdNavigationPanel As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents cmdStatusBar As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents cmdHideMinimized As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents tmrDate As System.Windows.Forms.Timer
    Friend WithEvents sbConnected As Janus.Windows.Ribbon.LabelCommand
    Friend WithEvents SeparatorCommand2 As Janus.Windows.Ribbon.SeparatorCommand
    Friend WithEvents SeparatorCommand1 As Janus.Windows.Ribbon.SeparatorCommand
    Friend WithEvents cmdSync As Janus.Windows.Ribbon.ButtonCommand
    ''' <summary>
    ''' Catalogs and configuration groups repeat the navigation pattern, each pairing a tree grid
    ''' with a folder view.
    ''' </summary>
    Friend WithEvents uipCatalogs As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents uipConfiguration As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents uipCatalogsTree As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uipCatalogsTreeContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uipCatalogsFolderView As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uipCatalogsFolderViewContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uipConfigurationTree As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uipConfigurationTreeContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uipConfigurationFolderView As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uipConfigurationFolderViewContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents treeCatalogs As Janus.Windows.GridEX.GridEX
    Friend WithEvents treeConfiguration As Janus.Windows.GridEX.GridEX
    Friend WithEvents sbVersion As Janus.Windows.Ribbon.LabelCommand
    Friend WithEvents cmdOptions As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents rcbPassword As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents stbEstatusCatalogos As Janus.Windows.Ribbon.StatusBarPanel
    Friend WithEvents imgStatusBar As System.Windows.Forms.ImageList
    Friend WithEvents sbPosType As Janus.Windows.Ribbon.LabelCommand
    Friend WithEvents cmdCatalogs As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents cmdHelpDesk As Janus.Windows.Ribbon.ButtonCommand

    ''' <summary>
    ''' Both references start as Nothing, so code that reads them must allow for no folder or
    ''' content view being selected yet.
    ''' </summary>
    Private mCurrentFolder As ApplicationFolder
    Private mCurrentContentView As ContentViewControl

    Friend previewPager As Janus.Windows.UI.Dock.UIPager
    Friend uisbMainForm As Janus.Windows.Ribbon.RibbonStatusBar
    ''' <summary>
    ''' ReadOnly means it can be assigned only in a constructor or initializer of this class; the
    ''' Sub New shown here leaves it at its default of False.
    ''' </summary>
    Private ReadOnly selectFolder As Boolean

    ''' <summary>
    ''' Starts as False like any unset Boolean field.
    ''' </summary>
    Private initialized As Boolean
    ''' <summary>
    ''' Friend restricts creating this form to code in the same assembly.
    ''' </summary>
    Friend Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Called with disposing True from an explicit Dispose and with False from finalization;
    ''' managed objects may be touched only in the True case.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' The container can be Nothing when no components were registered with it, so it is
            ' checked before disposal.
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' The base call runs in both cases so the Form can release its own resources even during
        ' finalization.
        MyBase.Dispose(disposing)
    End Sub

End Class
