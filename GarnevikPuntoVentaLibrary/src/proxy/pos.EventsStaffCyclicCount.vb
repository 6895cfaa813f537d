Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace proxy
    
    Partial Public Class pos
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Event JornadasSaveDataSetCompleted As JornadasSaveDataSetCompletedEventHandler
        
        '''<remarks/>
        Public Event IncidenciasGetDataSetCompleted As IncidenciasGetDataSetCompletedEventHandler
        
        '''<remarks/>
        Public Event IncidenciasGetRecordCompleted As IncidenciasGetRecordCompletedEventHandler
        
        '''<remarks/>
        Public Event IncidenciasSaveDataSetCompleted As IncidenciasSaveDataSetCompletedEventHandler
        
        '''<remarks/>
        Public Event IncidenciasProcesarCompleted As IncidenciasProcesarCompletedEventHandler
        
        '''<remarks/>
        Public Event IncidenciasCancelarCompleted As IncidenciasCancelarCompletedEventHandler
        
        '''<remarks/>
        Public Event IncidenciasValidateCompleted As IncidenciasValidateCompletedEventHandler
        
        '''<remarks/>
        Public Event VacacionesSaveDataSetCompleted As VacacionesSaveDataSetCompletedEventHandler
        
        '''<remarks/>
        Public Event IncidenciasGetReporteVacacionesCompleted As IncidenciasGetReporteVacacionesCompletedEventHandler
        
        '''<remarks/>
        Public Event GetPersonalRecordCompleted As GetPersonalRecordCompletedEventHandler
        
        '''<remarks/>
        Public Event GetPersonalDataSetCompleted As GetPersonalDataSetCompletedEventHandler
        
        '''<remarks/>
        Public Event GetSucursalesCompleted As GetSucursalesCompletedEventHandler
        
        '''<remarks/>
        Public Event GetAsistenciaPersonalXFechaCompleted As GetAsistenciaPersonalXFechaCompletedEventHandler
        
        '''<remarks/>
        Public Event InventarioCiclicoGetRecordCompleted As InventarioCiclicoGetRecordCompletedEventHandler
        
        '''<remarks/>
        Public Event InventarioCiclicoGetTableDataSetCompleted As InventarioCiclicoGetTableDataSetCompletedEventHandler
        
        '''<remarks/>
        Public Event InventarioCiclicoSaveCompleted As InventarioCiclicoSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event InventarioCiclicoSaveRecordCompleted As InventarioCiclicoSaveRecordCompletedEventHandler
        
        '''<remarks/>
        Public Event DetalleInventarioCiclicoSaveCompleted As DetalleInventarioCiclicoSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event InventarioCiclicoValidateCompleted As InventarioCiclicoValidateCompletedEventHandler
        
        '''<remarks/>
        Public Event InventarioCiclicoCancelarCompleted As InventarioCiclicoCancelarCompletedEventHandler
        
        '''<remarks/>
        Public Event InventarioCiclicoProcesarCompleted As InventarioCiclicoProcesarCompletedEventHandler
        
    End Class
    
End Namespace
