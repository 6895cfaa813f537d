Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace proxy
    
    Partial Public Class pos
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each event uses its own delegate type, so a handler must match that delegate's
        ''' signature, and a Handles clause or AddHandler call refers to the event by name; renaming
        ''' one breaks that subscriber.
        ''' </summary>
        Public Event ArticulosGetTradeInCompleted As ArticulosGetTradeInCompletedEventHandler
        
        ''' <summary>
        ''' MaximosMinimos has only whole-data-set get and save events here, with no per-record pair
        ''' like the user, group and coupon events below.
        ''' </summary>
        Public Event MaximosMinimosGetDataSetCompleted As MaximosMinimosGetDataSetCompletedEventHandler
        
        Public Event MaximosMinimosSaveDataSetCompleted As MaximosMinimosSaveDataSetCompletedEventHandler
        
        ''' <summary>
        ''' GruposUsuario and Usuarios each expose the same four completions: get and save, each for
        ''' a whole data set or for a single record.
        ''' </summary>
        Public Event GruposUsuarioGetDataSetCompleted As GruposUsuarioGetDataSetCompletedEventHandler
        
        Public Event GruposUsuarioGetRecordCompleted As GruposUsuarioGetRecordCompletedEventHandler
        
        Public Event GruposUsuarioSaveDataSetCompleted As GruposUsuarioSaveDataSetCompletedEventHandler
        
        Public Event GruposUsuarioSaveRecordCompleted As GruposUsuarioSaveRecordCompletedEventHandler
        
        ''' <summary>
        ''' Subscribing to one of these events does not subscribe to its counterpart, so code that
        ''' loads with GetDataSet and writes with SaveDataSet must attach a handler to both events.
        ''' </summary>
        Public Event UsuariosGetDataSetCompleted As UsuariosGetDataSetCompletedEventHandler
        
        Public Event UsuariosGetRecordCompleted As UsuariosGetRecordCompletedEventHandler
        
        Public Event UsuariosSaveDataSetCompleted As UsuariosSaveDataSetCompletedEventHandler
        
        Public Event UsuariosSaveRecordCompleted As UsuariosSaveRecordCompletedEventHandler
        
        ''' <summary>
        ''' Besides the four get and save events, only Cupones adds search, apply and cancel
        ''' completions.
        ''' </summary>
        Public Event CuponesGetDataSetCompleted As CuponesGetDataSetCompletedEventHandler
        
        Public Event CuponesGetRecordCompleted As CuponesGetRecordCompletedEventHandler
        
        Public Event CuponesSaveDataSetCompleted As CuponesSaveDataSetCompletedEventHandler
        
        Public Event CuponesSaveRecordCompleted As CuponesSaveRecordCompletedEventHandler
        
        ''' <summary>
        ''' When one of these events is raised, its handlers run on the raising thread in the order
        ''' they were attached, and a handler that throws stops the handlers after it from running.
        ''' </summary>
        Public Event CuponesSearchCompleted As CuponesSearchCompletedEventHandler
        
        Public Event CuponesAplicarCompleted As CuponesAplicarCompletedEventHandler
        
        Public Event CuponesCancelarCompleted As CuponesCancelarCompletedEventHandler
        
        ''' <summary>
        ''' The report events follow a GetXxx naming pattern rather than the entity-prefixed names
        ''' used above.
        ''' </summary>
        Public Event GetReportInfoCompleted As GetReportInfoCompletedEventHandler
        
        Public Event GetReportSourceCompleted As GetReportSourceCompletedEventHandler
        
        ''' <summary>
        ''' Jornadas has only read completions here, with no save events.
        ''' </summary>
        Public Event JornadasGetDataSetCompleted As JornadasGetDataSetCompletedEventHandler
        
        Public Event JornadasGetRecordCompleted As JornadasGetRecordCompletedEventHandler
    End Class
    
End Namespace
