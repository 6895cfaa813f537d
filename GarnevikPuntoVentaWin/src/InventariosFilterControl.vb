' Fills the inventory filter's drop-down lists from application catalogs after the base filter
' control loads its own lists, narrowing movement types to the inventory module and to rows
' flagged for the current point-of-sale type.
Imports Garnevik.PuntoVenta.Library.Common
Imports Garnevik.PuntoVenta.Library.Common.Catalogs

Public NotInheritable Class InventariosFilterControl
    Inherits FilterControl

    Public Overrides Sub LoadCombos()
        MyBase.LoadCombos()

        With ControlApp.ControlApplication.Catalogos
            ' This string is passed to GetCatalog as a filter: a Sucursal POS keeps rows with
            ' sucursal = 1, and any other POS type keeps rows with franquicia = 1, giving for
            ' example "modulo = 'INVENTARIOS' AND franquicia = 1".
            Dim mSQLTiposMovimiento As String = _
                "modulo = 'INVENTARIOS'" & IIf(My.Settings.PosType = Utilities.PosType.Sucursal, " AND sucursal = 1", " AND franquicia = 1")

            ControlApp.LoadCombo _
                (cmbTipoMovimiento, .GetCatalog(Utilities.CatalogoEnum.TiposMovimiento, mSQLTiposMovimiento), _
                TiposMovimiento.ValueMember, TiposMovimiento.DisplayMember)
            
            ControlApp.LoadCombo _
                (cmbEstatus, .GetCatalog(Utilities.CatalogoEnum.Estatus), _
                Estatus.ValueMember, Estatus.DisplayMember)

            'Almacénes.-
            ControlApp.LoadCombo _
                (cmbAlmacen, .GetCatalog(Utilities.CatalogoEnum.Almacenes), _
                Almacenes.ValueMember, Almacenes.DisplayMember)

            ' The destination warehouse list comes from a second GetCatalog call on the same
            ' catalog instead of reusing the origin list's result.
            ControlApp.LoadCombo _
                (cmbAlmacenDestino, .GetCatalog(Utilities.CatalogoEnum.Almacenes), _
                Almacenes.ValueMember, Almacenes.DisplayMember)
        End With

    End Sub

End Class
