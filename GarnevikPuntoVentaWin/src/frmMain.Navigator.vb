' Drives the main form's navigation pane, where four docked panels (logistics, inventory,
' catalogs, configuration) each host a GridEX set up as a folder tree of ApplicationFolder
' objects. Moving to another panel or another row first calls UpdateCurrentFolder, and a False
' result cancels the move. After a change, the selected panel's tree supplies the shared
' CurrentFolder. A tree must be configured by SetGridEXTreeProperties before CreateTreeNode binds
' it, since the binding relies on the FolderName column and the Folders child list. The ribbon's
' control-box menu also gets "go to" commands built from the same folder hierarchy.
Imports Janus.Windows
Imports Janus.Windows.GridEX
Imports Janus.Windows.ExplorerBar

Imports PriviVel.LanguageManagement.LanguageManagement

Partial Public NotInheritable Class frmMain
    Inherits System.Windows.Forms.Form

#Region "IControlForm Members"

#Region "Declares"
    Private WithEvents ribbon1 As Janus.Windows.Ribbon.Ribbon
    Private WithEvents rbngAyuda As Janus.Windows.Ribbon.RibbonGroup

#Region "Events"
    Private Sub panelManager_PanelClosedChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Dock.PanelActionEventArgs) Handles panelManager.PanelClosedChanged
        If e.Panel Is uipNavigator Then
            ' Keeps the navigation-panel command's check mark in step with the panel, whether the
            ' panel was closed from the menu or from its own close button.
            cmdNavigationPanel.Checked = Not e.Panel.Closed
        End If
    End Sub

    Private Sub panelManager_GroupSelectedPanelChanging(ByVal sender As Object, ByVal e As Janus.Windows.UI.Dock.GroupSelectedPanelChangingEventArgs) Handles panelManager.GroupSelectedPanelChanging
        ' A False result from UpdateCurrentFolder keeps the previous panel selected.
        e.Cancel = Not UpdateCurrentFolder()
    End Sub

    Private Sub panelManager_GroupSelectedPanelChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Dock.GroupSelectedPanelChangedEventArgs) Handles panelManager.GroupSelectedPanelChanged
        ' Panel changes raised before the form finishes initializing are ignored, so no
        ' CurrentFolder is set during setup.
        If Not initialized Then Exit Sub

        If e.SelectedPanel Is uipLogistics Then
            OnLogisticsPanelSelected()
        ElseIf e.SelectedPanel Is uipInventory Then
            OnInventoryPanelSelected()
        ElseIf e.SelectedPanel Is uipCatalogs Then
            OnCatalogsPanelSelected()
        ElseIf e.SelectedPanel Is uipConfiguration Then
            OnConfigurationPanelSelected()
        End If
    End Sub
#End Region

#End Region

#Region "Tree nodes (main version)"
    Private Sub SelectFolderInTree(ByVal tree As Janus.Windows.GridEX.GridEX, ByVal folder As ApplicationFolder)
        Dim row As Janus.Windows.GridEX.GridEXRow

        ' GetRow looks up the row bound to this folder object; if the folder is not in the tree,
        ' nothing moves.
        row = tree.GetRow(folder)
        If Not row Is Nothing Then
            tree.MoveTo(row)
        End If
    End Sub

    Private Sub CreateTreeNode(ByVal grid As Janus.Windows.GridEX.GridEX, ByVal folder As ApplicationFolder)
        ' The folder becomes the only root row, and its descendants appear through the Folders
        ' child list. ExpandRecords then opens every level, so a root with two subfolders shows
        ' three rows.
        grid.DataSource = New ApplicationFolder() {folder}
        grid.ExpandRecords()
    End Sub

    Private Sub Tree_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles treeLogistics.FormattingRow, treeInventory.FormattingRow, treeCatalogs.FormattingRow, treeConfiguration.FormattingRow
        Dim folder As ApplicationFolder
        Dim row As Janus.Windows.GridEX.GridEXRow

        ' Only data rows carry an ApplicationFolder in DataRow; header and other row types are
        ' skipped.
        If e.Row.RowType = RowType.Record Then
            row = e.Row
            folder = CType(row.DataRow, ApplicationFolder)
            row.Cells("FolderName").ImageKey = folder.ImageKey
        End If
    End Sub

    Private Sub Tree_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs) Handles treeLogistics.CurrentCellChanged, treeInventory.CurrentCellChanged, treeCatalogs.CurrentCellChanged, treeConfiguration.CurrentCellChanged
        Dim tree As Janus.Windows.GridEX.GridEX
        Dim row As Janus.Windows.GridEX.GridEXRow

        tree = CType(sender, Janus.Windows.GridEX.GridEX)
        ' All four trees share this handler, but only the tree inside the currently selected panel
        ' may change CurrentFolder.
        If Not uipNavigator.SelectedPanel.Contains(tree) Then Exit Sub

        row = tree.GetRow
        If Not row Is Nothing Then
            CurrentFolder = CType(row.DataRow, ApplicationFolder)
        End If
    End Sub

    Private Sub tree_CurrentCellChanging(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.CurrentCellChangingEventArgs) Handles treeLogistics.CurrentCellChanging, treeInventory.CurrentCellChanging, treeCatalogs.CurrentCellChanging, treeConfiguration.CurrentCellChanging
        ' Cancelling here keeps the current row when UpdateCurrentFolder refuses the change.
        If Not UpdateCurrentFolder() Then e.Cancel = True
    End Sub
#End Region

#Region "Logistic panel"
    Private Sub OnLogisticsPanelSelected()
        ' When no row is current, the first row is selected, and the folder is picked up by
        ' Tree_CurrentCellChanged. An empty tree changes nothing and leaves CurrentFolder as it
        ' was. Otherwise the current row's folder is reapplied directly.
        If treeLogistics.Row < 0 Then
            If treeLogistics.RowCount >= 1 Then treeLogistics.Row = 0
        Else
            CurrentFolder = CType(treeLogistics.GetRow.DataRow, ApplicationFolder)
        End If
    End Sub

    Private Sub OnInventoryPanelSelected()
        If treeInventory.Row < 0 Then
            If treeInventory.RowCount >= 1 Then treeInventory.Row = 0
        Else
            CurrentFolder = CType(treeInventory.GetRow.DataRow, ApplicationFolder)
        End If
    End Sub
#End Region

#Region "Catalogs panel"
    Private Sub OnCatalogsPanelSelected()
        If treeCatalogs.Row < 0 Then
            If treeCatalogs.RowCount >= 1 Then treeCatalogs.Row = 0
        Else
            CurrentFolder = CType(treeCatalogs.GetRow.DataRow, ApplicationFolder)
        End If
    End Sub
#End Region

#Region "Configuration panel"
    Private Sub OnConfigurationPanelSelected()
        If treeConfiguration.Row < 0 Then
            If treeConfiguration.RowCount >= 1 Then treeConfiguration.Row = 0
        Else
            CurrentFolder = CType(treeConfiguration.GetRow.DataRow, ApplicationFolder)
        End If
    End Sub
#End Region

    Private Function PanelTree(ByVal panel As Janus.Windows.UI.Dock.UIPanelBase) As GridEX

        ' Panels are matched by Name, not by reference; any other panel returns Nothing, so
        ' callers must check for it.
        If panel.Name = uipLogistics.Name Then
            Return treeLogistics
        ElseIf panel.Name = uipInventory.Name Then
            Return treeInventory
        ElseIf panel.Name = uipCatalogs.Name Then
            Return treeCatalogs
        ElseIf panel.Name = uipConfiguration.Name Then
            Return treeConfiguration
        End If

        Return Nothing
    End Function

    Private Sub SetGridEXTreeProperties(ByVal grid As GridEX)
        With grid
            .BorderStyle = Janus.Windows.GridEX.BorderStyle.None
            .AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
            .HideSelection = Janus.Windows.GridEX.HideSelection.HighlightInactive
            .KeepRowSettings = True
            ' A fresh root table discards any earlier column layout before the tree columns are
            ' defined.
            .RootTable = New GridEXTable()
            .SelectOnExpand = True
            .ColumnAutoResize = True
            .GridLines = Janus.Windows.GridEX.GridLines.None
            .GroupByBoxVisible = False
            .ColumnHeaders = InheritableBoolean.False
            .FocusStyle = Janus.Windows.GridEX.FocusStyle.Solid
            With .RootTable
                ' Self-referencing mode builds child rows from each folder's Folders property,
                ' using the one FolderName column as the expand column.
                .HierarchicalMode = Janus.Windows.GridEX.HierarchicalMode.SelfReferencing

                Dim column As GridEXColumn
                column = .Columns.Add("FolderName", Janus.Windows.GridEX.ColumnType.ImageAndText)
                ' The column is not selectable, so clicks select the row rather than the cell.
                column.Selectable = False

                With .SelfReferencingSettings
                    .ExpandColumn = column
                    .AutoSizeColumnOnExpand = True
                    .ChildListMember = "Folders"
                End With
            End With
        End With
    End Sub

    Private Sub CreateGoToCommands()
        ' Clearing first keeps repeated calls from duplicating menu entries.
        ribbon1.ControlBoxMenu.RightCommands.Clear()

        Dim sep As New Janus.Windows.Ribbon.SeparatorCommand
        sep.Title = ControlApp.ControlApplication.AppResources.GetString("ModulesCaption")
        ribbon1.ControlBoxMenu.RightCommands.Add(sep)
        ' Each top-level folder adds its commands followed by a separator. For example, two
        ' modules with three subfolders each give a titled separator, four commands, a separator,
        ' four commands and a final separator.
        For Each folder As ApplicationFolder In ControlApp.RootFolder.Folders
            CreateGoToCommands(folder)
            ribbon1.ControlBoxMenu.RightCommands.Add(New Janus.Windows.Ribbon.SeparatorCommand)
        Next
    End Sub

    ''' <summary>
    ''' Only one level is covered: the folder and its direct subfolders get commands, but deeper
    ''' descendants do not.
    ''' </summary>
    Private Sub CreateGoToCommands(ByVal folder As ApplicationFolder)
        CreateGoToCommand(folder)
        For Each subfolder As ApplicationFolder In folder.Folders
            CreateGoToCommand(subfolder)
        Next
    End Sub

#End Region

End Class
