''' <summary>
''' Edits one user-group record: SetDataSource fetches the group's DataSet by key, and SetBinding
''' binds the header controls and the permission and report grids to tables of that DataSet.
''' ValidateData stamps the key and runs control validation, and SaveData commits the DataSet and
''' sends it back through the data object. SetDataSource must run before SetBinding, because the
''' bindings and grids read DataSet. DataSet, PrimaryKey and EditMode are shared by loading, saving
''' and the grid handler.
''' </summary>
Public NotInheritable Class GruposUsuarioDataControl
    Inherits DataControl

#Region " Declaraciones "
    ''' <summary>
    ''' Built once per instance from the OperationMode and WebServiceURL settings; every load and
    ''' save in this control goes through it.
    ''' </summary>
    Dim IGrupoUsuario As Library.IDataClass = _
          Library.Configuration.GrupoUsuarioFactory.Create( _
                My.Settings.OperationMode, My.Settings.WebServiceURL)
#End Region

#Region " Sobrecarga de Métodos y Eventos "
    Public Sub New()
        ' Llamada necesaria para el Diseñador.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The key is kept so that ValidateData, SaveData and the grid handler can write it into rows
    ''' later.
    ''' </summary>
    Public Overrides Sub SetDataSource(ByVal PrimaryKey As String)
        DataSet = IGrupoUsuario.GetRecord(PrimaryKey)
        Me.PrimaryKey = PrimaryKey
    End Sub

    Public Overrides Sub SetBinding()
        LoadCombos()

        DataMember = Library.Common.Configuration.GruposUsuario.TableName
        AddBinding(txtGrupoUsuario, "Text", "grupousuario", "")
        AddBinding(chkModificaDescuentoLinea, "BindableValue", "modifica_descuentolinea", "") 'BindableValue interpreta automaticamente True/False tal y como viene en el dataset, si se utilza Checked-Unchecked entonces se debe comparar con valores de cheked unchecked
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

        ' Both grids share the header's DataSet, so a single save carries the group row and its
        ' permission and report rows together.
        With grdPermisosXGrupoUsuario
            .DataSource = DataSet
            .DataMember = Library.Common.Configuration.PermisosXGrupoUsuario.TableName
            .MoveFirst()
        End With

        With grdReportesXGrupoUsuario
            .DataSource = DataSet
            .DataMember = Library.Common.Configuration.ReportesXGrupoUsuario.TableName
            .MoveFirst()
        End With

        ' In add mode a new row is appended only after the bindings exist, so the bound controls
        ' start on that empty row.
        If EditMode = DataFormEditMode.AddNew Then
            CurrencyManager.AddNew()
        End If
    End Sub

    Public Overrides Function SaveData() As Boolean
        ' Pushes values still held in the bound controls into the current row; without this the
        ' last edit could be missing from the saved DataSet.
        CurrencyManager.EndCurrentEdit()

        Select Case EditMode
            Case DataFormEditMode.Delete
                IGrupoUsuario.SaveDataSet(DataSet)
            Case Else
                IGrupoUsuario.SaveRecord(PrimaryKey, DataSet)
        End Select

        Return True
    End Function

    Public Overrides Function ValidateData() As Boolean
        ' Writes the stored key into the current row, so a row created by AddNew carries it before
        ' saving.
        DataRowView.Row.Item(Library.Common.Configuration.GruposUsuario.PrimaryKeyName) = PrimaryKey

        ' Raises the Validating handlers, including the required-name check below; any cancelled
        ' handler makes this return False.
        Return Me.ValidateChildren()
    End Function
#End Region

#Region " Manejo de Eventos "
    Private Sub txtGrupoUsuario_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtGrupoUsuario.Validating
        ' A name made only of spaces counts as empty, and setting Cancel keeps the focus on the
        ' field.
        If txtGrupoUsuario.Text.Trim = String.Empty Then
            ErrorProvider1.SetError(txtGrupoUsuario, ControlApp.ControlApplication.AppResources.GetString("RequiredGroup"))
            e.Cancel = True
        Else
            ErrorProvider1.SetError(txtGrupoUsuario, String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Both grids share this handler, and sender identifies which grid's current row to change.
    ''' </summary>
    Private Sub CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles grdPermisosXGrupoUsuario.CellUpdated, grdReportesXGrupoUsuario.CellUpdated
        Dim row As Janus.Windows.GridEX.GridEXRow = CType(sender, Janus.Windows.GridEX.GridEX).GetRow


        ' The key comparison ignores case. Ticking the cell writes PrimaryKey into the row's
        ' group-key cell, unticking it writes -1, and any other value changes nothing.
        If LCase(e.Column.Key) = "permiso" Then
            Select Case row.Cells(e.Column.Key).Value
                Case True
                    row.Cells(Library.Common.Configuration.GruposUsuario.PrimaryKeyName).Value = PrimaryKey
                Case False
                    row.Cells(Library.Common.Configuration.GruposUsuario.PrimaryKeyName).Value = -1
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The amount field can be edited only while this box is checked.
    ''' </summary>
    Private Sub chkModificaDescuentoLinea_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkModificaDescuentoLinea.CheckedChanged
        numMontoDescuentoLinea.Enabled = chkModificaDescuentoLinea.Checked
    End Sub
#End Region

End Class
