Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace proxy
    
    Partial Public Class pos
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Event UsuariosGetSecurityCompleted As UsuariosGetSecurityCompletedEventHandler
        
        '''<remarks/>
        Public Event PermisosGetDatasetCompleted As PermisosGetDatasetCompletedEventHandler
        
        '''<remarks/>
        Public Event ReportesGetDatasetCompleted As ReportesGetDatasetCompletedEventHandler
        
        '''<remarks/>
        Public Event ChangePasswordCompleted As ChangePasswordCompletedEventHandler
        
        '''<remarks/>
        Public Event UsuariosAutorizacionCompleted As UsuariosAutorizacionCompletedEventHandler
        
        '''<remarks/>
        Public Event LoadCatalogosCompleted As LoadCatalogosCompletedEventHandler
        
        '''<remarks/>
        Public Event GetTipoSucursalCompleted As GetTipoSucursalCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCodigoPostalCompleted As GetCodigoPostalCompletedEventHandler
        
        '''<remarks/>
        Public Event InventariosGetDataSetCompleted As InventariosGetDataSetCompletedEventHandler
        
        '''<remarks/>
        Public Event InventariosGetRecordCompleted As InventariosGetRecordCompletedEventHandler
        
        '''<remarks/>
        Public Event InventariosSaveDataSetCompleted As InventariosSaveDataSetCompletedEventHandler
        
        '''<remarks/>
        Public Event InventariosSaveRecordCompleted As InventariosSaveRecordCompletedEventHandler
        
        '''<remarks/>
        Public Event InventariosValidateCompleted As InventariosValidateCompletedEventHandler
        
        '''<remarks/>
        Public Event InventariosProcesarCompleted As InventariosProcesarCompletedEventHandler
        
        '''<remarks/>
        Public Event InventariosCancelarCompleted As InventariosCancelarCompletedEventHandler
        
        '''<remarks/>
        Public Event InventariosGetFromOrigenCompleted As InventariosGetFromOrigenCompletedEventHandler
        
        '''<remarks/>
        Public Event InventariosGetReporteCompleted As InventariosGetReporteCompletedEventHandler
        
        '''<remarks/>
        Public Event InventariosGetKardexCompleted As InventariosGetKardexCompletedEventHandler
        
        '''<remarks/>
        Public Event InventariosGetResumenCompleted As InventariosGetResumenCompletedEventHandler
        
        '''<remarks/>
        Public Event InventariosGetChartDefaultDataSourceCompleted As InventariosGetChartDefaultDataSourceCompletedEventHandler
        
        '''<remarks/>
        Public Event VentasGetDataSetCompleted As VentasGetDataSetCompletedEventHandler
        
        '''<remarks/>
        Public Event VentasGetRecordCompleted As VentasGetRecordCompletedEventHandler
    End Class
    
End Namespace
