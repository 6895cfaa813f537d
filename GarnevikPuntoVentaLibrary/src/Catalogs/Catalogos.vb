' Gives the point-of-sale code its catalogs and branch types, either from local data classes or
' from a web service, with the factories choosing by operation mode. The local and remote catalog
' classes both keep every catalog as a table in one DataSet. That DataSet is filled when the
' object is built and replaced by RefreshCatalogs. Both classes find tables through CatalogTable,
' so enum names that share a value reach whichever table is present. The branch type classes hold
' no data and ask their source on each call.
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.Common.Logistics

Namespace Catalogs
Public Class CatalogosFactory
    ''' <summary>
    ''' Local mode loads the catalogs for the given branch right away. Web mode needs a non-blank
    ''' url, and url defaults to an empty string, so asking for Web without one throws. Any other
    ''' mode returns Nothing, which the caller has to check for.
    ''' </summary>
    Public Shared Function Create(ByVal OperationMode As OperationMode, Optional ByVal sucursal As Integer = 0, Optional url As String = "") As ICatalogos
        Select Case OperationMode
            Case Common.Utilities.OperationMode.Local
                Return New LCatalogos(sucursal)
            Case Common.Utilities.OperationMode.Web
                If url.Trim() = "" Then Throw New Exception("Para el modo remoto se debe de establecer una URL válida")

                Return New RCatalogos(url, sucursal)
            Case Else
                Return Nothing
        End Select
    End Function
End Class

Public Class SucursalesFactory
    ''' <summary>
    ''' Makes the same mode choice as CatalogosFactory, but without a branch.
    ''' </summary>
    Public Shared Function Create(ByVal OperationMode As OperationMode, Optional url As String = "") As ITipo
        Select Case OperationMode
            Case Common.Utilities.OperationMode.Local
                Return New LSucursales()
            Case Common.Utilities.OperationMode.Web
                If url.Trim() = "" Then Throw New Exception("Para el modo remoto se debe de establecer una URL válida")

                Return New RSucursales(url)
            Case Else
                Return Nothing
        End Select
    End Function

End Class

''' <summary>
''' The name of a catalog's table in the catalog DataSet. Several CatalogoEnum names may share one
''' value (Almacen and Almacenes), and ToString may give any of them, so the name is the one the
''' DataSet holds.
''' </summary>
Friend Module CatalogTables
    ''' <summary>
    ''' Tries each enum name in declaration order and returns the first one that is a table in ds
    ''' and parses to CatalogName's value. With only the Almacenes table loaded, passing Almacen
    ''' skips the name Almacen because no table has it, then returns Almacenes. If no name matches,
    ''' it falls back to ToString, and Tables.Item then gives Nothing.
    ''' </summary>
    Friend Function CatalogTable(ByVal ds As DataSet, ByVal CatalogName As CatalogoEnum) As String
        For Each name As String In [Enum].GetNames(GetType(CatalogoEnum))
            If ds.Tables.Contains(name) AndAlso CType([Enum].Parse(GetType(CatalogoEnum), name), CatalogoEnum) = CatalogName Then Return name
        Next
        Return CatalogName.ToString
    End Function
End Module

#Region "Clases Locales"
Public Class LCatalogos : Implements ICatalogos

    Private _dsCatalogos As DataSet

    Public ReadOnly Property dsCatalogos() As DataSet Implements ICatalogos.dsCatalogos
        Get
            Return _dsCatalogos
        End Get
    End Property

    Private _isLoaded As Boolean = False
    Public ReadOnly Property IsLoaded() As Boolean Implements ICatalogos.IsLoaded
        Get
            Return _isLoaded
        End Get
    End Property

    Private _Sucursal As Integer = 0

    ''' <summary>
    ''' Loading runs inside the constructor. Any exception is caught and shows only as IsLoaded
    ''' False, and _dsCatalogos keeps whatever tables were filled before the failure.
    ''' </summary>
    Public Sub New(Optional ByVal Sucursal As Integer = 0)
        Try
            _Sucursal = Sucursal
            RefreshCatalogs()
            _isLoaded = True
        Catch ex As Exception
            _isLoaded = False
        End Try
    End Sub

    Public Function GetCatalog(ByVal CatalogName As CatalogoEnum) As DataTable Implements ICatalogos.GetCatalog
        Return _dsCatalogos.Tables.Item(CatalogTable(_dsCatalogos, CatalogName))
    End Function

    Public Function GetCatalog(ByVal CatalogName As CatalogoEnum, ByVal FilterCriteria As String) As DataView Implements ICatalogos.GetCatalog
        ' FilterCriteria is a DataView RowFilter expression. The view has no sort order and shows
        ' only current rows, so deleted rows are left out.
        Return New DataView(_dsCatalogos.Tables.Item(CatalogTable(_dsCatalogos, CatalogName)), FilterCriteria, "", DataViewRowState.CurrentRows)
    End Function

    Public Sub RefreshCatalogs() Implements ICatalogos.RefreshCatalogs
        ' Builds a new DataSet on every refresh, so a reference taken earlier from dsCatalogos
        ' still points to the old tables.
        _dsCatalogos = New DataSet()

        ' Only warehouses here and the financing conditions below are loaded for _Sucursal; the
        ' other catalogs take no branch.
        Common.Catalogs.Almacenes.GetTableDataSet(_dsCatalogos, _Sucursal, "", "Almacenes", True)
        Common.Catalogs.Categorias.GetTableDataSet(_dsCatalogos, "", "Categorias", True)
        Common.Catalogs.CategoriasCliente.GetTableDataSet(_dsCatalogos, "", "CategoriasCliente", True)
        Common.Catalogs.Comisiones.GetTableDataSet(_dsCatalogos, "", "Comisiones", True)
        ' The same Conceptos class fills two separate tables, one with the code VTAS and one with
        ' ASIS.
        Common.Catalogs.Conceptos.GetTableDataSet(_dsCatalogos, "VTAS", "Conceptos", True)
        Common.Catalogs.Conceptos.GetTableDataSet(_dsCatalogos, "ASIS", "ConceptosAsistencia", True)
        Common.Catalogs.Estados.GetTableDataSet(_dsCatalogos, "", "Estados", True)
        Common.Catalogs.Estatus.GetTableDataSet(_dsCatalogos, "", "Estatus", True)
        Common.Catalogs.EstatusCliente.GetTableDataSet(_dsCatalogos, "", "EstatusCliente", True)
        Common.Catalogs.EstatusProducto.GetTableDataSet(_dsCatalogos, "", "EstatusProducto", True)
        Common.Catalogs.Fabricantes.GetTableDataSet(_dsCatalogos, "", "Fabricantes", True)
        Common.Catalogs.Familias.GetTableDataSet(_dsCatalogos, "", "Familias", True)
        Common.Catalogs.FormasPago.GetTableDataSet(_dsCatalogos, "", "FormasPago", True)
        Common.Catalogs.Lineas.GetTableDataSet(_dsCatalogos, "", "Lineas", True)
        Common.Catalogs.Sucursales.GetTableDataSet(_dsCatalogos, "", "Sucursales", True)
        Common.Catalogs.TiposMovimiento.GetTableDataSet(_dsCatalogos, "", "TiposMovimiento", True)
        Common.Catalogs.Anaqueles.GetTableDataSet(_dsCatalogos, "", "Anaqueles", True)
        Common.Catalogs.MarcasTradeIn.GetTableDataSet(_dsCatalogos, "", "MarcasTradeIn", True)

        VentaCobro.GetCondicionesFinanciamiento(_dsCatalogos, _Sucursal)
        Common.Catalogs.TiposEtiqueta.GetTableDataSet(_dsCatalogos, "", "TiposEtiqueta", True)

        Common.Catalogs.DepartamentosPersonal.GetTableDataSet(_dsCatalogos, "", "DepartamentosPersonal", False)
        Common.Catalogs.PaqueteriasEnvio.GetTableDataSet(_dsCatalogos, "", "PaqueteriasEnvio", False)
        Common.Catalogs.PersonalReportaA.GetTableDataSet(_dsCatalogos, "", "PersonalReportaA", False)
        Common.Catalogs.UsoCFDI.GetTableDataSet(_dsCatalogos, "", "UsoCFDI", True)
        Common.Catalogs.FiscalRegimen.GetTableDataSet(_dsCatalogos, "", "FiscalRegimen", True)
    End Sub

    Public Function GetItem(ByVal CatalogName As CatalogoEnum, ByVal Primarykey As String) As DataRow Implements ICatalogos.GetItem
        Dim dr As DataRow = Nothing

        ' Rows.Contains and Find search by the table's primary key, so the table must have one.
        ' When the key is absent, dr stays Nothing.
        If _dsCatalogos.Tables(CatalogTable(_dsCatalogos, CatalogName)).Rows.Contains(Primarykey) Then
            dr = _dsCatalogos.Tables(CatalogTable(_dsCatalogos, CatalogName)).Rows.Find(Primarykey)
        End If

        Return dr
    End Function

    Public Function ItemExists(ByVal catalogName As CatalogoEnum, ByVal PrimaryKey As String) As Boolean Implements ICatalogos.ItemExists
        Return _dsCatalogos.Tables(CatalogTable(_dsCatalogos, catalogName)).Rows.Contains(PrimaryKey)
    End Function
End Class

Public Class LSucursales : Implements ITipo

    ''' <summary>
    ''' Asks the local Sucursales class on every call; nothing is cached.
    ''' </summary>
    Public Function GetTipo(ByVal PrimaryKey As Integer) As Integer _
            Implements ITipo.GetTipo
        Return Common.Catalogs.Sucursales.GetTipo(PrimaryKey)
    End Function
End Class
#End Region

#Region "Clases Remotas"
Public Class RCatalogos : Implements ICatalogos
    Private ws As proxy.pos

    Private _dsCatalogos As DataSet
    Public ReadOnly Property dsCatalogos() As DataSet Implements ICatalogos.dsCatalogos
        Get
            Return _dsCatalogos
        End Get
    End Property

    Private _isLoaded As Boolean = False
    Public ReadOnly Property IsLoaded() As Boolean Implements ICatalogos.IsLoaded
        Get
            Return _isLoaded
        End Get
    End Property

    Private _Sucursal As Integer = 0

    ''' <summary>
    ''' The service URL must be set before RefreshCatalogs, because that call goes to the service. A
    ''' failure in either step leaves IsLoaded False and is not thrown.
    ''' </summary>
    Public Sub New(url As String, Optional ByVal Sucursal As Integer = 0)
        Try
            ws = New proxy.pos()
            ws.Url = url

            _Sucursal = Sucursal
            RefreshCatalogs()
            _isLoaded = True
        Catch ex As Exception
            _isLoaded = False
        End Try
    End Sub

    Public Function GetCatalog(ByVal CatalogName As CatalogoEnum) As DataTable Implements ICatalogos.GetCatalog
        Return _dsCatalogos.Tables.Item(CatalogTable(_dsCatalogos, CatalogName))
    End Function

    Public Function GetCatalog(ByVal CatalogName As CatalogoEnum, ByVal FilterCriteria As String) As DataView Implements ICatalogos.GetCatalog
        Return New DataView(_dsCatalogos.Tables.Item(CatalogTable(_dsCatalogos, CatalogName)), FilterCriteria, String.Empty, DataViewRowState.CurrentRows)
    End Function

    Public Sub RefreshCatalogs() Implements ICatalogos.RefreshCatalogs
        ' The whole DataSet comes from the service for this branch, so its table names are
        ' whatever the service returns. CatalogTable still matches shared enum values against
        ' those names.
        _dsCatalogos = ws.LoadCatalogos(_Sucursal)
    End Sub

    Public Function GetItem(ByVal CatalogName As CatalogoEnum, ByVal Primarykey As String) As DataRow Implements ICatalogos.GetItem
        Dim dr As DataRow = Nothing

        If _dsCatalogos.Tables(CatalogTable(_dsCatalogos, CatalogName)).Rows.Contains(Primarykey) Then
            dr = _dsCatalogos.Tables(CatalogTable(_dsCatalogos, CatalogName)).Rows.Find(Primarykey)
        End If

        Return dr
    End Function

    Public Function ItemExists(ByVal catalogName As CatalogoEnum, ByVal PrimaryKey As String) As Boolean Implements ICatalogos.ItemExists
        Return _dsCatalogos.Tables(CatalogTable(_dsCatalogos, catalogName)).Rows.Contains(PrimaryKey)
    End Function
End Class

Public Class RSucursales : Implements ITipo
    Private ws As proxy.pos

    ''' <summary>
    ''' Only sets up the proxy; GetTipo makes one service call each time it is called.
    ''' </summary>
    Public Sub New(url As String)
        Try
            ws = New proxy.pos()
            ws.Url = url
        Catch ex As Exception

        End Try
    End Sub

    Public Function GetTipo(ByVal PrimaryKey As Integer) As Integer _
            Implements ITipo.GetTipo
        Return ws.GetTipoSucursal(PrimaryKey)
    End Function
End Class

#End Region
End Namespace
