' Declares the completion events of a SOAP web-service client proxy, one per named operation,
' grouped as FirstData, Agentes, Clientes, Asociados and Articulos. Because the class inherits
' SoapHttpClientProtocol, callers can subscribe to the event that matches an operation and receive
' its outcome through that event's own handler delegate instead of waiting on the call. The class
' is partial, so these declarations join the other declarations of pos as one type.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace proxy
    
    Partial Public Class pos
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The three FirstData events cover CreateRecord, SaveDataSet and GetReporte, and each uses
        ''' a distinct delegate type.
        ''' </summary>
        Public Event FirstDataCreateRecordCompleted As FirstDataCreateRecordCompletedEventHandler
        
        Public Event FirstDataSaveDataSetCompleted As FirstDataSaveDataSetCompletedEventHandler
        
        Public Event FirstDataGetReporteCompleted As FirstDataGetReporteCompletedEventHandler
        
        ''' <summary>
        ''' Agentes events pair a dataset read and a single-record read with a dataset save.
        ''' </summary>
        Public Event AgentesGetDataSetCompleted As AgentesGetDataSetCompletedEventHandler
        
        Public Event AgentesGetRecordCompleted As AgentesGetRecordCompletedEventHandler
        
        Public Event AgentesSaveDataSetCompleted As AgentesSaveDataSetCompletedEventHandler
        
        ''' <summary>
        ''' Clientes events add ValidaMembresia and ReactivaMembresia alongside the read, save and
        ''' existence checks.
        ''' </summary>
        Public Event ClientesGetDataSetCompleted As ClientesGetDataSetCompletedEventHandler
        
        Public Event ClientesGetRecordCompleted As ClientesGetRecordCompletedEventHandler
        
        Public Event ClientesSaveDataSetCompleted As ClientesSaveDataSetCompletedEventHandler
        
        Public Event ClientesSaveRecordCompleted As ClientesSaveRecordCompletedEventHandler
        
        Public Event ClientesRecordExistsCompleted As ClientesRecordExistsCompletedEventHandler
        
        Public Event ClientesValidaMembresiaCompleted As ClientesValidaMembresiaCompletedEventHandler
        
        Public Event ClientesReactivaMembresiaCompleted As ClientesReactivaMembresiaCompletedEventHandler
        
        Public Event EnrolaAsociadioCompleted As EnrolaAsociadioCompletedEventHandler
        
        Public Event AsociadosGetRecordCompleted As AsociadosGetRecordCompletedEventHandler
        
        Public Event ClientesSearchCompleted As ClientesSearchCompletedEventHandler
        
        Public Event ClientesExistsCompleted As ClientesExistsCompletedEventHandler
        
        Public Event ClientesSaveLocalClientCompleted As ClientesSaveLocalClientCompletedEventHandler
        
        ''' <summary>
        ''' Articulos events cover dataset and record reads plus the Existencias and Kardex queries.
        ''' </summary>
        Public Event ArticulosGetDataSetCompleted As ArticulosGetDataSetCompletedEventHandler
        
        Public Event ArticulosGetRecordCompleted As ArticulosGetRecordCompletedEventHandler
        
        Public Event ArticulosGetExistenciasCompleted As ArticulosGetExistenciasCompletedEventHandler
        
        Public Event ArticulosGetKardexCompleted As ArticulosGetKardexCompletedEventHandler
    End Class
    
End Namespace
