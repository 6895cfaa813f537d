' Fills the movement-type and status dropdowns of a sales filter from catalogs, after the base
' class loads its own combos.
Imports Garnevik.PuntoVenta.Library.Catalogs
Imports Garnevik.PuntoVenta.Library.Common
Imports Garnevik.PuntoVenta.Library.Common.Utilities

Public NotInheritable Class VentasFilterControl

    Public Overrides Sub LoadCombos()
        MyBase.LoadCombos()

        With ControlApp.ControlApplication.Catalogos
            ' Movement types are limited to the 'VTAS' module, then to branch rows when the
            ' configured point-of-sale type is Sucursal, otherwise to franchise rows.
            ControlApp.LoadCombo(cmbTipoMovimiento, .GetCatalog(CatalogoEnum.TiposMovimiento, "modulo = 'VTAS'" & IIf(My.Settings.PosType = [Utilities].PosType.Sucursal, " AND sucursal = 1", " AND franquicia = 1")), Catalogs.TiposMovimiento.ValueMember, Catalogs.TiposMovimiento.DisplayMember)
            ControlApp.LoadCombo(cmbEstatus, .GetCatalog(CatalogoEnum.Estatus), Catalogs.Estatus.ValueMember, Catalogs.Estatus.DisplayMember)
        End With
    End Sub

End Class
