' Lists inventory movement records in a Janus grid filtered through the filter control, opens edit
' forms for selected rows or for new movements of a chosen type, and saves grid changes back
' through an inventory data object. RefreshData builds that object from the application settings
' and rebinds the grid, and it runs on every filter change. UpdateChanges and the kardex command
' use whatever object RefreshData last built. EnableCommands sets which movement commands and
' separators show, from the catalog of movement types and the logged user's group.
Imports Janus.Windows.UI.Dock
Imports Janus.Windows.GridEX

Public NotInheritable Class InventariosGridEXView
    Inherits GridEXView

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Assigned only in RefreshData, with a new instance on every call.
    ''' </summary>
    Private IInventario As Library.IDataClass

    Public Overrides Sub RefreshData()
        ' Operation mode, branch and web service URL are read from the settings again on each
        ' refresh.
        IInventario = Library.Inventory.InventarioFactory.Create(My.Settings.OperationMode, My.Settings.Sucursal, My.Settings.WebServiceURL)
        ' An empty filter clears the grid instead of querying, so nothing loads until the filter
        ' control supplies a condition.
        If FilterString = String.Empty Then
            DataSource = Nothing
        Else
            DataSource = IInventario.GetDataSet(FilterString)
        End If
        With GridEX
            ' The grid selection is read before rebinding and written back after it.
            SelectedItem = GridSelectedItem
            .DataSource = DataSource
            ' DataMember picks the inventory table out of the returned data set.
            .DataMember = Library.Common.Inventory.Inventarios.TableName
            GridSelectedItem = SelectedItem
        End With

        InventariosFilterControl1.LoadCombos()

    End Sub

    Public Overrides Function UpdateChanges() As Boolean
        Try
            ' Commits any pending cell edit to the data source first; otherwise the row being
            ' edited would not be saved.
            GridEX.UpdateData()
            ' With no data source, as after an empty filter, nothing is saved and True is still
            ' returned.
            If Not IsNothing(DataSource) Then
                IInventario.SaveDataSet(DataSource)
            End If
            Return True
        Catch ex As Exception
            ' Any failure is shown as an error balloon and reported as False instead of being
            ' thrown.
            ControlApp.ControlApplication.BallonMsg(ex.Message, ControlApp.MessageCaption & " - Error", ToolTipIcon.Error)
            Return False
        End Try
    End Function

    Protected Overrides Sub OnFolderViewChanged()
        ' The filter control is linked to this view before the base class handles the change.
        InventariosFilterControl1.ContentControl = Me
        ' "1=-1" matches no row, so the default filter loads nothing.
        DefaultFilterString = "1=-1"
        MyBase.OnFolderViewChanged()
    End Sub

    ''' <summary>
    ''' One edit form opens per selected record row; ok is True once any of them is saved, and
    ''' that decides the refresh.
    ''' </summary>
    Public Overrides Sub Edit()
        Cursor.Current = Cursors.WaitCursor
        Dim ok As Boolean = False
        Dim row As Janus.Windows.GridEX.GridEXSelectedItem
        For Each row In GridEX.SelectedItems

            If row.RowType = RowType.Record Then
                Dim factura As New InventariosDataForm
                ' The wait cursor is dropped before each form opens.
                Cursor.Current = Cursors.Default
                ' The key is passed as a string; the result is Or-ed into ok so that a later
                ' unsaved form cannot clear an earlier save.
                ok = factura.Edit(CStr(row.GetRow.Cells(Library.Common.Inventory.Inventarios.PrimaryKeyName).Value), CanDelete, True, True, True) Or ok
            End If
        Next
        Cursor.Current = Cursors.Default
        If ok Then
            RefreshData()
        End If
    End Sub

    Protected Overrides Sub CommandChildManager_CommandClick(ByVal cmdKey As String)

        Select Case CType(cmdKey, String)

            ' Each of these six commands opens a blank form with the matching movement type set.
            Case cmdOrdenTraspaso.Key, cmdSalidaTraspaso.Key, cmdTransferencia.Key, cmdEntradaDiversa.Key, cmdSalidaDiversa.Key, cmdGarantia.Key
                Dim formaInventario As New InventariosDataForm
                With formaInventario
                    Select Case cmdKey
                        Case cmdOrdenTraspaso.Key
                            .TipoMovimiento = Library.Common.Utilities.MovimientoInventarios.ORDENTRASPASO
                        Case cmdSalidaTraspaso.Key
                            .TipoMovimiento = Library.Common.Utilities.MovimientoInventarios.SALIDATRASPASO
                        Case cmdTransferencia.Key
                            .TipoMovimiento = Library.Common.Utilities.MovimientoInventarios.TRANSFERENCIA
                        Case cmdEntradaDiversa.Key
                            .TipoMovimiento = Library.Common.Utilities.MovimientoInventarios.ENTRADADIVERSA
                        Case cmdSalidaDiversa.Key
                            .TipoMovimiento = Library.Common.Utilities.MovimientoInventarios.SALIDADIVERSA
                        Case cmdGarantia.Key
                            .TipoMovimiento = Library.Common.Utilities.MovimientoInventarios.GARANTIA
                    End Select
                    ' An empty key makes the form start a new record.
                    .Edit("", True, True, True, True)
                End With
            Case cmdKardexInv.Key
                If GridEX.SelectedItems.Count > 0 Then
                    ' Only the first selected item is used, and only when it is a record row.
                    If GridEX.SelectedItems(0).RowType = RowType.Record Then
                        Dim formaKardex As New frmKardexInv
                        With formaKardex
                            ' The data object must also implement IMovimiento, or CType throws an
                            ' InvalidCastException.
                            .DataSource = CType(IInventario, Library.IMovimiento).GetKardex(CInt(GridEX.SelectedItems(0).GetRow.Cells(Library.Common.Inventory.Inventarios.PrimaryKeyName).Value))
                            .ShowDialog()
                        End With

                    End If
                End If
        End Select
    End Sub

    Private Sub InventariosFilterControl1_FilterChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles InventariosFilterControl1.FilterChanged
        Cursor.Current = Cursors.WaitCursor
        FilterString = InventariosFilterControl1.FilterString
        RefreshData()
        Cursor.Current = Cursors.Default
    End Sub

    Protected Overrides Sub EnableCommands()
        MyBase.EnableCommands()
        ' The movements tab needs view permission on the inventory folder module.
        rtabMovimientos.Enabled = ControlApp.ControlApplication.UserLogged.CanModuleByAssembly("Garnevik.PuntoVenta.Win.InventariosFolder", Library.Common.Utilities.ModulePermission.CanView)
        ' With PosType Sucursal the filter is "modulo = 'INVENTARIOS' AND sucursal = 1"; any other
        ' type tests franquicia instead.
        Dim strfiltro As String = "modulo = 'INVENTARIOS'" & IIf(My.Settings.PosType = Library.Common.Utilities.PosType.Sucursal, " AND sucursal = 1", " AND franquicia = 1")
        Dim myview As DataView = ControlApp.ControlApplication.Catalogos.GetCatalog(Library.Common.Utilities.CatalogoEnum.TIPOS_MOVIMIENTO_INVENTARIOS, strfiltro)
        ' Only commands whose type appears in the filtered catalog are changed here; the rest keep
        ' their current visibility. Group 1 gets the diverse entry and exit commands, and groups
        ' up to 2 get the transfer order.
        For Each row As DataRowView In myview
            Select Case row("clv_tipomovimiento")
                Case 7
                    cmdEntradaDiversa.Visible = ControlApp.ControlApplication.UserLogged.clv_grupousuario = 1
                Case 8
                    cmdSalidaDiversa.Visible = ControlApp.ControlApplication.UserLogged.clv_grupousuario = 1
                Case 9
                    cmdSalidaTraspaso.Visible = True
                Case 11
                    cmdOrdenTraspaso.Visible = ControlApp.ControlApplication.UserLogged.clv_grupousuario <= 2
                Case 13
                    cmdTransferencia.Visible = True
                Case 27
                    cmdGarantia.Visible = False
            End Select
        Next row
        ' Each separator copies the visibility of its paired command.
        cmdMovSeparator1.Visible = cmdOrdenTraspaso.Visible
        cmdMovSeparator2.Visible = cmdSalidaTraspaso.Visible
        cmdMovSeparator3.Visible = cmdTransferencia.Visible
        cmdMovSeparator4.Visible = cmdEntradaDiversa.Visible
        cmdMovSeparator5.Visible = cmdSalidaDiversa.Visible
        cmdMovSeparator6.Visible = cmdGarantia.Visible
    End Sub


End Class
