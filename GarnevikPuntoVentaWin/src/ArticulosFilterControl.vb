Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.Common.Catalogs
Imports Garnevik.PuntoVenta.Library.Catalogs

''' <summary>
''' Filter panel whose three catalog combos start with no selection and are filled by LoadCombos.
''' </summary>
Public NotInheritable Class ArticulosFilterControl
    Inherits Garnevik.PuntoVenta.Win.FilterControl

    Public Sub New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Carga datos de los combos
    ''' </summary>
    Public Overrides Sub LoadCombos()
        MyBase.LoadCombos()
        Dim oCatalogos As ICatalogos = ControlApp.ControlApplication.Catalogos()
        ' Each combo must pair a catalog with that same catalog's value and display members.
        ControlApp.LoadCombo(cmbCategoria, oCatalogos.GetCatalog(CatalogoEnum.Categorias), Categorias.ValueMember, Categorias.DisplayMember)
        ControlApp.LoadCombo(cmbFamilia, oCatalogos.GetCatalog(CatalogoEnum.Familias), Familias.ValueMember, Familias.DisplayMember)
        ControlApp.LoadCombo(cmbLineas, oCatalogos.GetCatalog(CatalogoEnum.Lineas), Lineas.ValueMember, Lineas.DisplayMember)

        oCatalogos = Nothing
    End Sub
End Class
