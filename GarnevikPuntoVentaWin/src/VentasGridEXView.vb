' Loads sales records that match a filter into a Janus GridEX grid, saves grid edits back, and
' routes ribbon and context-menu commands to forms that create, edit, copy and inspect sales. The
' filter control writes FilterString and raises FilterChanged, which calls RefreshData;
' RefreshData rebuilds the IVenta data object from settings and rebinds the grid while keeping the
' selection. UpdateChanges, the kardex command and the copy command all use the IVenta object that
' the latest RefreshData created. EnableCommands decides which movement buttons appear from the
' movement catalog and user permissions. Selection changes recompute the footer totals and the
' batch-command states.
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.Common.Logistics
Imports Garnevik.PuntoVenta.Library
Imports Janus.Windows.UI.CommandBars
Imports Janus.Windows.Ribbon
Imports Janus.Windows.GridEX
Imports System.ComponentModel
Imports Garnevik.PuntoVenta.Library.Logistics

Public NotInheritable Class VentasGridEXView
    Inherits GridEXView

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Sales data object, created only in RefreshData, so it is Nothing until the first refresh.
    ''' Besides loading and saving the dataset, it is cast to IMovimiento for the kardex command and
    ''' to ICommand for copying.
    ''' </summary>
    Private IVenta As Library.IDataClass

    Public Overrides Sub RefreshData()
        ' Because it is rebuilt on every refresh from OperationMode, Sucursal, ListaPrecios and
        ' WebServiceURL, later setting changes take effect on the next refresh.
        IVenta = VentaFactory.Create(My.Settings.OperationMode, My.Settings.Sucursal, My.Settings.ListaPrecios, My.Settings.WebServiceURL)

        ' An empty filter binds no data instead of querying without a condition.
        If FilterString = String.Empty Then
            DataSource = Nothing
        Else
            DataSource = IVenta.GetDataSet(FilterString)
        End If

        With GridEX
            ' The selection is read before the grid is rebound and written back afterwards, so
            ' rebinding keeps the same record selected.
            SelectedItem = GridSelectedItem
            .DataSource = DataSource
            .DataMember = Ventas.TableName
            GridSelectedItem = SelectedItem
        End With

        ' The filter combos are reloaded after each refresh, including when DataSource is Nothing.
        VentasFilterControl1.LoadCombos()
    End Sub

    Public Overrides Function UpdateChanges() As Boolean
        Try
            ' Pushes the grid's pending cell edit into the bound data first; otherwise SaveDataSet
            ' would not receive the row still being edited.
            GridEX.UpdateData()
            ' With no data bound, for example under an empty filter, there is nothing to save and
            ' the call still reports success.
            If Not IsNothing(DataSource) Then
                IVenta.SaveDataSet(DataSource)
            End If
            Return True
        Catch ex As Exception
            ' Any failure from the grid or the save becomes a balloon message and a False result,
            ' so callers see no exception.
            ControlApp.ControlApplication.BallonMsg(ex.Message, ControlApp.MessageCaption & " - Error", ToolTipIcon.Error)
            Return False
        End Try
    End Function

    Protected Overrides Sub OnFolderViewChanged()
        ' "1=-1" is false for every row, so the initial view loads no records until the filter
        ' control supplies a real condition.
        DefaultFilterString = "1=-1"

        ' The filter control is given this view before the base handling runs.
        VentasFilterControl1.ContentControl = Me

        MyBase.OnFolderViewChanged()

    End Sub

    Public Overrides Sub Edit()
        Cursor.Current = Cursors.WaitCursor

        Dim result As Boolean = False

        ' Each selected record opens its own form, one after another. Any form returning True
        ' triggers the refresh below.
        For Each selectedItem As GridEXSelectedItem In GridEX.SelectedItems
            ' Group, total and other non-record rows in the selection are skipped.
            If selectedItem.RowType = RowType.Record Then
                Dim frmMovimiento As New VentasDataForm()

                ' The wait cursor is cleared before each modal form opens, so the user can work in
                ' it.
                Cursor.Current = Cursors.Default
                ' The record's primary key value and the view's CanDelete flag are passed to the
                ' form. A True result from any one form is enough to refresh after the loop.
                If frmMovimiento.Edit(selectedItem.GetRow().Cells(Ventas.PrimaryKeyName).Value, CanDelete, True, True, True) Then result = True
            End If
        Next

        Cursor.Current = Cursors.Default

        If result Then
            RefreshData()
        End If
    End Sub

    Protected Overrides Sub CommandChildManager_CommandClick(ByVal cmdKey As String)
        Select Case cmdKey
            ' All eight movement commands share one path: a new VentasDataForm gets the
            ' TipoMovimiento that matches the key, then opens as a new record.
            Case cmdNota.Key, cmdFactura.Key, cmdFacturaElectronica.Key, cmdPedido.Key, cmdCotizacion.Key, cmdDevolucion.Key, cmdDevolucionElectronica.Key, cmdServicio.Key
                Dim frm As New VentasDataForm
                With frm
                    Select Case cmdKey
                        Case cmdNota.Key
                            .TipoMovimiento = MovimientoVentas.Nota
                        Case cmdFactura.Key
                            .TipoMovimiento = MovimientoVentas.Factura
                        Case cmdFacturaElectronica.Key
                            .TipoMovimiento = MovimientoVentas.FacturaElectronica
                        Case cmdCotizacion.Key
                            .TipoMovimiento = MovimientoVentas.Cotizacion
                        Case cmdPedido.Key
                            .TipoMovimiento = MovimientoVentas.Pedido
                        Case cmdDevolucion.Key
                            .TipoMovimiento = MovimientoVentas.Devolucion
                        Case cmdDevolucionElectronica.Key
                            .TipoMovimiento = MovimientoVentas.DevolucionElectronica
                        Case cmdServicio.Key
                            .TipoMovimiento = MovimientoVentas.Servicio
                    End Select

                    ' An empty key opens a blank movement, and deletion is not offered. The grid
                    ' refreshes only when the form returns True.
                    Dim blnAction As Boolean = .Edit(String.Empty, False, False, True, True)

                    If blnAction Then
                        RefreshData()
                    End If

                End With
            Case cmdProcesarPendientes.Key
                Return
            Case cmdGenerarFactura.Key
                Return

            Case cmdSearchProducto.Key, cmdSearchPrices.Key
                ' Both search commands open the same article search, filtered, against the primary
                ' warehouse, with adding new articles disabled.
                Dim frmSearchForm As New ArticulosSearchForm()
                With frmSearchForm
                    .Almacen = My.Settings.AlmacenPrimario
                    .SearchMode = Library.Common.Utilities.SearchModes.Filtered
                    .CanAddNew = False

                    .Search(Library.Common.Inventory.Articulos.PrimaryKeyName, "")
                End With

            Case cmdVentaKardex.Key
                ' The kardex uses only the first selected item, and only when it is a record row;
                ' otherwise the command does nothing.
                If GridEX.SelectedItems.Count > 0 Then
                    If GridEX.SelectedItems(0).RowType = RowType.Record Then
                        Dim frmMovimiento As New frmKardexVenta
                        With frmMovimiento
                            .DataSource = DirectCast(Me.IVenta, Library.IMovimiento).GetKardex(GridEX.SelectedItems(0).GetRow().Cells(Library.Common.Logistics.Ventas.PrimaryKeyName).Value)
                            .ShowDialog()
                        End With
                    End If
                End If

            Case rcmdAltaLealtad.Key, rcmdRenewLealtad.Key
                Dim frmLealtad As New frmLealtad
                With frmLealtad
                    ' IIf chooses Alta when the key is rcmdAltaLealtad; any other key reaching
                    ' this case gets Renovacion.
                    .LealtadMode = IIf(cmdKey = rcmdAltaLealtad.Key, LealtadFormMode.Alta, LealtadFormMode.Renovacion)
                    .ShowDialog()
                End With

            Case rcmdSaldoLealtad.Key, rcmdKardexLealtad.Key
                ' Both loyalty queries start with a remote client search. The chosen ResultKey
                ' becomes the client key for ProgramaLealtad, with the branch and the loyalty
                ' service URL.
                Dim clientesSearchForm As New ClientesSearchForm
                With clientesSearchForm
                    .SearchLocation = SearchLocationEnum.Remote
                    .PrimaryKeyName = Library.Common.Logistics.Clientes.PrimaryKeyName
                    .CanAddNew = False
                    Dim blnAction = .Search("", "")

                    If blnAction = False Then Return 'Search was Cancelled

                    Dim LealtadObject As New ProgramaLealtad(.ResultKey, My.Settings.Sucursal, My.Settings.LoyaltyWebServiceURL)

                    Select Case cmdKey
                        Case rcmdSaldoLealtad.Key
                            ' The resource template's placeholders are filled in. <Puntos> and
                            ' <Saldo> both come from Saldo, once with N2 and once as currency. For
                            ' example, 1234.5 gives "1,234.50" for <Puntos>, and the culture's
                            ' currency form for <Saldo>. <Enter> becomes a line break.
                            ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("VIPBalance").Replace("<Cliente>", .ResultKey).Replace("<Puntos>", Format(LealtadObject.Saldo, "N2")).Replace("<Saldo>", Format(LealtadObject.Saldo, "c")).Replace("<Enter>", vbCrLf).Replace("<Sucursal>", LealtadObject.SucursalAfiliacion),
                                                                    "", ToolTipIcon.Info)
                        Case rcmdKardexLealtad.Key
                            LealtadObject.KardexLealtad()
                    End Select
                End With

            Case cmdLoadKeys.Key
                Try
                    Dim BBVAIntegration As New BancomerIntegration
                    ' BancomerKeysLoaded and KeysLoaded are set only when the request succeeds.
                    ' SaveRequest runs either way. A failed request or an exception leaves the
                    ' button enabled for a retry.
                    If BBVAIntegration.SendRequest Then
                        My.Settings.BancomerKeysLoaded = True
                        ControlApp.ControlApplication.KeysLoaded = True
                    Else
                        ControlApp.ControlApplication.BallonMsg(BBVAIntegration.Message, "Bancomer Applinet", ToolTipIcon.Warning)
                    End If

                    BBVAIntegration.SaveRequest()

                Catch ex As Exception
                    ControlApp.ControlApplication.BallonMsg("Ocurrió un error al intentar cargar las llaves de manera manual", "", ToolTipIcon.Error)
                End Try

                cmdLoadKeys.Enabled = Not ControlApp.ControlApplication.KeysLoaded

        End Select

    End Sub

    Private Sub VentasFilterControl1_FilterChanged(sender As Object, e As System.EventArgs) Handles VentasFilterControl1.FilterChanged
        Cursor.Current = Cursors.WaitCursor
        ' The filter control's current expression replaces the view's filter before the reload.
        FilterString = VentasFilterControl1.FilterString

        RefreshData()
        Cursor.Current = Cursors.Default

    End Sub

    Protected Overrides Sub GridEX_SelectionChanged(sender As Object, e As System.EventArgs)
        MyBase.GridEX_SelectionChanged(sender, e)

        Try
            ' The footer cells' text is overwritten with currency-formatted sums that
            ' GetTotalColumnValue returns for Total, TotalImpuestos and Subtotal.
            Dim GrigEXRow As GridEXRow = GridEX.GetTotalRow()
            GrigEXRow.Cells("Total").Text = Format(GetTotalColumnValue("Total", AggregateFunction.Sum), "c")
            GrigEXRow.Cells("TotalImpuestos").Text = Format(GetTotalColumnValue("TotalImpuestos", AggregateFunction.Sum), "c")
            GrigEXRow.Cells("Subtotal").Text = Format(GetTotalColumnValue("Subtotal", AggregateFunction.Sum), "c")
            GrigEXRow = Nothing

            ' Generating an invoice needs more than one selected item, with GetSameValueColumn
            ' holding for Mov "Nota" and Estatus "PROCESAR".
            cmdGenerarFactura.Enabled = (GridEX.SelectedItems.Count > 1 AndAlso _
                                         GetSameValueColumn("Mov", "Nota") AndAlso _
                                         GetSameValueColumn("Estatus", "PROCESAR"))

            ' Each of the two Mov values is tested as a whole, then combined with Estatus
            ' "PENDIENTE". A single selected item never enables this command.
            cmdProcesarPendientes.Enabled = (GridEX.SelectedItems.Count > 1 AndAlso _
                                         (GetSameValueColumn("Mov", "Factura") OrElse GetSameValueColumn("Mov", "Factura Electronica")) AndAlso _
                                         GetSameValueColumn("Estatus", "PENDIENTE"))

            ' The kardex works on one movement, so it is enabled only for exactly one selected
            ' item.
            cmdVentaKardex.Enabled = (GridEX.SelectedItems.Count = 1)

        Catch ex As Exception

        End Try
    End Sub

    Public Overrides Sub Delete()
        ' Deletion needs CanDelete, Estatus "SINAFECTAR" and PinPad "False". If any check fails,
        ' the user gets the batch-delete warning instead.
        If CanDelete AndAlso GetSameValueColumn("Estatus", "SINAFECTAR") AndAlso GetSameValueColumn("PinPad", "False") Then
            GridEX.Delete()
        Else
            ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("BatchDelete"),
                                                    "", ToolTipIcon.Warning)
        End If
    End Sub

    Protected Overrides Sub GridEX_DeletingRecords(sender As Object, e As CancelEventArgs)
        ' The grid's delete event checks CanDelete and Estatus again, but not PinPad. It then asks
        ' for confirmation. A No answer or a failed check cancels the deletion.
        If CanDelete AndAlso GetSameValueColumn("Estatus", "SINAFECTAR") Then

            Dim Response As System.Windows.Forms.DialogResult = MessageBox.Show(ControlApp.ControlApplication.AppResources.GetString("ConfirmDelete"),
                                                                                ControlApp.MessageCaption,
                                                                                MessageBoxButtons.YesNo,
                                                                                MessageBoxIcon.Question)
            If Response = System.Windows.Forms.DialogResult.No Then
                e.Cancel = True
            End If
        Else
            e.Cancel = True
        End If
    End Sub

    Protected Overrides Sub EnableCommands()
        MyBase.EnableCommands()

        Me.rtabMovimientos.Enabled = ControlApp.ControlApplication.UserLogged.CanModuleByAssembly("Garnevik.PuntoVenta.Win.PuntoVentaFolder", ModulePermission.Accesar)

        ' The catalog filter depends on the POS type. For Mueble it becomes "modulo = 'VTAS' AND
        ' sucursal = 1"; for any other type it uses "franquicia = 1".
        Dim Criterio As String = "modulo = 'VTAS'" & IIf(My.Settings.PosType = PosType.Mueble, " AND sucursal = 1", " AND franquicia = 1")

        Dim AvailableMovimientos As DataView = ControlApp.ControlApplication.Catalogos.GetCatalog(CatalogoEnum.TiposMovimiento, Criterio)

        ' Only movement types present in the filtered catalog update their button. Buttons for
        ' absent types keep whatever visibility they already had.
        For Each drwMovimiento As DataRowView In AvailableMovimientos
            Select Case drwMovimiento.Item("clv_tipomovimiento")
                Case 1 'Cotización
                    Me.cmdCotizacion.Visible = ControlApp.ControlApplication.UserLogged.aplica_cotizaciones
                Case 2 'Devolucion
                    Me.cmdDevolucion.Visible = ControlApp.ControlApplication.UserLogged.aplica_devoluciones
                Case 25 'Devolucion Electrónica
                    Me.cmdDevolucionElectronica.Visible = ControlApp.ControlApplication.UserLogged.aplica_devoluciones
                Case 26 'Servicio
                    ' The Servicio button is hidden whenever its type appears in the catalog,
                    ' whatever the user's permissions.
                    Me.cmdServicio.Visible = False
                Case 3
                    Me.cmdFactura.Visible = ControlApp.ControlApplication.UserLogged.aplica_facturas
                    ' Types 3 and 4 each take Alt+2 and clear it from the other button, so
                    ' whichever of the two comes later in the catalog view keeps the shortcut.
                    cmdFactura.Shortcut = System.Windows.Forms.Shortcut.Alt2
                    cmdFacturaElectronica.Shortcut = System.Windows.Forms.Shortcut.None
                Case 4
                    Me.cmdFacturaElectronica.Visible = ControlApp.ControlApplication.UserLogged.aplica_facturas
                    cmdFacturaElectronica.Shortcut = System.Windows.Forms.Shortcut.Alt2
                    cmdFactura.Shortcut = System.Windows.Forms.Shortcut.None
                Case 5
                    Me.cmdNota.Visible = ControlApp.ControlApplication.UserLogged.aplica_notas
                Case 6
                    Me.cmdPedido.Visible = ControlApp.ControlApplication.UserLogged.aplica_pedidos
            End Select
        Next

        ' Each separator follows the visibility of the button it belongs to.
        Me.cmdMovSeparator1.Visible = Me.cmdNota.Visible
        Me.cmdMovSeparator2.Visible = Me.cmdFactura.Visible
        Me.cmdMovSeparator3.Visible = Me.cmdFacturaElectronica.Visible
        Me.cmdMovSeparator4.Visible = Me.cmdCotizacion.Visible
        Me.cmdMovSeparator5.Visible = Me.cmdPedido.Visible
        Me.cmdMovSeparator6.Visible = Me.cmdDevolucion.Visible
        Me.cmdMovSeparator8.Visible = Me.cmdDevolucionElectronica.Visible
        Me.cmdMovSeparator9.Visible = Me.cmdServicio.Visible

        'Bancomer Commands
        cmdLoadKeys.Enabled = ((My.Settings.Integracion = TipoIntegracion.Bancomer) And (ControlApp.ControlApplication.KeysLoaded = False))
    End Sub

    Private Sub GridEX_MouseDown(sender As Object, e As MouseEventArgs) Handles GridEX.MouseDown
        If e.Button = MouseButtons.Right Then
            ' The menu opens only for a right-click on a cell, not on headers or empty grid area.
            If GridEX.HitTest(e.X, e.Y) = GridArea.Cell Then
                cmdMovContextMenu.Show()
            End If
        End If
    End Sub

    Private Sub MovContextMenu_CommandClick(sender As Object, e As CommandEventArgs) Handles cmdMovContextMenu.CommandClick
        Select Case e.Command.Key
            Case cmdCopy.Key
                ' Copying works on the grid's current row, not on the selected items.
                Dim VentaID As Integer = GridEX.CurrentRow.Cells(Ventas.PrimaryKeyName).Value()
                Dim NewVentaID As Integer = -1
                Dim Message As String = String.Empty
                ' When Copiar returns False, its message is shown and nothing is refreshed.
                If Not CType(IVenta, Library.ICommand).Copiar(VentaID, Message, NewVentaID) Then
                    ControlApp.ControlApplication.BallonMsg(Message, "", ToolTipIcon.Warning)
                    Exit Sub
                End If

                ' NewVentaID still at -1 means no new record id came back. Otherwise the grid is
                ' refreshed, the new id is selected, and Edit opens the copy for editing. Errors
                ' show in a message box, and the cursor is reset either way.
                If NewVentaID <> -1 Then
                    Try
                        Cursor.Current = Cursors.WaitCursor
                        RefreshData()
                        GridSelectedItem = NewVentaID
                        Edit()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, String.Empty, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Finally
                        Cursor.Current = Cursors.Default
                    End Try
                End If

        End Select


    End Sub

End Class
