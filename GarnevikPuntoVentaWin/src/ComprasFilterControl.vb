' Fills the movement-type and status combo boxes from the shared application catalogs, after the
' base control loads its own combos.
Imports Garnevik.PuntoVenta.Library.Common
Imports Garnevik.PuntoVenta.Library.Common.Utilities

Imports Garnevik.PuntoVenta.Library
Imports Garnevik.PuntoVenta.Library.Common.Catalogs

Public NotInheritable Class ComprasFilterControl

    Public Overrides Sub LoadCombos()
        MyBase.LoadCombos()

        Dim catalogos As Library.Catalogs.ICatalogos = ControlApp.ControlApplication.Catalogos

        ' Limits movement types to module 'COMS' and to the current POS type; a Sucursal setting
        ' yields "modulo = 'COMS' AND sucursal = 1", and any other yields the franquicia flag.
        Dim condicion As String = "modulo = 'COMS'" & IIf(My.Settings.PosType = Common.Utilities.PosType.Sucursal, " AND sucursal = 1", " AND franquicia = 1")
        ControlApp.LoadCombo(cmbTipoMovimiento, catalogos.GetCatalog(CatalogoEnum.TiposMovimiento, condicion), TiposMovimiento.ValueMember, TiposMovimiento.DisplayMember)
        ' Status is loaded without a condition.
        ControlApp.LoadCombo(cmbEstatus, catalogos.GetCatalog(CatalogoEnum.Estatus), Estatus.ValueMember, Estatus.DisplayMember)
        catalogos = Nothing
    End Sub

End Class
