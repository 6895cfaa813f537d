' Edits one user record: it loads the row by key, binds its fields to the form, checks the
' required inputs and saves through a user data-access object built from the application settings.
' SetDataSource must run before SetBinding, because SetBinding binds to DataSet and reads
' DataRowView. For an existing user, the permission and report grids bind to child tables of the
' same DataSet, so a single save call carries them. ValidateData writes the key into the row and
' runs the control Validating handlers. SaveData then picks the save call by edit mode.
Option Explicit On 

Imports System.ComponentModel
Imports Garnevik.PuntoVenta.Library
Imports Janus.Windows.GridEX

Public NotInheritable Class UsuariosDataControl
    Inherits DataControl

    ''' <summary>
    ''' Each data-access object is built once, when the control is created, from the operation mode
    ''' and web service URL settings; the agent object also takes the branch setting.
    ''' </summary>
    Private _IUsuario As IDataClass = Garnevik.PuntoVenta.Library.Configuration.UsuarioFactory.Create(My.Settings.OperationMode, My.Settings.WebServiceURL)
    Private IAgente As IDataClass = Garnevik.PuntoVenta.Library.Logistics.AgenteFactory.Create(My.Settings.OperationMode, My.Settings.Sucursal, My.Settings.WebServiceURL)
    Private IGrupoUsuario As IDataClass = Garnevik.PuntoVenta.Library.Configuration.GrupoUsuarioFactory.Create(My.Settings.OperationMode, My.Settings.WebServiceURL)

    ''' <summary>
    ''' Fills both combos with every agent and every group, since the condition passed is always
    ''' true, using each table's value and display members.
    ''' </summary>
    Protected Overrides Sub LoadCombos()
        With ControlApp.ControlApplication.Catalogos
            ControlApp.LoadCombo(cmbAgente, IAgente.GetDataSet("1=1").Tables(Common.Logistics.Agentes.TableName), _
                        Common.Logistics.Agentes.ValueMember, Common.Logistics.Agentes.DisplayMember)

            ControlApp.LoadCombo(cmbGruposUsuario, IGrupoUsuario.GetDataSet("1=1").Tables(Common.Configuration.GruposUsuario.TableName), _
                        Common.Configuration.GruposUsuario.ValueMember, Common.Configuration.GruposUsuario.DisplayMember)
        End With
    End Sub

    ''' <summary>
    ''' PrimaryKey is kept for later: ValidateData copies it into the row, SaveData saves under it
    ''' and CellUpdated stamps it into granted grid rows.
    ''' </summary>
    Public Overrides Sub SetDataSource(ByVal PrimaryKey As String)
        DataSet = _IUsuario.GetRecord(PrimaryKey)
        Me.PrimaryKey = PrimaryKey
    End Sub

    Public Overrides Sub SetBinding()
        ' The combos are filled before the Value bindings below are attached to them.
        LoadCombos()
        DataMember = Common.Configuration.Usuarios.TableName

        AddBinding(txtNombre, "Text", "nombre", "")
        AddBinding(txtLogin, "Text", "login", "")
        AddBinding(txtPassword, "Text", "password", "")
        AddBinding(cmbGruposUsuario, "Value", "clv_grupousuario", "")
        AddBinding(cmbAgente, "Value", "agente", "")

        AddBinding(chkHabilitado, "BindableValue", "habilitado", "")
        AddBinding(chkCambiaPassword, "BindableValue", "cambia_password", "")
        AddBinding(chkRequiereCambiar, "BindableValue", "requiere_cambiarpassword", "")

        AddBinding(chkModificaDescuentoLinea, "BindableValue", "modifica_descuentolinea", "")
        AddBinding(numMontoDescuentoLinea, "Value", "monto_descuentolinea", "")
        AddBinding(chkImprimeFacturas, "BindableValue", "imprime_facturas", "")
        AddBinding(chkGenerarPedidos, "BindableValue", "genera_pedidos", "")
        AddBinding(chkAplicaDevoluciones, "BindableValue", "aplica_devoluciones", "")
        AddBinding(chkAplicaNotas, "BindableValue", "aplica_notas", "")
        AddBinding(chkAplicaFacturas, "BindableValue", "aplica_facturas", "")
        AddBinding(chkAplicaPedidos, "BindableValue", "aplica_pedidos", "")
        AddBinding(chkAplicaCotizaciones, "BindableValue", "aplica_cotizaciones", "")

        AddBinding(chkAutorizaFletes, "BindableValue", "autoriza_fletes", "")
        AddBinding(chkPriceSelector, "BindableValue", "selector_precios", "")

        ' A new user gets a fresh row through the currency manager. The permission and report tabs
        ' are hidden, so their grids are never bound in this mode.
        If EditMode = DataFormEditMode.AddNew Then
            CurrencyManager.AddNew()

            uitPermisos.TabVisible = False
            uitReportes.TabVisible = False
        Else
            With grdPermisosXUsuario
                .DataSource = DataSet
                .DataMember = Common.Configuration.PermisosXUsuario.TableName
                .MoveFirst()
            End With
            With grdReportesXUsuario
                .DataSource = DataSet
                .DataMember = Common.Configuration.ReportesXUsuario.TableName
                .MoveFirst()
            End With

            ' The photo is stored as bytes in the foto column; a null value shows the picture
            ' box's initial image instead.
            If Not IsDBNull(DataRowView("foto")) Then
                picFoto.Image = Common.ImageManagement.GetImageFromByte(DataRowView("foto"))
            Else
                picFoto.Image = picFoto.InitialImage
            End If
        End If
    End Sub

    Public Overrides Function SaveData() As Boolean
        ' Pushes any pending edit from the bound controls into the row, so the save sees the
        ' latest values.
        CurrencyManager.EndCurrentEdit()

        ' Delete mode sends the whole DataSet. Every other mode saves under the key given to
        ' SetDataSource.
        Select Case EditMode
            Case DataFormEditMode.Delete
                _IUsuario.SaveDataSet(DataSet)
            Case Else
                _IUsuario.SaveRecord(PrimaryKey, DataSet)
        End Select

        Return True
    End Function

    Public Overrides Function ValidateData() As Boolean
        ' The key is written before validation so a new row carries the key given to
        ' SetDataSource. ValidateChildren raises the Validating handlers below, and any handler
        ' that cancels makes it return False.
        DataRowView.Row(Common.Configuration.Usuarios.PrimaryKeyName) = PrimaryKey
        Return ValidateChildren()
    End Function

    Private Sub txtNombre_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles txtNombre.Validating
        ' Whitespace alone counts as empty. Setting e.Cancel keeps focus on the box, and an empty
        ' error string clears the error icon once the value is valid.
        If txtNombre.Text.Trim() = String.Empty Then
            ErrorProvider1.SetError(txtNombre, ControlApp.ControlApplication.AppResources.GetString("RequiredName"))
            e.Cancel = True
        Else
            ErrorProvider1.SetError(txtNombre, String.Empty)
        End If
    End Sub

    Private Sub txtLogin_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles txtLogin.Validating
        If txtLogin.Text.Trim() = String.Empty Then
            ErrorProvider1.SetError(txtLogin, ControlApp.ControlApplication.AppResources.GetString("RequiredLogin"))
            e.Cancel = True
        Else
            ErrorProvider1.SetError(txtLogin, String.Empty)
        End If
    End Sub

    Private Sub txtPassword_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles txtPassword.Validating
        If txtPassword.Text.Trim() = String.Empty Then
            ErrorProvider1.SetError(txtPassword, ControlApp.ControlApplication.AppResources.GetString("RequiredPassword"))
            e.Cancel = True
        Else
            ErrorProvider1.SetError(txtPassword, String.Empty)
        End If
    End Sub

    Private Sub cmbGruposUsuario_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles cmbGruposUsuario.Validating
        ' SelectedIndex is -1 when no item is chosen, so a group is required.
        If cmbGruposUsuario.SelectedIndex = -1 Then
            ErrorProvider1.SetError(cmbGruposUsuario, ControlApp.ControlApplication.AppResources.GetString("RequiredGroup"))
            e.Cancel = True
        Else
            ErrorProvider1.SetError(cmbGruposUsuario, String.Empty)
        End If
    End Sub

    Private Sub cmbAgente_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles cmbAgente.Validating
        ' An agent is required in the same way as the group.
        If cmbAgente.SelectedIndex = -1 Then
            ErrorProvider1.SetError(cmbAgente, ControlApp.ControlApplication.AppResources.GetString("RequiredAgent"))
            e.Cancel = True
        Else
            ErrorProvider1.SetError(cmbAgente, String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Both grids share this handler. When the permiso column (matched case-insensitively) is
    ''' checked, the row's user key cell gets PrimaryKey; when it is unchecked, that cell gets -1.
    ''' For example, unticking a report for user 7 changes its key cell from 7 to -1. Edits to any
    ''' other column leave the row unchanged.
    ''' </summary>
    Private Sub CellUpdated(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles grdPermisosXUsuario.CellUpdated, grdReportesXUsuario.CellUpdated
        Dim row As GridEXRow
        row = CType(sender, Janus.Windows.GridEX.GridEX).GetRow

        If LCase(e.Column.Key) = "permiso" Then
            Select Case row.Cells(e.Column.Key).Value
                Case True
                    row.Cells(Common.Configuration.Usuarios.PrimaryKeyName).Value = PrimaryKey
                Case False
                    row.Cells(Common.Configuration.Usuarios.PrimaryKeyName).Value = -1
            End Select
        End If
    End Sub

    Private Sub chkModificaDescuentoLinea_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkModificaDescuentoLinea.CheckedChanged
        ' The line-discount amount can be edited only while its checkbox is ticked.
        numMontoDescuentoLinea.Enabled = chkModificaDescuentoLinea.Checked
    End Sub

    Private Sub commandManager_CommandClick(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles commandManager.CommandClick
        ' Toolbar commands are matched by key, and only the load and delete image commands act.
        Select Case e.Command.Key
            Case cmdLoad.Key
                LoadImage()
            Case cmdDelete.Key
                DeleteImage()
        End Select
    End Sub

    Private Sub LoadImage()
        ' A cancelled dialog or an empty file name leaves both the picture and the row unchanged.
        If OpenFotoFileDialog.ShowDialog = DialogResult.OK AndAlso OpenFotoFileDialog.FileName <> String.Empty Then
            Dim i() As Byte = Nothing
            picFoto.Image = Common.ImageManagement.GetImageFromPath(OpenFotoFileDialog.FileName, i)
            ' The row gets the byte array held in i after the image is read, which is the value
            ' SetBinding later turns back into a picture.
            DataRowView.Row("foto") = i
        End If
    End Sub

    Private Sub DeleteImage()
        picFoto.Image = picFoto.InitialImage
        ' Storing DBNull matches the null check in SetBinding, so the next load also shows the
        ' initial image.
        DataRowView.Row("foto") = DBNull.Value
    End Sub

End Class
