' Edits a single agent record through bound form controls, with one IAgente data object handling
' both loading and saving. SetDataSource pulls the record into the base DataSet. SetBinding fills
' the states combo, then binds each control to a column of the Agentes table, and appends a blank
' row when adding. ValidateData fills default labels for new records and runs child validation.
' SaveData then commits the pending edit and sends the DataSet back through IAgente.
Imports Garnevik.PuntoVenta.Library
Imports Garnevik.PuntoVenta.Library.Common
Imports Garnevik.PuntoVenta.Library.Common.Catalogs
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.Common.Logistics
Imports Garnevik.PuntoVenta.Win.ControlApp

Public NotInheritable Class AgentesDataControl

#Region " Declaraciones "
    ''' <summary>
    ''' Built once per form from the operation mode, branch and web service settings; it is shared
    ''' by loading, saving and postal-code autocompletion.
    ''' </summary>
    Dim IAgente As IDataClass = Logistics.AgenteFactory.Create(My.Settings.OperationMode, My.Settings.Sucursal, My.Settings.WebServiceURL)
#End Region

#Region " Eventos del Formulario "
    Public Overrides Sub SetDataSource(ByVal PrimaryKey As String)
        ' The DataSet is replaced before PrimaryKey is recorded, so the base form sees both values
        ' together.
        MyBase.DataSet = IAgente.GetRecord(PrimaryKey)
        MyBase.PrimaryKey = PrimaryKey
    End Sub

    Protected Overrides Sub LoadCombos()
        MyBase.LoadCombos()
        Dim ICatalogos As Library.Catalogs.ICatalogos = ControlApp.ControlApplication.Catalogos

        LoadCombo(cmbEstados, ICatalogos.GetCatalog(CatalogoEnum.Estados), Library.Common.Catalogs.Estados.ValueMember, Library.Common.Catalogs.Estados.DisplayMember)

        ICatalogos = Nothing
    End Sub

    Public Overrides Sub SetBinding()
        ' The combo is filled before it is bound, so its Value binding to Estado has items to
        ' match.
        LoadCombos()
        MyBase.DataMember = Agentes.TableName


        AddBinding(lblAgente, "Text", "Agente", "")
        AddBinding(txtNombre, "Text", "Nombre", "")
        AddBinding(lblEstatus, "Text", "Estatus", "")

        AddBinding(txtRFC, "Text", "RFC", "")
        AddBinding(txtCURP, "Text", "CURP", "")
        AddBinding(txtEmail, "Text", "eMail", "")
        AddBinding(txtDireccion, "Text", "Direccion", "")
        AddBinding(txtCodigoPostal, "Text", "CodigoPostal", "")
        AddBinding(txtColonia, "Text", "Colonia", "")
        AddBinding(txtPoblacion, "Text", "Poblacion", "")


        AddBinding(cmbEstados, "Value", "Estado", "")
        AddBinding(lblPais, "Text", "Pais", "")
        AddBinding(txtTelefonos, "Text", "Telefonos", "")
        AddBinding(txtExtencion, "Text", "Extencion", "")
        AddBinding(lblSucursal, "Text", "Sucursal", "")


        ' In add mode a new row is appended, so the bindings edit a blank record instead of an
        ' existing one.
        If EditMode = DataFormEditMode.AddNew Then
            CurrencyManager.AddNew()
        End If
    End Sub

    Public Overrides Function SaveData() As Boolean
        ' Pushes values still held in controls into the current row; without this the last edit
        ' would not reach SaveDataSet.
        CurrencyManager.EndCurrentEdit()

        IAgente.SaveDataSet(DataSet)

        ' Returns True whenever SaveDataSet returns without throwing.
        Return True
    End Function

    Public Overrides Function ValidateData() As Boolean
        Select Case EditMode
            Case DataFormEditMode.AddNew
                ' New records get placeholder and default values in the bound labels before
                ' validation runs.
                lblAgente.Text = "NEW"
                lblEstatus.Text = "ALTA"
                lblPais.Text = ControlApp.ControlApplication.AppResources.GetString("CountryDefault")
                lblSucursal.Text = CStr(My.Settings.Sucursal)

        End Select

        ' Raises Validating on child controls, so a blank name from txtNombre_Validating makes
        ' this return False.
        Return ValidateChildren()
    End Function
#End Region

#Region " Validaciones de Controles "
    Private Sub txtCodigoPostal_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoPostal.Leave
        ' A blank or whitespace-only postal code skips autocompletion.
        If txtCodigoPostal.Text.Trim <> String.Empty Then
            ControlApp.AutoCompletaCodigoPostal(txtCodigoPostal.Text.Trim, IAgente, txtColonia.Text, txtPoblacion.Text, , cmbEstados.Text)
        End If
    End Sub

    Private Sub txtNombre_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtNombre.Validating
        If String.IsNullOrEmpty(txtNombre.Text.Trim) Then
            Me.ErrorProvider1.SetError(txtNombre, ControlApp.ControlApplication.AppResources.GetString("RequiredName"))
            ' Cancelling keeps focus on the field and fails ValidateChildren.
            e.Cancel = True
        Else
            Me.ErrorProvider1.SetError(txtNombre, String.Empty)
        End If
    End Sub

#End Region

End Class
