' Loads one sale record through a sales service built from application settings, switches the
' entry controls between editable and read-only as AllowEdit changes, and fills the form's combo
' boxes from catalogs. SetDataSource builds IVenta and reads the record by primary key. LoadCombos
' fills four catalog combos in every mode, but it picks the agent list from the edit mode. In Edit
' mode it also uses the record's Estatus. So a current DataRowView must exist before combos load
' for an edit.
Option Explicit On


#Region " Imports "
Imports System.Drawing.Printing
Imports Garnevik.PuntoVenta.Library
Imports Garnevik.PuntoVenta.Library.Logistics
Imports Garnevik.PuntoVenta.Library.Common
Imports Garnevik.PuntoVenta.Library.Common.Logistics
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.Security

#End Region

Partial Public NotInheritable Class VentasDataControl
    Inherits DataControl

    Public Property TipoMovimiento() As MovimientoVentas
        Get
            Return mTipoMovimiento
        End Get

        Set(value As MovimientoVentas)
            mTipoMovimiento = value
        End Set

    End Property

    ''' <summary>
    ''' The service is created from OperationMode, Sucursal, ListaPreciosMov and WebServiceURL. The
    ''' record is fetched only after that. The key is stored last, once GetRecord has returned.
    ''' </summary>
    Public Overrides Sub SetDataSource(ByVal PrimaryKey As String)
        TipoSucursal = CType(ISucursal.GetTipo(My.Settings.Sucursal), StoreType)
        IVenta = VentaFactory.Create(My.Settings.OperationMode, My.Settings.Sucursal, ListaPreciosMov, My.Settings.WebServiceURL)
        DataSet = IVenta.GetRecord(PrimaryKey)
        Me.PrimaryKey = PrimaryKey
    End Sub

    ''' <summary>
    ''' The base handler runs first. Text fields and combos take Not AllowEdit as ReadOnly, while
    ''' buttons, txtArticulo and chkGarantia take AllowEdit directly.
    ''' </summary>
    Protected Overrides Sub OnAllowEditChanged()
    
        MyBase.OnAllowEditChanged()
        cmbDireccionEntrega.ReadOnly = Not AllowEdit
        cmbAgente.ReadOnly = Not AllowEdit
        txtObservaciones.ReadOnly = Not AllowEdit
        cmbComision.ReadOnly = Not AllowEdit
        cmbConcepto.ReadOnly = Not AllowEdit
        cmbUsoCFDI.ReadOnly = Not AllowEdit
        txtArticulo.Enabled = AllowEdit
        cmdEliminar.IsEnabled = AllowEdit
        cmdPriceSelector.IsEnabled = AllowEdit
        cmdPromotions.IsEnabled = AllowEdit
        txtfactura.ReadOnly = Not AllowEdit
        cmbPaqueteria.ReadOnly = Not AllowEdit
        txtGuia.ReadOnly = Not AllowEdit
        txtfactura.ReadOnly = Not AllowEdit
        txtAccesorios.ReadOnly = Not AllowEdit
        txtMotivoGarantia.ReadOnly = Not AllowEdit
        chkGarantia.Enabled = AllowEdit
    End Sub

    Protected Overrides Sub LoadCombos()
        With ControlApp.ControlApplication.Catalogos
            Garnevik.PuntoVenta.Win.ControlApp.LoadCombo(cmbComision, .GetCatalog(CatalogoEnum.Comision), Garnevik.PuntoVenta.Library.Common.Catalogs.Comisiones.ValueMember, Garnevik.PuntoVenta.Library.Common.Catalogs.Comisiones.DisplayMember)
            Garnevik.PuntoVenta.Win.ControlApp.LoadCombo(cmbConcepto, .GetCatalog(CatalogoEnum.Conceptos), Garnevik.PuntoVenta.Library.Common.Catalogs.Conceptos.ValueMember, Garnevik.PuntoVenta.Library.Common.Catalogs.Conceptos.DisplayMember)
            Garnevik.PuntoVenta.Win.ControlApp.LoadCombo(cmbPaqueteria, .GetCatalog(CatalogoEnum.PaqueteriasEnvio), Garnevik.PuntoVenta.Library.Common.Catalogs.PaqueteriasEnvio.ValueMember, Garnevik.PuntoVenta.Library.Common.Catalogs.PaqueteriasEnvio.DisplayMember)
            Garnevik.PuntoVenta.Win.ControlApp.LoadCombo(cmbUsoCFDI, .GetCatalog(CatalogoEnum.UsoCFDI), Garnevik.PuntoVenta.Library.Common.Catalogs.UsoCFDI.ValueMember, Garnevik.PuntoVenta.Library.Common.Catalogs.UsoCFDI.DisplayMember)

            ' Only AddNew and Edit load cmbAgente. Any other mode leaves it unfilled.
            Select Case EditMode
                Case DataFormEditMode.AddNew
                    Garnevik.PuntoVenta.Win.ControlApp.LoadCombo(cmbAgente, IAgente.GetDataSet("Estatus = 'ALTA'").Tables(Agentes.TableName), Agentes.ValueMember, Agentes.DisplayMember)

                Case DataFormEditMode.Edit
                    ' For a record with Estatus "SINAFECTAR", only agents with status 'ALTA' are
                    ' offered. For any other status, the "1=1" filter returns agents in every
                    ' status.
                    If DataRowView.Item("Estatus") = "SINAFECTAR" Then
                        Garnevik.PuntoVenta.Win.ControlApp.LoadCombo(cmbAgente, IAgente.GetDataSet("Estatus = 'ALTA'").Tables(Agentes.TableName), Agentes.ValueMember, Agentes.DisplayMember)
                    Else
                        Garnevik.PuntoVenta.Win.ControlApp.LoadCombo(cmbAgente, IAgente.GetDataSet("1=1").Tables(Agentes.TableName), Agentes.ValueMember, Agentes.DisplayMember)
                    End If

            End Select
        End With
    End Sub

End Class
