Imports System.ComponentModel
Imports Janus.Windows.GridEX
Imports Garnevik.PuntoVenta.Library.Common.Utilities

''' <summary>
''' Base for the grid views of the folders: a filter panel over a grid, and a ribbon whose Home tab
''' joins the main form's. The base handles its view commands (fields, sort, filter editor, group
''' by box, summary) and hands every other command key to CommandChildManager_CommandClick.
''' </summary>
Public Class GridEXView

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#Region " Selection "

    ''' <summary>
    ''' The key column of a row: PrimaryKeyName when the view sets it, otherwise the primary key of
    ''' the bound table, otherwise its first column.
    ''' </summary>
    Private Function KeyColumnName(ByVal row As GridEXRow) As String
        If PrimaryKeyName <> String.Empty Then Return PrimaryKeyName
        Dim item As DataRowView = TryCast(row.DataRow, DataRowView)
        If item Is Nothing Then Return String.Empty
        If item.Row.Table.PrimaryKey.Length > 0 Then Return item.Row.Table.PrimaryKey(0).ColumnName
        Return item.Row.Table.Columns(0).ColumnName
    End Function

    ''' <summary>
    ''' The key of the current record, empty when there is none. Setting it moves to the record with
    ''' that key; an unknown key leaves the current row as it is.
    ''' </summary>
    Public Property GridSelectedItem() As String
        Get
            Dim row As GridEXRow = GridEX.GetRow()
            If row Is Nothing OrElse row.RowType <> RowType.Record Then Return String.Empty
            Return Convert.ToString(row.Cells(KeyColumnName(row)).Value)
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) Then Exit Property
            For i As Integer = 0 To GridEX.RowCount - 1
                Dim row As GridEXRow = GridEX.GetRow(i)
                If row.RowType = RowType.Record AndAlso Convert.ToString(row.Cells(KeyColumnName(row)).Value) = value Then
                    GridEX.Row = i
                    Exit For
                End If
            Next
        End Set
    End Property

    ''' <summary>
    ''' The total of a column over the selected records (Sum, the function the views ask for), so
    ''' the total row follows the selection.
    ''' </summary>
    Protected Function GetTotalColumnValue(ByVal columnKey As String, ByVal aggregateFunction As AggregateFunction) As Decimal
        Dim total As Decimal = 0
        For Each item As GridEXSelectedItem In GridEX.SelectedItems
            If item.RowType = RowType.Record Then
                Dim value As Object = item.GetRow().Cells(columnKey).Value
                If IsNumeric(value) Then total += CDec(value)
            End If
        Next
        Return total
    End Function

    ''' <summary>
    ''' True when at least one record is selected and every selected record shows that text in the
    ''' column; a Boolean cell shows True or False.
    ''' </summary>
    Protected Function GetSameValueColumn(ByVal columnKey As String, ByVal value As String) As Boolean
        Dim found As Boolean = False
        For Each item As GridEXSelectedItem In GridEX.SelectedItems
            If item.RowType = RowType.Record Then
                If Convert.ToString(item.GetRow().Cells(columnKey).Value).Trim <> value Then Return False
                found = True
            End If
        Next
        Return found
    End Function

    Public Overrides ReadOnly Property CurrentItem() As Object
        Get
            Dim row As GridEXRow = GridEX.GetRow()
            If row Is Nothing OrElse row.RowType <> RowType.Record Then Return Nothing
            Return row.DataRow
        End Get
    End Property

    ''' <summary>
    ''' The numeric key of the current record; 0 when there is none or the key is not a number.
    ''' </summary>
    Public Overrides ReadOnly Property CurrentPrimaryKey() As Long
        Get
            Dim key As String = GridSelectedItem
            If IsNumeric(key) Then Return CLng(key)
            Return 0
        End Get
    End Property

    Protected Overridable Sub GridEX_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridEX.SelectionChanged
        OnCurrentItemChanged(EventArgs.Empty)
        If ControlApp.MainForm IsNot Nothing AndAlso ControlApp.MainForm.CurrentContentView Is Me Then ControlApp.MainForm.ResetStatusBarInfo()
    End Sub

#End Region

#Region " Permissions and actions "

    ''' <summary>
    ''' Permissions are kept per folder type, the way ApplicationFolder.CanAdd reads them.
    ''' </summary>
    Private Function HasPermission(ByVal permission As ModulePermission) As Boolean
        If FolderView Is Nothing OrElse FolderView.ParentFolder Is Nothing OrElse Not ControlApp.ControlApplication.isUserLogged Then Return False
        Return ControlApp.ControlApplication.UserLogged.CanModuleByAssembly(FolderView.ParentFolder.GetType.FullName, permission)
    End Function

    Public Overrides ReadOnly Property CanEdit() As Boolean
        Get
            Return CurrentItem IsNot Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property CanDelete() As Boolean
        Get
            Return CurrentItem IsNot Nothing AndAlso HasPermission(ModulePermission.Delete)
        End Get
    End Property

    ''' <summary>
    ''' The selected records leave the list; UpdateChanges saves the deletion.
    ''' </summary>
    Public Overrides Sub Delete()
        If CanDelete Then GridEX.Delete()
    End Sub

    Protected Overridable Sub GridEX_DeletingRecords(ByVal sender As Object, ByVal e As CancelEventArgs) Handles GridEX.DeletingRecords
        If Not CanDelete OrElse MessageBox.Show(ControlApp.ControlApplication.AppResources.GetString("ConfirmDelete"), ControlApp.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            e.Cancel = True
        End If
    End Sub

    Public Overrides ReadOnly Property Printable() As Boolean
        Get
            Return HasPermission(ModulePermission.Print)
        End Get
    End Property

    Public Overrides Sub PrintPreview(ByVal ownerForm As System.Windows.Forms.Form)
        Dim dlg As New frmPrintPreview
        dlg.Show(Me.printDocument, ownerForm)
    End Sub

    Public Overrides Sub Print()
        Try
            Me.printDocument.Print()
        Catch ex As Exception
            ControlApp.ControlApplication.BallonMsg(ex.Message, ControlApp.MessageCaption & " - Error", ToolTipIcon.Error)
        End Try
    End Sub

    Public Overrides ReadOnly Property RibbonControl() As Janus.Windows.Ribbon.Ribbon
        Get
            Return Me.ribbon1
        End Get
    End Property

    Public Overrides ReadOnly Property StatusBarInfo() As String
        Get
            Return GridEX.RowCount & Space(1) & ControlApp.ControlApplication.AppResources.GetString("Elements")
        End Get
    End Property

    ''' <summary>
    ''' In a tabbed group the results take the place of the filter.
    ''' </summary>
    Public Overrides Sub CloseFilter()
        Me.uipMain.SelectedPanel = Me.uipContent
    End Sub

#End Region

#Region " Commands "

    Private Sub ribbon1_CommandClick(ByVal sender As Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles ribbon1.CommandClick
        OnViewCommand(e.Command.Key)
    End Sub

    Private Sub commandManager_CommandClick(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles commandManager.CommandClick
        OnViewCommand(e.Command.Key)
    End Sub

    ''' <summary>
    ''' The view commands the grid can carry out are handled here; any other key, including those of
    ''' the commands a derived view adds, goes to CommandChildManager_CommandClick.
    ''' </summary>
    Private Sub OnViewCommand(ByVal cmdKey As String)
        Select Case cmdKey
            Case rcmdFieldChooser.Key, rcmdShowFields.Key, cmdFieldChooser.Key, cmdShowFields.Key
                ShowFieldChooser()
            Case rcmdSort.Key, cmdSort.Key
                ShowSort()
            Case rcmdFilterEditor.Key
                FilterEditor1.Visible = Not FilterEditor1.Visible
                rcmdFilterEditor.Checked = FilterEditor1.Visible
            Case rcmdGroupByBox.Key, rcmdGroupBy.Key, cmdGroupByBox.Key, cmdGroupBy.Key
                GridEX.GroupByBoxVisible = Not GridEX.GroupByBoxVisible
                rcmdGroupByBox.Checked = GridEX.GroupByBoxVisible
            Case rcmdViewSummary.Key, cmdViewSummary.Key, cmdCustomizeView.Key
                MessageBox.Show(ViewSummary(), ControlApp.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case Else
                CommandChildManager_CommandClick(cmdKey)
        End Select
    End Sub

    Protected Overridable Sub CommandChildManager_CommandClick(ByVal cmdKey As String)
    End Sub

    ''' <summary>
    ''' The view of the bound table the grid shows, Nothing while it shows no rows.
    ''' </summary>
    Private Function BoundView() As DataView
        If GridEX.RowCount = 0 Then Return Nothing
        Dim item As DataRowView = TryCast(GridEX.GetRow(0).DataRow, DataRowView)
        If item Is Nothing Then Return Nothing
        Return item.DataView
    End Function

    ''' <summary>
    ''' A small dialog that shows one list and an OK button.
    ''' </summary>
    Private Function AskInList(ByVal title As String, ByVal list As Control) As Boolean
        Using dlg As New Form
            dlg.Text = title
            dlg.FormBorderStyle = FormBorderStyle.FixedDialog
            dlg.StartPosition = FormStartPosition.CenterParent
            dlg.MinimizeBox = False
            dlg.MaximizeBox = False
            dlg.ShowInTaskbar = False
            dlg.ClientSize = New Size(260, 300)
            Dim ok As New Button
            ok.Text = "Aceptar"
            ok.DialogResult = DialogResult.OK
            ok.Dock = DockStyle.Bottom
            list.Dock = DockStyle.Fill
            dlg.Controls.Add(list)
            dlg.Controls.Add(ok)
            dlg.AcceptButton = ok
            Return dlg.ShowDialog(Me) = DialogResult.OK
        End Using
    End Function

    ''' <summary>
    ''' Shows or hides the grid's columns.
    ''' </summary>
    Private Sub ShowFieldChooser()
        Dim list As New CheckedListBox
        list.CheckOnClick = True
        Dim columns As New List(Of GridEXColumn)
        For Each column As GridEXColumn In GridEX.RootTable.Columns
            columns.Add(column)
            list.Items.Add(column.Caption, column.Visible)
        Next
        If Not AskInList(rcmdFieldChooser.Text, list) Then Exit Sub
        For i As Integer = 0 To columns.Count - 1
            columns(i).Visible = list.GetItemChecked(i)
        Next
    End Sub

    ''' <summary>
    ''' Sorts the records by the chosen column; choosing the column they are sorted by again sorts
    ''' them the other way.
    ''' </summary>
    Private Sub ShowSort()
        Dim view As DataView = BoundView()
        If view Is Nothing Then Exit Sub
        Dim list As New ListBox
        Dim columns As New List(Of GridEXColumn)
        For Each column As GridEXColumn In GridEX.RootTable.Columns
            If column.Visible AndAlso view.Table.Columns.Contains(column.DataMember) Then
                columns.Add(column)
                list.Items.Add(column.Caption)
            End If
        Next
        If Not AskInList(rcmdSort.Text, list) OrElse list.SelectedIndex < 0 Then Exit Sub
        Dim field As String = "[" & columns(list.SelectedIndex).DataMember & "]"
        view.Sort = field & IIf(view.Sort = field & " ASC" OrElse view.Sort = field, " DESC", " ASC")
    End Sub

    Private Function ViewSummary() As String
        Dim view As DataView = BoundView()
        Dim fields As New List(Of String)
        For Each column As GridEXColumn In GridEX.RootTable.Columns
            If column.Visible Then fields.Add(column.Caption)
        Next
        Return "Filtro: " & FilterString & vbCrLf & _
               "Orden: " & If(view Is Nothing, String.Empty, view.Sort) & vbCrLf & _
               "Campos: " & String.Join(", ", fields.ToArray()) & vbCrLf & _
               StatusBarInfo
    End Function

#End Region

End Class
