' Edits one client record in a Windows Forms data control: it loads the client's DataSet through a
' factory-built data object, binds the form fields and a delivery-address grid to it, and writes
' it back when saved. The host is expected to call SetDataSource, then SetBinding, then
' ValidateData and SaveData. PrimaryKey, DataSet and dsAsociado are shared by these steps and by
' the event handlers. VIP clients also get a grid of associates, with fingerprints taken through
' frmEnroll. Postal codes, in the form and in the grid, are completed through
' AutoCompletaCodigoPostal, and an active VIP's email is changed through a separate dialog.
Imports Garnevik.Controls.DynamicControls
Imports Garnevik.PuntoVenta.Library
Imports Garnevik.PuntoVenta.Library.Common
Imports Garnevik.PuntoVenta.Library.Common.Logistics
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Janus.Windows.GridEX


Public NotInheritable Class ClientesDataControl
    Inherits DataControl

    ''' <summary>
    ''' Built once per control from the application settings. The rest of the class also casts this
    ''' object to IAsociado, ISearchable and ILealtad, so the factory's result must implement all of
    ''' them, or those CType calls throw InvalidCastException.
    ''' </summary>
    Private ICliente As IDataClass = Library.Logistics.ClienteFactory.Create(My.Settings.OperationMode, My.Settings.Sucursal, My.Settings.WebServiceURL)
    ''' <summary>
    ''' Associates of the current client. It stays Nothing unless SetBinding ran in Edit mode for a
    ''' VIP client, and SaveData and the associate handlers rely on that.
    ''' </summary>
    Private dsAsociado As DataSet = Nothing


#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

    ''' <summary>
    ''' Must run before SetBinding. The stored key is used later by SaveData, by GetAsociado, and to
    ''' stamp new delivery-address and associate rows.
    ''' </summary>
    Public Overrides Sub SetDataSource(ByVal PrimaryKey As String)
        Me.DataSet = ICliente.GetRecord(PrimaryKey)
        Me.PrimaryKey = PrimaryKey
    End Sub

    ''' <summary>
    ''' Called from SetBinding so the state list exists before cmbEstados is bound to the Estado
    ''' column.
    ''' </summary>
    Protected Overrides Sub LoadCombos()
        MyBase.LoadCombos()
        With ControlApplication.Catalogos
            LoadCombo(Me.cmbEstados, .GetCatalog(CatalogoEnum.Estados), Library.Common.Catalogs.Estados.ValueMember, Library.Common.Catalogs.Estados.DisplayMember)
        End With
    End Sub

    ''' <summary>
    ''' Reads the first row of the Clientes table, so a record must already be loaded. A DBNull
    ''' TarjetaActiva counts as False.
    ''' </summary>
    Public ReadOnly Property VIPActivo() As Boolean
        Get
            Return CType(SqlValidators.doFalseIfDBNull(DataSet.Tables(Clientes.TableName).Rows(0)("TarjetaActiva")), Boolean)
        End Get
    End Property

    ''' <summary>
    ''' False only when the converted Tarjeta value equals String.Empty; any other value, including
    ''' what a DBNull converts to, gives True.
    ''' </summary>
    Public ReadOnly Property EsVIP() As Boolean
        Get
            If SqlValidators.doZeroStringIfDBNull(DataSet.Tables(Clientes.TableName).Rows(0)("Tarjeta")) = String.Empty Then Return False
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Same first-row read as EsVIP, returned as text.
    ''' </summary>
    Public ReadOnly Property Tarjeta() As String
        Get
            Return CType(SqlValidators.doZeroStringIfDBNull(DataSet.Tables(Clientes.TableName).Rows(0)("Tarjeta")), String)
        End Get
    End Property

    ''' <summary>
    ''' Runs in a fixed order: combos first, then the simple bindings, then the Edit-only VIP and
    ''' email setup, then the address grid, and CurrencyManager.AddNew last so a new record gets a
    ''' fresh bound row.
    ''' </summary>
    Public Overrides Sub SetBinding()
        Me.LoadCombos()
        Me.DataMember = Clientes.TableName
        Me.AddBinding(Me.txtCliente, "Text", "Cliente", "")
        Me.AddBinding(Me.txtNombre, "Text", "Nombre", "")
        Me.AddBinding(Me.lblEstatus, "Text", "Estatus", "")
        Me.AddBinding(Me.txtRFC, "Text", "RFC", "")
        Me.AddBinding(Me.txtCURP, "Text", "CURP", "")
        Me.AddBinding(lblCondicion, "Text", "Condicion", "")
        Me.AddBinding(lblDescuento, "Text", "Descuento", "")
        Me.AddBinding(lblCategoria, "Text", "Categoria", "")

        Me.AddBinding(lblTarjeta, "Text", "Tarjeta", "")

        ' The Asociados tab opens only when editing an existing VIP client; in AddNew or Delete
        ' mode it stays disabled.
        tabClientes.TabPages.Item("Asociados").Enabled = (Me.EditMode = DataFormEditMode.Edit AndAlso Me.DataRowView("Categoria") = CategoriaCliente.VIP.ToString)

        If Me.EditMode = DataFormEditMode.Edit Then
            If Not SqlValidators.doFalseIfDBNull(Me.DataRowView("TarjetaActiva")) Then
                ' An inactive card keeps its number visible but struck through, added on top of
                ' the label's current font style.
                Me.lblTarjeta.Font = New Font(lblTarjeta.Font, Me.lblTarjeta.Font.Style Or FontStyle.Strikeout)
            End If

            If Me.DataRowView("Categoria") = CategoriaCliente.VIP.ToString Then
                ' Loaded only here, so dsAsociado is non-Nothing exactly when a VIP client is
                ' being edited. SaveData uses that to decide whether to send associates.
                dsAsociado = CType(Me.ICliente, Library.IAsociado).GetAsociado(Me.PrimaryKey)
                With grdAsociados
                    .DataSource = dsAsociado
                    .DataMember = Clientes.AsociadosTableName
                End With

                ' The enroll button stays usable while the associates are fewer than
                ' PersonasAutorizadas. For example, with 2 rows and 3 authorized it is enabled;
                ' after a third row is added it turns off.
                Me.cmdBiometrico.Enabled = CType(dsAsociado.Tables(Library.Common.Logistics.Clientes.AsociadosTableName).Rows.Count < Me.DataRowView("PersonasAutorizadas"), Boolean)
            End If

            ' With an active card, the email is shown read-only in lblEmailActivo and changed only
            ' through btnEmailCliente. Otherwise txtEmail is shown for direct editing. Both
            ' controls end up bound to Email, because of the binding further down.
            If VIPActivo Then
                Me.AddBinding(Me.lblEmailActivo, "Text", "Email", "")
                Me.btnEmailCliente.Visible = True
                Me.lblEmailActivo.Visible = True
                Me.txtEmail.Visible = False
            Else
                Me.btnEmailCliente.Visible = False
                Me.lblEmailActivo.Visible = False
                Me.txtEmail.Visible = True

            End If

        End If

        Me.AddBinding(txtContacto, "Text", "Contacto", "")
        Me.AddBinding(txtEmail, "Text", "Email", "")

        Me.AddBinding(lblEmailStatus, "Text", "EmailStatus", "")


        Me.AddBinding(chkPermissionBase, "BindableValue", "PermissionBase", "")
        Me.AddBinding(txtDireccion, "Text", "Direccion", "")
        Me.AddBinding(txtCodigoPostal, "Text", "CodigoPostal", "")
        Me.AddBinding(txtDelegacion, "Text", "Delegacion", "")
        Me.AddBinding(txtColonia, "Text", "Colonia", "")

        Me.AddBinding(txtPoblacion, "Text", "Poblacion", "")
        Me.AddBinding(cmbEstados, "Value", "Estado", "")
        Me.AddBinding(lblPais, "Text", "Pais", "")

        Me.AddBinding(txtTelefonos, "Text", "Telefonos", "")
        Me.AddBinding(txtCelular, "Text", "Celular", "")
        Me.AddBinding(txtFax, "Text", "Fax", "")

        Me.AddBinding(chkPedirTono, "BindableValue", "PedirTono", "")

        With grdDireccionesEntrega
            .DataSource = Me.DataSet
            .DataMember = Library.Common.Logistics.DireccionesEntrega.TableName

            ' The grid's state dropdown reads from the shared catalog dataset, not from the
            ' client's DataSet.
            CType(.DropDowns(Library.Common.Catalogs.Estados.TableName), GridEX).SetDataBinding(ControlApplication.Catalogos.dsCatalogos, Library.Common.Catalogs.Estados.TableName)

            ' The grid shows only rows that pass the grid's stored filter named RealAddress; other
            ' rows of the table stay in the DataSet but are hidden.
            .RootTable.FilterCondition = .RootTable.StoredFilters("RealAddress")
        End With

        If Me.EditMode = DataFormEditMode.AddNew Then
            CurrencyManager.AddNew()
        End If

    End Sub

    Public Overrides Function SaveData() As Boolean
        ' Pushes any pending edit in the bound controls into the DataSet before it is sent, so the
        ' last typed value is not lost.
        CurrencyManager.EndCurrentEdit()
        Select Case Me.EditMode
            Case DataFormEditMode.Delete

                ' In Delete mode the whole DataSet goes through SaveDataSet, and associates are
                ' not touched.
                ICliente.SaveDataSet(Me.DataSet)
            Case Else
                ICliente.SaveRecord(Me.PrimaryKey, Me.DataSet)

                If dsAsociado IsNot Nothing Then
                    ' Associates are sent after the client record, and only when they were loaded
                    ' for a VIP edit.
                    CType(Me.ICliente, IAsociado).EnrolaAsociadio(dsAsociado)
                End If
        End Select

        Return True

    End Function

    ''' <summary>
    ''' In AddNew mode it first fills fixed defaults into the bound controls, then checks for
    ''' duplicates, and finally runs the child Validating handlers.
    ''' </summary>
    Public Overrides Function ValidateData() As Boolean
        Select Case Me.EditMode
            Case DataFormEditMode.AddNew
                Me.txtCliente.Text = "NEW"
                Me.lblEstatus.Text = "ALTA"
                Me.lblCondicion.Text = ControlApplication.AppResources.GetString("TermsDefault")
                Me.lblPais.Text = ControlApplication.AppResources.GetString("CountryDefault") 'goes to pais
        End Select


        Dim msg As String = String.Empty
        ' Looks up the trimmed RFC for this branch, excluding the current key. When Exists returns
        ' False, the message it filled in is shown and saving stops.
        If Not CType(ICliente, ISearchable).Exists(Me.txtRFC.Text.Trim(), Me.PrimaryKey, msg, My.Settings.Sucursal) Then
            ControlApplication.BallonMsg(msg & vbCrLf & "No se puede insertar clientes duplicados", "Cliente Duplicado", ToolTipIcon.Error)
            Return False
        End If

        ' ValidateChildren raises Validating on the child controls and returns False if any
        ' handler cancels. Among the handlers here, only the name check sets e.Cancel.
        Return ValidateChildren()

    End Function

    ''' <summary>
    ''' A blank or whitespace-only name shows the error and cancels, which keeps focus in the field.
    ''' </summary>
    Private Sub txtNombre_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtNombre.Validating
        If String.IsNullOrEmpty(Me.txtNombre.Text.Trim()) Then
            Me.ErrorProvider1.SetError(Me.txtNombre, ControlApplication.AppResources.GetString("RequiredName"))
            e.Cancel = True
        Else
            Me.ErrorProvider1.SetError(Me.txtNombre, String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' This check and the similar ones that follow only show or clear the error icon. They leave
    ''' e.Cancel untouched, so they never block focus changes or ValidateChildren.
    ''' </summary>
    Private Sub txtDireccion_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDireccion.Validating
        If String.IsNullOrEmpty(Me.txtDireccion.Text.Trim()) Then
            Me.ErrorProvider1.SetError(Me.txtDireccion, ControlApplication.AppResources.GetString("RequiredAddress"))
        Else
            Me.ErrorProvider1.SetError(Me.txtDireccion, String.Empty)
        End If
    End Sub

    Private Sub txtCodigoPostal_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCodigoPostal.Validating
        If String.IsNullOrEmpty(Me.txtCodigoPostal.Text.Trim()) Then
            Me.ErrorProvider1.SetError(Me.txtCodigoPostal, ControlApplication.AppResources.GetString("RequiredZipCode"))
        Else
            Me.ErrorProvider1.SetError(Me.txtCodigoPostal, String.Empty)
        End If
    End Sub

    Private Sub txtColonia_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtColonia.Validating
        If String.IsNullOrEmpty(Me.txtColonia.Text.Trim()) Then
            Me.ErrorProvider1.SetError(Me.txtColonia, ControlApplication.AppResources.GetString("RequiredNeighborhood"))
        Else
            Me.ErrorProvider1.SetError(Me.txtColonia, String.Empty)
        End If
    End Sub

    Private Sub txtDelegacion_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDelegacion.Validating
        If String.IsNullOrEmpty(Me.txtDelegacion.Text.Trim()) Then
            Me.ErrorProvider1.SetError(Me.txtDelegacion, ControlApplication.AppResources.GetString("RequiredMunicipality"))
        Else
            Me.ErrorProvider1.SetError(Me.txtDelegacion, String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' SelectedIndex -1 means no state is chosen from the list.
    ''' </summary>
    Private Sub cmbEstados_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbEstados.Validating
        If Me.cmbEstados.SelectedIndex = -1 Then
            Me.ErrorProvider1.SetError(Me.cmbEstados, ControlApplication.AppResources.GetString("RequiredState"))
        Else
            Me.ErrorProvider1.SetError(Me.cmbEstados, String.Empty)
        End If
    End Sub

    Private Sub txtTelefonos_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtTelefonos.Validating
        If String.IsNullOrEmpty(Me.txtTelefonos.Text.Trim()) Then
            Me.ErrorProvider1.SetError(Me.txtTelefonos, ControlApplication.AppResources.GetString("RequiredPhone"))
        Else
            Me.ErrorProvider1.SetError(Me.txtTelefonos, String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Shares the RequiredPhone message with the main phone field.
    ''' </summary>
    Private Sub txtCelular_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCelular.Validating
        If String.IsNullOrEmpty(Me.txtCelular.Text.Trim()) Then
            Me.ErrorProvider1.SetError(Me.txtCelular, ControlApplication.AppResources.GetString("RequiredPhone"))
        Else
            Me.ErrorProvider1.SetError(Me.txtCelular, String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' An empty email is accepted. Non-empty text is flagged only when MailAddress cannot parse it.
    ''' </summary>
    Private Sub txtEmail_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtEmail.Validating
        If Not String.IsNullOrEmpty(Me.txtEmail.Text.Trim()) Then
            If Not IsValidEmailFormat(Me.txtEmail.Text.Trim()) Then
                Me.ErrorProvider1.SetError(Me.txtEmail, ControlApplication.AppResources.GetString("InvalidEmail"))
            Else
                Me.ErrorProvider1.SetError(Me.txtEmail, String.Empty)
            End If
        Else
            Me.ErrorProvider1.SetError(Me.txtEmail, String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Relies on the System.Net.Mail.MailAddress constructor throwing FormatException for malformed
    ''' text. Only that exception is caught, so callers check for empty text first.
    ''' </summary>
    Private Function IsValidEmailFormat(ByVal address As String) As Boolean

        Try
            Dim newAddress As New System.Net.Mail.MailAddress(address)
        Catch ex As FormatException
            Return False
        End Try
        Return True

    End Function


    ''' <summary>
    ''' Fills key columns when the grid commits its new-record row, since the user does not type
    ''' them.
    ''' </summary>
    Private Sub grdDireccionesEntrega_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles grdDireccionesEntrega.AddingRecord
        With CType(sender, GridEX)
            Dim row As GridEXRow = .GetRow
            If row.RowType = RowType.NewRecord Then
                ' The new ID is the sum of the grid's ID column plus one. For example, existing
                ' IDs 1 and 2 sum to 3, so the new row gets 4. With no rows, DBNull becomes 0 and
                ' the first ID is 1.
                row.Cells("ID").Value = SqlValidators.doZeroIfDBNull(grdDireccionesEntrega.GetTotal(grdDireccionesEntrega.RootTable.Columns("ID"), AggregateFunction.Sum)) + 1
                row.Cells(Clientes.PrimaryKeyName).Value = Me.PrimaryKey
                row.Cells("Pais").Value = "USA"
                ' A PedirTono left as DBNull is stored as False; any value the user set is kept.
                row.Cells("PedirTono").Value = IIf(IsDBNull(row.Cells("PedirTono").Value), False, row.Cells("PedirTono").Value)
            End If
        End With
    End Sub

    ''' <summary>
    ''' A blank postal code triggers no lookup. Otherwise the trimmed code is written back to the
    ''' box before the lookup runs.
    ''' </summary>
    Private Sub txtCodigoPostal_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoPostal.Leave
        Dim validarCodigoPostalObtenido As Boolean = (Me.txtCodigoPostal.Text.Trim() <> String.Empty)

        If validarCodigoPostalObtenido Then
            Me.txtCodigoPostal.Text = Me.txtCodigoPostal.Text.Trim()
            AutoCompletaCodigoPostal(Me.txtCodigoPostal.Text, Me.ICliente, Me.txtColonia.Text, Me.txtDelegacion.Text, Me.txtPoblacion.Text, Me.cmbEstados.Text, True)
        End If
    End Sub

    ''' <summary>
    ''' One handler serves four address controls, so F6 in any of them starts the postal-code lookup
    ''' with the current field values. Unlike the Leave handler, it does not skip a blank code.
    ''' </summary>
    Private Sub txtDireccion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbEstados.KeyDown, txtColonia.KeyDown, txtCodigoPostal.KeyDown, txtDelegacion.KeyDown
        Select Case e.KeyCode
            Case Keys.F6
                AutoCompletaCodigoPostal(txtCodigoPostal.Text, ICliente, txtColonia.Text, txtDelegacion.Text, txtPoblacion.Text, cmbEstados.Text, False)
        End Select
    End Sub

    Private Sub grdDireccionesEntrega_CellEdited(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles grdDireccionesEntrega.CellEdited
        Dim row As GridEXRow = grdDireccionesEntrega.GetRow
        Select Case e.Column.Key
            Case "CodigoPostal"
                ' Checks for DBNull before CType to String, because converting DBNull to String
                ' throws. Blank codes are then skipped.
                If Not IsDBNull(row.Cells(e.Column.Key).Value) Then
                    If CType(row.Cells(e.Column.Key).Value, String).Trim() <> String.Empty Then
                        AutoCompletaCodigoPostal(row.Cells(e.Column.Key).Value, ICliente, row.Cells("Colonia").Value, row.Cells("Delegacion").Value, row.Cells("Poblacion").Value, row.Cells("Estado").Value, False)
                    End If
                End If
        End Select
    End Sub

    Private Sub grdDireccionesEntrega_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdDireccionesEntrega.KeyDown
        Dim row As GridEXRow = grdDireccionesEntrega.GetRow

        Select Case e.KeyCode
            Case Keys.F6
                ' GetRow can return Nothing when the grid has no current row, so that is checked
                ' before reading cells.
                If row IsNot Nothing AndAlso Not IsDBNull(row.Cells("CodigoPostal").Value) Then
                    If CType(row.Cells("CodigoPostal").Value, String).Trim() <> String.Empty Then
                        AutoCompletaCodigoPostal(row.Cells("CodigoPostal").Value, ICliente, row.Cells("Colonia").Value, row.Cells("Delegacion").Value, row.Cells("Poblacion").Value, row.Cells("Estado").Value, False)
                    End If
                End If
        End Select
    End Sub

    Private Sub cmdBiometrico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBiometrico.Click
        ' A fingerprint cannot be enrolled without a name for it; focus returns to the name box.
        If txtAsociado.Text.Trim() = String.Empty Then
            ControlApplication.BallonMsg("No es posible enrolar una huella digital sin establecer el nombre correspondiente", "", ToolTipIcon.Warning)
            txtAsociado.Focus()
            Exit Sub
        End If

        Using frm As New frmEnroll

            Select Case frm.ShowDialog()
                Case DialogResult.OK
                    ' A new associate row is added to dsAsociado only when the dialog returns OK.
                    ' It is linked to the current client and stamped with the enrolling user and
                    ' the current time.
                    Dim row As DataRow = dsAsociado.Tables(Clientes.AsociadosTableName).NewRow
                    row("clv_fingerprint") = -1
                    row("cliente") = Me.PrimaryKey
                    row("nombre") = Me.txtAsociado.Text.Trim
                    row("fingerprint") = frm.mTemplate
                    row("clv_usuario") = frm.clv_usuario
                    row("fecha") = Now
                    dsAsociado.Tables(Clientes.AsociadosTableName).Rows.Add(row)
                    Me.txtAsociado.Text = ""
                Case Else
                    Me.txtAsociado.Text = String.Empty
                    Exit Sub
            End Select
        End Using

        ' Recomputes the enrollment limit after the new row, using the same rule as in SetBinding.
        Me.cmdBiometrico.Enabled = CType(dsAsociado.Tables(Clientes.AsociadosTableName).Rows.Count < Me.DataRowView("PersonasAutorizadas"), Boolean)

    End Sub

    Private Sub grdAsociados_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdAsociados.DoubleClick
        ' Re-enrollment starts only from a double-click on a cell or the filter row, not on
        ' headers or empty space.
        Select Case Me.grdAsociados.HitTest
            Case GridArea.Cell, GridArea.FilterRow
                Cursor.Current = Cursors.WaitCursor
                Using frm As New frmEnroll

                    Select Case frm.ShowDialog()
                        Case DialogResult.OK
                            Dim row As GridEXRow = Me.grdAsociados.GetRow
                            ' Replaces the fingerprint and enrolling user of the grid's current
                            ' row in place; no new row is added.
                            row.Cells("fingerprint").Value = frm.mTemplate
                            row.Cells("clv_usuario").Value = frm.clv_usuario
                        Case Else
                            Exit Sub
                    End Select
                End Using
                ' Commits the grid's edited cells to dsAsociado so SaveData sends the new
                ' template.
                Me.grdAsociados.UpdateData()
        End Select
    End Sub

    Private Sub grdAsociados_RecordsDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdAsociados.RecordsDeleted
        ' Deleting associates can bring the count back under PersonasAutorizadas, so the enroll
        ' button is re-evaluated.
        Me.cmdBiometrico.Enabled = CType(dsAsociado.Tables(Clientes.AsociadosTableName).Rows.Count < Me.DataRowView("PersonasAutorizadas"), Boolean)
    End Sub

    ''' <summary>
    ''' Changes an active VIP's email through ILealtad.ReactivaMembresia. The user must confirm
    ''' first, and the shown label is updated only on success.
    ''' </summary>
    Private Sub btnEmailCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmailCliente.Click
        Using frm As New frmClienteEmail
            ' The dialog opens with the current address, ready to edit.
            frm.txtNewEmail.Text = lblEmailActivo.Text

            Select Case frm.ShowDialog()
                Case DialogResult.OK And Not String.IsNullOrEmpty(frm.txtNewEmail.Text)
                    If IsValidEmailFormat(frm.txtNewEmail.Text) Then
                        If MessageBox.Show(ControlApplication.AppResources.GetString("ClientEmailMsgBox"), String.Empty, MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                            Dim msg As String = String.Empty

                            'Habilitar cursor en forma de espera
                            Cursor.Current = Cursors.WaitCursor
                            ' On failure, ReactivaMembresia fills msg, which is shown as an error;
                            ' in both outcomes the cursor is reset.
                            If CType(ICliente, ILealtad).ReactivaMembresia(Me.txtCliente.Text, frm.txtNewEmail.Text, msg) Then

                                ' Only the label's text changes here. The bound Email column is
                                ' not written directly by this handler.
                                Me.lblEmailActivo.Text = frm.txtNewEmail.Text
                                Me.lblEmailActivo.Refresh()

                                MessageBox.Show(ControlApplication.AppResources.GetString("ClientEmailVIPChanged"), String.Empty, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Cursor.Current = Cursors.Default
                            Else
                                MessageBox.Show(msg, String.Empty, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Cursor.Current = Cursors.Default
                            End If
                        End If
                    Else
                        MessageBox.Show(ControlApplication.AppResources.GetString("InvalidEmail"), String.Empty, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
            End Select
        End Using
    End Sub

End Class
