Imports Garnevik.PuntoVenta.Library.Common.Catalogs

''' <summary>
''' Filter panel of the cyclic counts: folio, warehouse of this branch, status, dates and remarks;
''' the fields are set up in the designer file.
''' </summary>
Public NotInheritable Class InventarioCiclicoFilterControl
    Inherits FilterControl

    Public Overrides Sub LoadCombos()
        MyBase.LoadCombos()

        With ControlApp.ControlApplication.Catalogos
            ControlApp.LoadCombo(cmbAlmacen, .GetCatalog(CatalogoEnum.Almacenes, "Sucursal =" & My.Settings.Sucursal), Almacenes.ValueMember, Almacenes.DisplayMember)
            ControlApp.LoadCombo(cmbEstatus, .GetCatalog(CatalogoEnum.Estatus), Estatus.ValueMember, Estatus.DisplayMember)
        End With
    End Sub

End Class
