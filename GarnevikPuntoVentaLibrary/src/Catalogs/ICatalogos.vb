' Declares a catalog store contract: a DataSet of catalogs, a loaded flag and a refresh call, plus
' lookups returning a whole table, a filtered DataView, one row by key, or an existence check.
Imports Garnevik.PuntoVenta.Library.Common.Utilities

Namespace Catalogs

  Public Interface ICatalogos

    ReadOnly Property dsCatalogos() As DataSet

    ReadOnly Property IsLoaded() As Boolean

    Sub RefreshCatalogs()

    Function GetCatalog(ByVal CatalogName As CatalogoEnum) As DataTable
    Function GetCatalog(ByVal CatalogName As CatalogoEnum, ByVal FilterCriteria As String) As DataView

    Function ItemExists(ByVal catalogName As CatalogoEnum, ByVal PrimaryKey As String) As Boolean
    Function GetItem(ByVal CatalogName As CatalogoEnum, ByVal Primarykey As String) As DataRow
  End Interface

End Namespace
