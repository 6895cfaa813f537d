' Extends the base filter control by filling the category combo box from the application's
' category catalog, after the base class loads its own combos.
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.Common.Catalogs

Public NotInheritable Class ClientesFilterControl
    Inherits FilterControl

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Overrides Sub LoadCombos()
        ' The base combos load first, so this override only adds the category list.
        MyBase.LoadCombos()
        With ControlApp.ControlApplication.Catalogos
            ControlApp.LoadCombo(cmbCategoria, .GetCatalog(CatalogoEnum.Categoria), CategoriasCliente.ValueMember, CategoriasCliente.DisplayMember)
        End With
    End Sub

End Class
