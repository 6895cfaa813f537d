' Keeps a sale's money figures current and fills in the customer, warehouse and article picked for
' it. An edited or deleted grid line goes through CalculateDetailTotals for the row and
' CalculateTotals for the header figures. SetCustomerData stores the global discount percentage in
' lblDescuento.Tag, and both calculations read it back from there. Line discounts are checked
' against the user authorized by OnAuthorizeCommand. Articles come from a typed code
' (SearchArticulo) or from a search form, and both paths end in AddDetalleVenta.
Imports Garnevik.PuntoVenta.Library
Imports Garnevik.PuntoVenta.Library.Common
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.Common.Logistics
Imports Garnevik.PuntoVenta.Library.Common.Catalogs
Imports Garnevik.PuntoVenta.Library.Common.Inventory
Imports Garnevik.PuntoVenta.Library.Inventory

Partial Public NotInheritable Class VentasDataControl
    Inherits DataControl


    ''' <summary>
    ''' Works out one line's figures from price, quantity, weight, line discount and tax. Null
    ''' discount or tax counts as 0. Tax is charged on the amount left after both the line discount
    ''' and the global percentage in lblDescuento.Tag. For example, with Precio 100, Cantidad 2,
    ''' DescuentoLinea 10, Impuesto 16 and Tag 5: ImporteParcial is 200, Descuento 20, Importe 180,
    ''' and Impuestos (180 − 9) × 0.16 = 27.36.
    ''' </summary>
    Private Sub CalculateDetailTotals(ByRef drDetalle As DataRow)

        drDetalle("PesoTotal") = drDetalle("Cantidad") * drDetalle("Peso")
        drDetalle("ImporteParcial") = drDetalle("Precio") * drDetalle("Cantidad")
        drDetalle("Descuento") = drDetalle("ImporteParcial") * (IIf(IsDBNull(drDetalle("DescuentoLinea")), 0, drDetalle("DescuentoLinea")) / 100)
        drDetalle("Importe") = drDetalle("ImporteParcial") - drDetalle("Descuento")
        drDetalle("Impuestos") = (drDetalle("Importe") - drDetalle("Importe") * (CDbl(lblDescuento.Tag) / 100)) * (IIf(IsDBNull(drDetalle("Impuesto")), 0, drDetalle("Impuesto")) / 100)

    End Sub

    ''' <summary>
    ''' Rebuilds the header figures from the detail table's column sums. The global discount is
    ''' applied once to the summed Importe, matching how each line's tax was computed. With summed
    ''' Importe 180 and Tag 5, the discount is −9, the subtotal 171, and the total 171 plus the
    ''' summed tax. Any exception is caught and dropped, so figures not yet written keep their old
    ''' values.
    ''' </summary>
    Private Sub CalculateTotals()

        Try
            ' Commits the grid's pending edit into the DataTable, so that Compute sums the value
            ' just typed.
            GridEX.UpdateData()

            ' Compute returns DBNull when there are no rows to sum, so each sum goes through
            ' doZeroIfDBNull.
            numImporte.Value = SqlValidators.doZeroIfDBNull(DataSet.Tables(DetalleVenta.TableName).Compute("SUM(Importe)", String.Empty))
            numDescuento.Value = SqlValidators.doZeroIfDBNull(DataSet.Tables(DetalleVenta.TableName).Compute("SUM(Importe)", String.Empty)) * (CDbl(lblDescuento.Tag) / 100) * -1
            numSubtotal.Value = numImporte.Value + numDescuento.Value
            numImpuestos.Value = SqlValidators.doZeroIfDBNull(DataSet.Tables(DetalleVenta.TableName).Compute("SUM(Impuestos)", String.Empty))
            numTotal.Value = numSubtotal.Value + numImpuestos.Value
            ' Weight is shown rounded to three decimals, with midpoints rounded away from zero.
            lblPeso.Text = Math.Round(SqlValidators.doZeroIfDBNull(DataSet.Tables(DetalleVenta.TableName).Compute("SUM(PesoTotal)", String.Empty)), 3, MidpointRounding.AwayFromZero) & " Kgs."

            ' The amount in words uses the English converter only when the UI language setting is
            ' "en", and the total is rounded to cents first.
            If My.Settings.UILanguage = "en" Then
                lblCantidadConLetra.Text = CurrencyManagement.ImporteLetraEn(Math.Round(numTotal.Value, 2, MidpointRounding.AwayFromZero))
            Else
                lblCantidadConLetra.Text = CurrencyManagement.ImporteLetra(Math.Round(numTotal.Value, 2, MidpointRounding.AwayFromZero))
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' An edited cell recalculates its line and the totals. A line discount needs the line-discount
    ''' rights of an authorizing user (asked for when none is in force) on an article that permits
    ''' discounts, up to that user's limit; otherwise it is taken off.
    ''' </summary>
    Private Sub GridEX_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridEX.CellUpdated
        ' The row behind the grid's current record, which is the record just edited.
        Dim drDetalle As DataRow = CType(GridEX.GetRow().DataRow, DataRowView).Row

        ' Only a non-zero discount is checked, so clearing a discount never asks for
        ' authorization.
        If e.Column.Key = "DescuentoLinea" AndAlso SqlValidators.doZeroIfDBNull(drDetalle("DescuentoLinea")) <> 0 Then
            ' The authorization dialog appears only while no discount right is in force. Once
            ' granted, blnOtorgaDescuento stays set here for later edits.
            If Not blnOtorgaDescuento Then OnAuthorizeCommand()
            ' All three conditions must hold: rights granted, the article permits discounts, and
            ' the value is within the user's limit. The limit check is inclusive, so with a limit
            ' of 15, 15 passes and 20 is rejected.
            If Not (blnOtorgaDescuento AndAlso SqlValidators.doFalseIfDBNull(drDetalle("PermiteDescuento")) AndAlso drDetalle("DescuentoLinea") <= dblPorcentaje) Then
                ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("AuthorizationRequired"), "", ToolTipIcon.Warning)
                ' The discount is reset to DBNull, which CalculateDetailTotals then reads as 0.
                drDetalle("DescuentoLinea") = DBNull.Value
            End If
        End If

        ' Every edited cell, not only the discount, recalculates its line and then the totals.
        CalculateDetailTotals(drDetalle)
        CalculateTotals()
    End Sub

    Private Sub GridEX_RecordsDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridEX.RecordsDeleted
        CalculateTotals()
    End Sub

    Private Sub GridEX_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridEX.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                ' The Delete key deletes lines only where the line menu's Eliminar is enabled.
                e.Handled = Not cmdEliminar.IsEnabled
            Case Keys.Enter
                ' Back to the item box for the next code.
                txtArticulo.Focus()
        End Select
    End Sub

    Private Sub cmdModifyCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModifyCliente.Click

        ' Editing needs Modify rights on the customers module. The default customer is never
        ' opened for editing.
        If ControlApp.ControlApplication.UserLogged.CanModuleByAssembly("Garnevik.PuntoVenta.Win.ClientesFolder", ModulePermission.Modify) = True Then
            If lblCliente.Text.Trim() = My.Settings.ClienteDefault Then Exit Sub

            Dim frmClientes As New ClientesDataForm
            Dim CanAddNew As Boolean = ControlApp.ControlApplication.UserLogged.CanModuleByAssembly("Garnevik.PuntoVenta.Win.ClientesFolder", ModulePermission.AddNew)

            ' The customer is reloaded with the key the edit form ends with, so changes made there
            ' reach the sale.
            If frmClientes.Edit(lblCliente.Text.Trim, CanAddNew, False, False, True) = True Then
                Me.SetCustomerData(frmClientes.ClientesDataControl1.PrimaryKey)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Fills the sale's customer labels, terms, discount, delivery addresses and loyalty data from
    ''' one lookup. _Cliente still holds the previous customer until near the end, which lets the
    ''' steps below tell a change of customer apart from a reload of the same one. Loading = True
    ''' skips repricing.
    ''' </summary>
    Private Sub SetCustomerData(ByVal Cliente As String, Optional ByVal Loading As Boolean = False)
        ' 25/NOV/2009. Código para buscar datos de Cliente y asignarlos a la Venta
        Dim dts As DataSet = ICliente.GetRecord(Cliente)
        Dim drCliente As DataRow = Nothing

        ' Rows(0) expects the lookup to return at least one customer row.
        drCliente = dts.Tables(Clientes.TableName).Rows(0)

        If Not drCliente Is Nothing Then

            ' The delivery-address combo is filled from the same DataSet that the customer lookup
            ' returned.
            ControlApp.LoadCombo(cmbDireccionEntrega, dts.Tables(DireccionesEntrega.TableName), DireccionesEntrega.ValueMember, DireccionesEntrega.DisplayMember)

            lblCliente.Text = Cliente
            _Nombre = drCliente("Nombre")

            lblClienteDetalle.Text = drCliente("Nombre") & vbNewLine & _
                "RFC: " & SqlValidators.doZeroStringIfDBNull(drCliente("RFC")) & vbNewLine & _
                ControlApp.ControlApplication.AppResources.GetString("Category") & ": " & drCliente("Categoria") & vbNewLine & _
                SqlValidators.doZeroStringIfDBNull(drCliente("Email")) & vbNewLine & _
                SqlValidators.doZeroStringIfDBNull(drCliente("Telefonos"))
            ' Modificación 29/NOV/2010. Agregado Email

            ' 18/DIC/2010.
            _DireccionFiscal = Cliente & vbNewLine & drCliente("Nombre") & vbNewLine & _
                "RFC: " & SqlValidators.doZeroStringIfDBNull(drCliente("RFC")) & vbNewLine & vbNewLine & _
                SqlValidators.doZeroStringIfDBNull(drCliente("Direccion")) & vbNewLine & _
                "Col. " & SqlValidators.doZeroStringIfDBNull(drCliente("Colonia")) & vbNewLine & _
                SqlValidators.doZeroStringIfDBNull(drCliente("Delegacion")) & ", " & SqlValidators.doZeroStringIfDBNull(drCliente("Poblacion")) & vbNewLine & _
                SqlValidators.doZeroStringIfDBNull(drCliente("Estado")) & ", " & SqlValidators.doZeroStringIfDBNull(drCliente("Pais")) & vbNewLine & _
                SqlValidators.doZeroStringIfDBNull(drCliente("Email")) & vbNewLine & _
                SqlValidators.doZeroStringIfDBNull(drCliente("Telefonos"))
            ' Modificación 29/NOV/2010. Agregado Email

            ' 05/NOV/2019
            If (Me.TipoMovimiento = MovimientoVentas.Factura OrElse Me.TipoMovimiento = MovimientoVentas.EntradaDevolucion) AndAlso SqlValidators.doZeroStringIfDBNull(drCliente("UsoCFDI")) <> String.Empty Then
                ' The customer's CFDI use is copied only for invoices and return entries, and only
                ' when it is non-empty. Otherwise the sale keeps its current value.
                Me.DataRowView("UsoCFDI") = drCliente("UsoCFDI")
                Me.cmbUsoCFDI.Value = drCliente("UsoCFDI")
            End If

            lblTarjeta.Text = SqlValidators.doZeroStringIfDBNull(drCliente("Tarjeta"))

            ' The card number is always bold, and it is also struck through when the card is
            ' inactive or its flag is null.
            lblTarjeta.Font = New Font(lblTarjeta.Font.Name, lblTarjeta.Font.Size, CType(IIf(SqlValidators.doFalseIfDBNull(drCliente("TarjetaActiva")), FontStyle.Bold, FontStyle.Bold Or FontStyle.Strikeout), FontStyle))
            _Email = SqlValidators.doZeroStringIfDBNull(drCliente("Email"))
            cmdModifyCliente.Enabled = (Cliente <> My.Settings.ClienteDefault)
            ' Delivery addresses can be picked only for a non-default customer, and only when
            ' SetWarehouseData has allowed them.
            cmbDireccionEntrega.Enabled = (Cliente <> My.Settings.ClienteDefault AndAlso blnDireccionEntrega)

            ' Returns on an Evrara-type POS always show the return term. Otherwise the terms
            ' depend on the edit mode and on whether the customer changed.
            If (Me.TipoMovimiento = MovimientoVentas.Devolucion Or Me.TipoMovimiento = MovimientoVentas.EntradaDevolucion) AndAlso My.Settings.PosType = PosType.Evrara Then
                lblCondicion.Text = ControlApp.ControlApplication.AppResources.GetString("ReturnDefaultTerm")
            Else
                Select Case EditMode
                    Case DataFormEditMode.AddNew
                        ' On a new sale, the customer's own terms apply only when replacing a
                        ' different, already chosen customer. The first customer picked gets the
                        ' default terms.
                        If _Cliente <> Cliente AndAlso _Cliente <> String.Empty Then
                            lblCondicion.Text = SqlValidators.doZeroStringIfDBNull(drCliente("Condicion"))
                        Else
                            lblCondicion.Text = ControlApp.ControlApplication.AppResources.GetString("TermsDefault")
                        End If

                    Case DataFormEditMode.Edit
                        ' An edited sale whose status is not SINAFECTAR shows the default terms.
                        ' An unprocessed one takes the new customer's terms if the customer
                        ' changed, and otherwise its saved terms.
                        If DataRowView("Estatus") <> "SINAFECTAR" Then
                            lblCondicion.Text = ControlApp.ControlApplication.AppResources.GetString("TermsDefault")
                        ElseIf _Cliente <> Cliente AndAlso _Cliente <> String.Empty Then
                            lblCondicion.Text = SqlValidators.doZeroStringIfDBNull(drCliente("Condicion"))
                        Else
                            lblCondicion.Text = DataRowView("Condicion")
                        End If

                    Case Else
                        lblCondicion.Text = ControlApp.ControlApplication.AppResources.GetString("TermsDefault")
                End Select
            End If

            ' A new sale or a changed customer takes the customer's discount. Otherwise the saved
            ' sale's discount is kept. The Tag holds the percentage used by both calculation
            ' methods.
            If EditMode = DataFormEditMode.AddNew OrElse (_Cliente <> Cliente AndAlso _Cliente <> String.Empty) Then
                lblDescuento.Text = SqlValidators.doZeroStringIfDBNull(drCliente("Descuento"))
                lblDescuento.Tag = SqlValidators.doZeroIfDBNull(drCliente("Porcentaje"))
            Else
                lblDescuento.Text = SqlValidators.doZeroStringIfDBNull(DataRowView("Descuento"))
                lblDescuento.Tag = SqlValidators.doZeroIfDBNull(DataRowView("DescuentoGlobal"))
            End If

            ' Lista de Precios
            '  10/DIC/2008
            If Not Loading Then
                ' Skipped while loading, so a stored sale keeps the prices it was saved with.
                Me.CalculatePrices(CStr(drCliente("Categoria")))
            End If

            '   Datos de Programa de Lealtad
            If SqlValidators.doZeroStringIfDBNull(drCliente("Tarjeta")) <> String.Empty Then
                ' The loyalty object exists only for customers with a card. When editing, it is
                ' seeded with the points already recorded on the sale.
                mLealtad = New ProgramaLealtad(Cliente, My.Settings.Sucursal, My.Settings.LoyaltyWebServiceURL)

                If Me.EditMode = DataFormEditMode.Edit Then
                    With mLealtad
                        .PuntosOtorgados = SqlValidators.doZeroIfDBNull(DataRowView("PuntosOtorgados"))
                        .PuntosRedimidos = SqlValidators.doZeroIfDBNull(DataRowView("PuntosRedimidos"))
                    End With
                End If

            End If
            '   Fin de Prog.Lealt

            '   18/MAYO/2010.
            ' Si la sucursal donde está instalado el sistema (según el archivo de configuración) es V3 la comisión será el empleado que atiende al cliente
            ' Este campo podrá modificarse así que permitir esa interfase
            If EditMode = DataFormEditMode.AddNew Then
                ' On branch 5, a new sale takes its agent from the customer, and the combo still
                ' allows the agent to be changed.
                If My.Settings.Sucursal = 5 Then
                    Me.DataRowView.Row("Agente") = drCliente("Agente")
                    Me.cmbAgente.Value = drCliente("Agente")
                End If
            End If

            ' The customer is stored last so the comparisons above saw the previous one.
            ' _Categoria is reused for repricing and article lookups.
            _Cliente = Cliente
            _Categoria = drCliente("Categoria")
        Else
            _Cliente = String.Empty
            lblClienteDetalle.Text = String.Empty
            lblCondicion.Text = String.Empty
            lblDescuento.Text = String.Empty
        End If

        txtArticulo.Focus()

    End Sub


    ''' <summary>
    ''' The customer's fiscal data, as SetCustomerData put them together.
    ''' </summary>
    Private Sub lblClienteDetalle_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblClienteDetalle.DoubleClick
        Dim frm As New frmDetail
        frm.Data = _DireccionFiscal
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The terms label puts the default terms back on an editable sale, so the sale is paid when it
    ''' is processed.
    ''' </summary>
    Private Sub Label5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label5.Click
        If Me.AllowEdit Then lblCondicion.Text = ControlApp.ControlApplication.AppResources.GetString("TermsDefault")
    End Sub

    ''' <summary>
    ''' A new commission reprices the lines. Loading a sale binds the combo before its customer is
    ''' read, which reprices nothing.
    ''' </summary>
    Private Sub cmbComision_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbComision.ValueChanged
        ' Repricing uses the category saved by SetCustomerData, and only once a customer is set on
        ' an editable sale.
        If Me.AllowEdit AndAlso _Cliente <> String.Empty Then Me.CalculatePrices(_Categoria)
    End Sub

    Friend Sub OnSearchCustomerCommand()

        Dim OK As Boolean = True

        If Me.AllowEdit = False Then Exit Sub
        Dim FrmSearch As New ClientesSearchForm

        With FrmSearch
            .SearchMode = SearchModes.Filtered
            .PrimaryKeyName = Clientes.PrimaryKeyName
            ' The add-new flag follows the Read right, but EnableAddNew is set to False right
            ' after.
            .CanAddNew = ControlApp.ControlApplication.UserLogged.CanModuleByAssembly("Garnevik.PuntoVenta.Win.ClientesFolder", ModulePermission.Read)
            .EnableAddNew = False

            ' Search returns True when a customer was chosen, and that key then loads the
            ' customer.
            If (.Search("", "")) = OK Then
                Me.SetCustomerData(.ResultKey)
            End If

        End With

    End Sub

    ''' <summary>
    ''' Shows the chosen warehouse and decides whether delivery addresses apply. An empty or unknown
    ''' key clears the warehouse.
    ''' </summary>
    Private Sub SetWarehouseData(ByVal Almacen As String)
        Dim dtCatalogo As DataTable = Nothing
        Dim drFilas() As DataRow = Nothing
        Dim drFila As DataRow = Nothing

        If Almacen <> String.Empty Then
            dtCatalogo = ControlApp.ControlApplication.Catalogos.GetCatalog(CatalogoEnum.Almacenes)
            ' Single quotes are doubled so the key can be placed inside the DataTable.Select
            ' filter literal.
            drFilas = dtCatalogo.Select(Almacenes.PrimaryKeyName & " ='" & Almacen.Replace("'", "''") & "'")
            If drFilas.Length > 0 Then drFila = drFilas(0)

            If Not drFila Is Nothing Then
                _Almacen = Almacen

                lblAlmacen.Text = drFila("Almacen") & " - " & _
                    SqlValidators.doZeroStringIfDBNull(drFila("Nombre"))

                ' Delivery addresses are allowed when the warehouse belongs to another branch than
                ' this one, or when its code is "01".
                If My.Settings.Sucursal <> drFila("Sucursal") OrElse drFila("Almacen") = "01" _
                    Then
                    blnDireccionEntrega = True
                Else
                    blnDireccionEntrega = False
                End If
            Else
                _Almacen = String.Empty
                lblAlmacen.Text = String.Empty
            End If
        Else
            _Almacen = String.Empty
            lblAlmacen.Text = String.Empty
        End If

        ' The combo's state is recomputed against the current customer, since the customer may
        ' have been set before the warehouse.
        cmbDireccionEntrega.Enabled = (_Cliente <> My.Settings.ClienteDefault AndAlso blnDireccionEntrega)

    End Sub


    Friend Sub OnSearchWarehouseCommand()

        Dim OK As Boolean = True

        If Me.AllowEdit = False Then Exit Sub
        Dim FrmSearch As New AlmacenesSearchForm

        With FrmSearch
            .SearchMode = SearchModes.Incremental
            .PrimaryKeyName = Almacenes.PrimaryKeyName
            .CanAddNew = False

            If (.Search("", "")) = OK Then
                Me.SetWarehouseData(.ResultKey)
            End If

        End With

    End Sub

    ''' <summary>
    ''' Opens the article search limited to the sale's warehouse and adds the chosen article as a
    ''' line.
    ''' </summary>
    Friend Sub OnSearchArticuloCommand()

        Dim OK As Boolean = True

        If Me.AllowEdit = False Then Exit Sub

        Dim FrmSearch As New ArticulosSearchForm
        With FrmSearch
            .SearchMode = SearchModes.Filtered
            .CanAddNew = False
            .Almacen = _Almacen
            .PrimaryKeyName = Articulos.PrimaryKeyName

            If (.Search("", "")) = OK Then
                Me.AddDetalleVenta(.ResultKey)
            End If
        End With


    End Sub

    ''' <summary>
    ''' Looks up a typed or scanned code. No match shows a warning, one match is added directly, and
    ''' several matches open the search form preloaded with the results. In every case the box is
    ''' then cleared and refocused for the next code.
    ''' </summary>
    Private Sub SearchArticulo(ByVal Articulo As String)

        Dim OK As Boolean = True

        Cursor.Current = Cursors.WaitCursor

        ' 29/OCTUBRE/2008. MODIFICACION PARA ABATIR LAS BUSQUEDAS EN BASE DE DATOS CONSIDERANDO LAS DISTINTAS MODALIDADES DE ENTRADA

        Dim IArticulos As IDataClass = ArticuloFactory.Create(My.Settings.OperationMode, _
                                                                        My.Settings.AlmacenPrimario, _
                                                                        CStr(ListaPreciosMov), _
                                                                        _Categoria, _
                                                                        My.Settings.Sucursal, _
                                                                        My.Settings.WebServiceURL, _
                                                                        0)

        Dim Search As DataSet = IArticulos.GetDataSet(Articulo)

        Select Case Search.Tables(Articulos.TableName).Rows.Count
            Case 0
                ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("NoItemsWithCriteria") & Space(1) & txtArticulo.Text.Trim, "", ToolTipIcon.Warning)
            Case 1
                Me.AddDetalleVenta(Search.Tables(Articulos.TableName).Rows(0)(Articulos.PrimaryKeyName))
            Case Else
                Dim FrmSearch As New ArticulosSearchForm
                With FrmSearch
                    .SearchMode = SearchModes.Filtered
                    .Almacen = _Almacen
                    .CanAddNew = False

                    If (.Search(Search, Articulos.TableName, Articulos.PrimaryKeyName, Articulo)) = OK Then
                        Me.AddDetalleVenta(.ResultKey)
                    End If

                End With
        End Select

        Cursor.Current = Cursors.Default
        txtArticulo.Text = String.Empty
        txtArticulo.Focus()


    End Sub

    Private Sub txtArticulo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtArticulo.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' The typed or scanned code.
                If txtArticulo.Text.Trim <> String.Empty Then Me.SearchArticulo(txtArticulo.Text.Trim)
        End Select
    End Sub

    ''' <summary>
    ''' Asks for a user with line-discount rights. Only OK replaces the authorized user, the flag
    ''' and the limit. A cancelled dialog leaves them as they were, so GridEX_CellUpdated rejects
    ''' the discount.
    ''' </summary>
    Friend Sub OnAuthorizeCommand()
        Dim FrmAuto As New frmAuthorize
        With FrmAuto
            .Autorizacion = ControlApp.ControlApplication.AppResources.GetString("AuthorizationRequired")
            .TipoAutorizacion = TipoOperacion.Venta_DescuentoLinea
            .ID = PrimaryKey

            Select Case (.ShowDialog)
                Case DialogResult.OK
                    _AuthorizedUser = FrmAuto.Usuario
                    Me.blnOtorgaDescuento = _AuthorizedUser.modifica_descuentolinea
                    Me.dblPorcentaje = _AuthorizedUser.monto_descuentolinea
                    stpAutorizado.Text = ControlApp.ControlApplication.AppResources.GetString("AuthorizedBy") & Space(1) & _AuthorizedUser.nombre
            End Select
        End With
        ' The dialog is disposed once the user's data has been copied out.
        FrmAuto.Dispose()

    End Sub

End Class
