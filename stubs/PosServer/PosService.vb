' Stand-in for the `pos` web service behind 003 proxy.pos: the web methods that the R* adapters call, each under
' the proxy method's name and with its parameters, doing the work through the 002 classes as the Local adapter
' (L*) of the same job does. The wire contract (SOAPAction, XML namespace, element names) is read from proxy.pos.
Imports Garnevik.PuntoVenta.Library
Imports Garnevik.PuntoVenta.Library.Common.Catalogs
Imports Garnevik.PuntoVenta.Library.Common.Configuration
Imports Garnevik.PuntoVenta.Library.Common.HumanResources
Imports Garnevik.PuntoVenta.Library.Common.Inventory
Imports Garnevik.PuntoVenta.Library.Common.Logistics
Imports Garnevik.PuntoVenta.Library.Common.Utilities

Namespace PosServer

    Public Class PosService

#Region "Configuration (LUsuario, LGrupoUsuario, LReportes, LCatalogos)"
        Public Function ValidateLogin(login As String, password As String, ByRef clv_usuario As Long) As ValidateUserResult
            Return Usuarios.ValidateLogin(login, password, clv_usuario)
        End Function

        Public Function UsuariosGetSecurity(clv_usuario As Long) As DataSet
            Return Usuarios.GetRecord(CStr(clv_usuario))
        End Function

        Public Sub PermisosGetDataset(ByRef ds As DataSet, clv_usuario As Long, clv_grupousuario As Long)
            PermisosXUsuario.GetDataSetLogin(ds, clv_usuario, clv_grupousuario)
        End Sub

        Public Sub ReportesGetDataset(ByRef ds As DataSet, clv_usuario As Long, clv_grupousuario As Long)
            ReportesXUsuario.GetDataSetLogin(ds, clv_usuario, clv_grupousuario)
        End Sub

        Public Function ChangePassword(clv_usuario As Long, old_password As String, new_password As String) As ChangePasswordResult
            Return Usuarios.ChangePassword(clv_usuario, old_password, new_password)
        End Function

        Public Function UsuariosAutorizacion(clv_usuario As Long, id As Long, TipoAutorizacion As Integer, Sucursal As String, Motivo As String, ByRef Mensaje As String) As Boolean
            Return Usuarios.Autorizacion(clv_usuario, id, TipoAutorizacion, Sucursal, Motivo, Mensaje)
        End Function

        Public Function UsuariosGetDataSet(FilterCriteria As String) As DataSet
            Return Usuarios.GetTableDataSet(FilterCriteria, "Usuarios", True)
        End Function

        Public Function UsuariosGetRecord(PrimaryKey As String) As DataSet
            Dim ds As DataSet = Usuarios.GetRecord(PrimaryKey, "Usuarios", True)
            PermisosXUsuario.GetTableDataSet(ds, CLng(PrimaryKey), "PermisosXUsuario", False)
            ReportesXUsuario.GetTableDataSet(ds, CLng(PrimaryKey), "ReportesXUsuario", False)
            Return ds
        End Function

        Public Function UsuariosSaveDataSet(ByRef ds As DataSet) As Integer
            Return Usuarios.Save(ds, "Usuarios")
        End Function

        Public Function UsuariosSaveRecord(ByRef PrimaryKey As String, ByRef ds As DataSet) As Boolean
            Return Usuarios.SaveRecord(PrimaryKey, ds)
        End Function

        Public Function GruposUsuarioGetDataSet(FilterCriteria As String) As DataSet
            Return GruposUsuario.GetTableDataSet(FilterCriteria, "GruposUsuario", True)
        End Function

        Public Function GruposUsuarioGetRecord(PrimaryKey As String) As DataSet
            Dim ds As DataSet = GruposUsuario.GetRecord(PrimaryKey, "GruposUsuario", True)
            PermisosXGrupoUsuario.GetTableDataSet(ds, CLng(PrimaryKey), "PermisosXGrupoUsuario", False)
            ReportesXGrupoUsuario.GetTableDataSet(ds, CLng(PrimaryKey), "ReportesXGrupoUsuario", False)
            Return ds
        End Function

        Public Function GruposUsuarioSaveDataSet(ByRef ds As DataSet) As Integer
            Return GruposUsuario.Save(ds, "GruposUsuario")
        End Function

        Public Function GruposUsuarioSaveRecord(ByRef PrimaryKey As String, ByRef ds As DataSet) As Boolean
            Return GruposUsuario.SaveRecord(PrimaryKey, ds)
        End Function

        Public Function GetReportInfo(clv_reporte As Long) As DataSet
            Return New LReportes(clv_reporte).GetReportInfo()
        End Function

        Public Function GetReportSource(procedure As String, ByRef strMensaje As String) As DataSet
            Return Reportes.GetDataSource(procedure, strMensaje)
        End Function

        ''' <summary>The catalogs as LCatalogos loads them, under the same table names; a load error is raised.</summary>
        Public Function LoadCatalogos(Sucursal As Integer) As DataSet
            Dim catalogos As New Catalogs.LCatalogos(Sucursal)
            If Not catalogos.IsLoaded Then catalogos.RefreshCatalogs()
            Return catalogos.dsCatalogos
        End Function

        Public Function GetTipoSucursal(Sucursal As Integer) As Integer
            Return Sucursales.GetTipo(Sucursal)
        End Function

        Public Function GetCodigoPostal(CodigoPostal As String) As DataSet
            Return Utility.GetCodigoPostal(CodigoPostal)
        End Function
#End Region

#Region "Logistics (LCliente, LAgente, LVenta, LCobro, LCupon, LFirstData, LBancomer, LDashboard)"
        Public Function ClientesGetDataSet(Sucursal As String, FilterCriteria As String) As DataSet
            Return Clientes.GetTableDataSet(Sucursal, FilterCriteria, "Clientes", True)
        End Function

        Public Function ClientesGetRecord(PrimaryKey As String, Sucursal As Integer) As DataSet
            Dim ds As DataSet = Clientes.GetRecord(PrimaryKey, Sucursal, "Clientes", True)
            DireccionesEntrega.GetTableDataSet(ds, PrimaryKey, "DireccionesEntrega")
            Return ds
        End Function

        Public Function ClientesSaveDataSet(ByRef ds As DataSet) As Integer
            Dim result As Integer = Clientes.Save(ds, "Clientes")
            If ds.Tables.Contains(DireccionesEntrega.TableName) Then DireccionesEntrega.Save(ds, "DireccionesEntrega")
            Return result
        End Function

        Public Function ClientesSaveRecord(ByRef PrimaryKey As String, ByRef ds As DataSet) As Boolean
            Return Clientes.SaveRecord(PrimaryKey, ds)
        End Function

        Public Function ClientesRecordExists(PrimaryKey As String) As Boolean
            Return Clientes.RecordExists(PrimaryKey)
        End Function

        Public Function ClientesValidaMembresia(Cliente As String, ByRef strMessage As String) As Boolean
            Return Clientes.ValidaMembresia(Cliente, strMessage)
        End Function

        Public Function ClientesReactivaMembresia(Cliente As String, NewEmail As String, ByRef strMessage As String) As Boolean
            Return Clientes.ReactivaMembresia(Cliente, NewEmail, strMessage)
        End Function

        Public Function EnrolaAsociadio(ByRef ds As DataSet) As Integer
            Return Clientes.EnrolaAsociado(ds, "Asociados")
        End Function

        Public Function AsociadosGetRecord(PrimaryKey As String) As DataSet
            Return Clientes.GetAsociado(PrimaryKey, "Asociados", False)
        End Function

        Public Function ClientesSearch(criteria As String, Sucursal As Integer) As DataSet
            Return Clientes.Search(Sucursal, criteria, "Clientes", True)
        End Function

        Public Function ClientesExists(criteria As String, ByRef Cliente As String, ByRef Mensaje As String, sucursal As String) As String
            Return Clientes.Existe(criteria, Cliente, Mensaje)
        End Function

        Public Function ClientesSaveLocalClient(cliente As String, dataset As DataSet) As Boolean
            Return Clientes.SaveLocalClient(cliente, dataset)
        End Function

        Public Function AgentesGetDataSet(sucursal As String, FilterCriteria As String) As DataSet
            Return Agentes.GetTableDataSet(sucursal, FilterCriteria, "Agente", True)
        End Function

        Public Function AgentesGetRecord(PrimaryKey As String) As DataSet
            Return Agentes.GetRecord(PrimaryKey, "Agente", True)
        End Function

        Public Function AgentesSaveDataSet(ByRef ds As DataSet) As Integer
            Return Agentes.Save(ds, "Agente")
        End Function

        Public Function VentasGetDataSet(sucursal As String, FilterCriteria As String) As DataSet
            Return Ventas.GetTableDataSet(sucursal, FilterCriteria, "Ventas", True)
        End Function

        Public Function VentasGetRecord(PrimaryKey As Integer, ListaPrecios As Integer, Sucursal As Integer) As DataSet
            Dim ds As DataSet = Ventas.GetRecord(PrimaryKey, "Ventas", True)
            DetalleVenta.GetTableDataSet(ds, PrimaryKey, ListaPrecios, Sucursal, "DetalleVenta")
            Return ds
        End Function

        Public Function VentasSaveDataSet(ByRef ds As DataSet) As Integer
            Return Ventas.Save(ds, "Ventas")
        End Function

        Public Function VentasSaveRecord(ByRef PrimaryKey As String, ByRef ds As DataSet) As Boolean
            Return Ventas.SaveRecord(PrimaryKey, ds)
        End Function

        Public Function VentasValidate(ID As Integer, ByRef Mensaje As String) As Boolean
            Return Ventas.Validate(ID, Mensaje)
        End Function

        Public Function VentasProcesar(ID As Integer, ByRef Mensaje As String, ByRef HasToPrint As Boolean, ByRef OtorgaPuntos As Boolean, GeneraMov As String) As ProcessResult
            Return Ventas.Procesar(ID, Mensaje, HasToPrint, OtorgaPuntos, GeneraMov)
        End Function

        Public Function VentasCancelar(ID As Integer, clv_usuario As Long, Motivo As String, ByRef Mensaje As String) As Boolean
            Return Ventas.Cancelar(ID, clv_usuario, Motivo, Mensaje)
        End Function

        Public Function VentasGetFromOrigen(ID As Integer) As Integer
            Return Ventas.GetFromOrigen(ID)
        End Function

        Public Function VentasGetReporte(PrimaryKey As Integer, ListaPrecios As Integer, Sucursal As Integer) As DataSet
            Dim ds As DataSet = Ventas.GetReporte(PrimaryKey)
            DetalleVenta.GetTableDataSet(ds, PrimaryKey, ListaPrecios, Sucursal, "DetalleVenta")
            Return ds
        End Function

        Public Function VentasGetKardex(PrimaryKey As Integer) As DataSet
            Return Ventas.GetKardex(PrimaryKey)
        End Function

        Public Function VentasGetNotasCredito(Cliente As String) As DataSet
            Return Ventas.GetNotasCredito(Cliente)
        End Function

        Public Function ValidateFlete(PrimaryKey As Integer) As DataSet
            Return Ventas.ValidaFlete(PrimaryKey)
        End Function

        Public Sub AutorizaFlete(PrimaryKey As Integer, Nombre As String, Motivo As String)
            Ventas.AutorizaFlete(PrimaryKey, Nombre, Motivo)
        End Sub

        Public Sub CalculaPuntos(ID As Integer, ByRef PuntosOtorgados As Double, ByRef PuntosRedimidos As Double)
            Ventas.CalculaPuntos(ID, PuntosOtorgados, PuntosRedimidos)
        End Sub

        Public Sub RegistraLealtad(Id As Integer, PuntosOtorgados As Double, PuntosRedimidos As Double, Saldo As Double)
            Ventas.RegistraLealtad(Id, PuntosOtorgados, PuntosRedimidos, Saldo)
        End Sub

        Public Function VentasGetResumen(fecha As Date, sucursal As Integer) As DataSet
            Return Ventas.GetResumen(fecha, sucursal)
        End Function

        Public Function VentasGetChartDefaultDataSource(fecha As Date, sucursal As Integer) As DataSet
            Return Ventas.GetDefaultChartDataSource(fecha, sucursal)
        End Function

        Public Function VentasCopiar(ID As Integer, ByRef Mensaje As String, ByRef NewID As Integer) As Boolean
            Return Ventas.Copiar(ID, Mensaje, NewID)
        End Function

        Public Function VentaCobroGetRecord(PrimaryKey As Integer) As DataSet
            Return VentaCobro.GetRecord(PrimaryKey, "VentaCobro", True)
        End Function

        Public Function VentaCobroSaveRecord(ByRef PrimaryKey As String, ByRef ds As DataSet) As Boolean
            Return VentaCobro.SaveRecord(PrimaryKey, ds)
        End Function

        Public Function VentaCobroValidate(ID As Integer, ByRef Mensaje As String) As Boolean
            Return VentaCobro.Validate(ID, Mensaje)
        End Function

        Public Function CuponesGetDataSet(FilterCriteria As String) As DataSet
            Return Cupones.GetTableDataSet(FilterCriteria, "Cupones", True)
        End Function

        Public Function CuponesGetRecord(PrimaryKey As String) As DataSet
            Return Cupones.GetRecord(PrimaryKey, "Cupones", True)
        End Function

        Public Function CuponesSaveDataSet(ByRef ds As DataSet) As Integer
            Return Cupones.Save(ds, "Cupones")
        End Function

        Public Function CuponesSearch(criteria As String) As DataSet
            Return Cupones.Search(criteria, "Cupones")
        End Function

        Public Function CuponesAplicar(clv_cupon As Integer, Primarykey As Integer, ByRef Message As String) As Boolean
            Return Cupones.Aplicar(clv_cupon, Primarykey, Message)
        End Function

        Public Function CuponesCancelar(clv_cupon As Integer, Primarykey As Integer, ByRef Message As String) As Boolean
            Return Cupones.Cancelar(clv_cupon, Primarykey, Message)
        End Function

        Public Function FirstDataCreateRecord(PrimaryKey As Long, Sucursal As Integer, Usuario As Long, TipoTransaccion As Long) As DataSet
            Return FirstData.CreateRecord(PrimaryKey, Sucursal, Usuario, TipoTransaccion)
        End Function

        Public Function FirstDataSaveDataSet(ByRef ds As DataSet) As Integer
            Return FirstData.Save(ds, "FirstData")
        End Function

        Public Function FirstDataGetReporte(PrimaryKey As Long) As DataSet
            Return FirstData.GetReporte(PrimaryKey)
        End Function

        Public Function BancomerCreateRecord(PrimaryKey As Long, Sucursal As Integer, Usuario As Long, TipoTransaccion As Long) As DataSet
            Return Bancomer.CreateRecord(PrimaryKey, Sucursal, CInt(Usuario), CInt(TipoTransaccion))
        End Function

        Public Function BancomerSaveDataSet(ByRef ds As DataSet) As Integer
            Return Bancomer.Save(ds, "Bancomer")
        End Function

        Public Function BancomerGetReporte(PrimaryKey As Long) As DataSet
            Return Bancomer.GetReporte(PrimaryKey)
        End Function
#End Region

#Region "Inventory (LInventario, LArticulo, LMaximosMinimos, LInventariosCiclicos, LDashboard)"
        Public Function InventariosGetDataSet(sucursal As String, FilterCriteria As String) As DataSet
            Return Inventarios.GetTableDataSet(sucursal, FilterCriteria, "Inventarios", True)
        End Function

        Public Function InventariosGetRecord(PrimaryKey As Integer) As DataSet
            Dim ds As DataSet = Inventarios.GetRecord(PrimaryKey, "Inventarios", True)
            DetalleInventario.GetTableDataSet(ds, PrimaryKey, "DetalleInventario")
            Return ds
        End Function

        Public Function InventariosSaveDataSet(ByRef ds As DataSet) As Integer
            Return Inventarios.Save(ds, "Inventarios")
        End Function

        Public Function InventariosSaveRecord(ByRef PrimaryKey As String, ByRef ds As DataSet) As Boolean
            Return Inventarios.SaveRecord(PrimaryKey, ds)
        End Function

        Public Function InventariosValidate(ID As Integer, Sucursal As Integer, clv_usuario As Long, ByRef Mensaje As String) As Boolean
            Return Inventarios.Validate(ID, Sucursal, clv_usuario, Mensaje)
        End Function

        Public Function InventariosProcesar(ID As Integer, ByRef Mensaje As String, ByRef HasToPrint As Boolean) As ProcessResult
            Return Inventarios.Procesar(ID, Mensaje, HasToPrint)
        End Function

        Public Function InventariosCancelar(ID As Integer, clv_usuario As Long, Motivo As String, ByRef Mensaje As String, Sucursal As Integer) As Boolean
            Return Inventarios.Cancelar(ID, clv_usuario, Motivo, Mensaje, Sucursal)
        End Function

        Public Function InventariosGetFromOrigen(ID As Integer) As Integer
            Return Inventarios.GetFromOrigen(ID)
        End Function

        Public Function InventariosGetReporte(PrimaryKey As Integer) As DataSet
            Return InventariosGetRecord(PrimaryKey)
        End Function

        Public Function InventariosGetKardex(PrimaryKey As Integer) As DataSet
            Return Inventarios.GetKardex(PrimaryKey)
        End Function

        Public Function InventariosGetResumen(fecha As Date, sucursal As Integer) As DataSet
            Return Inventarios.GetResumen(fecha, sucursal)
        End Function

        Public Function InventariosGetChartDefaultDataSource(fecha As Date, sucursal As Integer) As DataSet
            Return Inventarios.GetDefaultChartDataSource(fecha, sucursal)
        End Function

        Public Function ArticulosGetDataSet(Criteria As String, Almacen As String, ListaPrecios As Integer) As DataSet
            Return Articulos.GetTableDataSet(Criteria, Almacen, ListaPrecios, "Articulos", True)
        End Function

        Public Function ArticulosGetRecord(PrimaryKey As String, Categoria As String, ListaPrecios As Integer, Sucursal As Integer, Almacen As String, Total As Double) As DataSet
            Return Articulos.GetRecord(PrimaryKey, Categoria, ListaPrecios, Sucursal, Almacen, Total, "Articulos", True)
        End Function

        Public Function ArticulosGetExistencias(Articulo As String, Sucursal As Integer, Cantidad As Integer) As DataSet
            Return Articulos.GetExistencias(Articulo, Sucursal, Cantidad)
        End Function

        Public Function ArticulosGetKardex(Articulo As String, Almacen As String) As DataSet
            Return Articulos.GetKardex(Articulo, Almacen)
        End Function

        Public Function ArticulosGetTradeIn(Articulo As String, Sucursal As Integer) As DataSet
            Return Articulos.GetTradeIn(Articulo, Sucursal)
        End Function

        Public Function MaximosMinimosGetDataSet(Criteria As String, Almacen As String) As DataSet
            Return MaximosMinimos.GetTableDataSet(Criteria, Almacen, "MaximosMinimos", False)
        End Function

        Public Function MaximosMinimosSaveDataSet(ByRef ds As DataSet) As Integer
            Return MaximosMinimos.Save(ds, "MaximosMinimos")
        End Function

        Public Function InventarioCiclicoGetTableDataSet(Sucursal As Integer, FilterCriteria As String) As DataSet
            Return InventariosCiclicos.GetTableDataSet(Sucursal, FilterCriteria, "InventariosCiclico", True)
        End Function

        Public Function InventarioCiclicoGetRecord(PrimaryKey As Integer, Sucursal As Integer, Almacen As String) As DataSet
            Dim ds As DataSet = InventariosCiclicos.GetRecord(PrimaryKey, "InventariosCiclico", True)
            DetalleInventarioCiclico.GetTableDataSet(ds, PrimaryKey, Sucursal, Almacen, "DetalleInventarioCiclico")
            Return ds
        End Function

        Public Function InventarioCiclicoSaveRecord(ByRef PrimaryKey As String, ByRef ds As DataSet) As Boolean
            Return InventariosCiclicos.SaveRecord(PrimaryKey, ds)
        End Function

        Public Function InventarioCiclicoValidate(ID As Integer, ByRef Mensaje As String) As Boolean
            Return InventariosCiclicos.Validate(ID, Mensaje)
        End Function

        Public Function InventarioCiclicoCancelar(PrimaryKey As Integer, ByRef strMensaje As String) As Boolean
            Return InventariosCiclicos.Cancelar(PrimaryKey, strMensaje)
        End Function

        Public Function InventarioCiclicoProcesar(ID As Integer, ByRef strMensaje As String) As ProcessResult
            Return InventariosCiclicos.IncidenciaProcesar(ID, strMensaje)
        End Function

        Public Function InventarioCiclicoGetReporte(PrimaryKey As Integer) As DataSet
            Return InventariosCiclicos.GetReporte(PrimaryKey, "InventariosCiclico", True)
        End Function
#End Region

#Region "HumanResources (LJornadas, LIncidencias, LPersonal)"
        Public Function JornadasGetDataSet(FilterCriteria As String) As DataSet
            Return Jornadas.GetTableDataSet(FilterCriteria, "Jornada", True)
        End Function

        Public Function JornadasGetRecord(PrimaryKey As String) As DataSet
            Dim ds As DataSet = Jornadas.GetRecord(PrimaryKey, "Jornada", True)
            DetalleJornada.GetTableDataSet(ds, PrimaryKey, "DetalleJornada")
            Return ds
        End Function

        Public Function JornadasSaveDataSet(ByRef ds As DataSet) As Integer
            Jornadas.Save(ds, "Jornada")
            Return DetalleJornada.Save(ds, "DetalleJornada")
        End Function

        Public Function IncidenciasGetDataSet(FilterCriteria As String) As DataSet
            Return Incidencias.GetTableDataSet(FilterCriteria, "Incidencias", False)
        End Function

        Public Function IncidenciasGetRecord(PrimaryKey As String) As DataSet
            Return Incidencias.GetRecord(PrimaryKey, "Incidencias", True)
        End Function

        Public Function IncidenciasSaveDataSet(ByRef ds As DataSet) As Integer
            Return Incidencias.Save(ds, "Incidencias")
        End Function

        Public Function IncidenciasProcesar(ID As Integer, ByRef strMensaje As String, ByRef HasToPrint As Boolean, Observaciones As String) As ProcessResult
            Return Incidencias.IncidenciaProcesar(ID, strMensaje, HasToPrint, Observaciones)
        End Function

        Public Function IncidenciasCancelar(ID As Integer, clv_usuario As Long, Motivo As String, ByRef Mensaje As String) As Boolean
            Return Incidencias.Cancelar(ID, clv_usuario, Motivo, Mensaje)
        End Function

        Public Function IncidenciasValidate(ID As Integer, ByRef Mensaje As String) As Boolean
            Return Incidencias.Validate(ID, Mensaje)
        End Function

        Public Function VacacionesSaveDataSet(ByRef ds As DataSet) As Integer
            Return Vacaciones.Save(ds, "Incidencias")
        End Function

        Public Function IncidenciasGetReporteVacaciones(PrimaryKey As Integer) As DataSet
            Return Incidencias.GetReporteVacaciones(PrimaryKey, "Incidencias", True)
        End Function

        Public Function GetPersonalRecord(PrimaryKey As String) As DataSet
            Dim ds As DataSet = Personal.GetRecord(PrimaryKey, "Personal", True)
            Personal.GetTableDataSet(ds, CInt(PrimaryKey), "", "Personal", True)
            Return ds
        End Function

        Public Function GetPersonalDataSet(Sucursal As Integer, FilterCriteria As String) As DataSet
            Return Personal.GetTableDataSet(Sucursal, FilterCriteria, "Personal", True)
        End Function

        Public Function GetAsistenciaPersonalXFecha(fecha As Date, person As Integer) As DataSet
            Return Personal.GetAsistenciasXFecha(fecha, person)
        End Function
#End Region

    End Class

End Namespace
