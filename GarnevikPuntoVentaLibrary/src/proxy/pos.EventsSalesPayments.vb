' Declares the completion events of a SOAP-over-HTTP client class that is split across partial
' files, which the compiler merges into one class. Each event's signature comes from its own
' handler delegate type. Callers subscribe with AddHandler or a WithEvents field, and in Visual
' Basic raising an event with no handlers does nothing. Option Strict Off allows late binding and
' implicit narrowing conversions in this part.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace proxy

    Partial Public Class pos
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' The events are grouped by name: sales operations, then freight, loyalty, summary, chart
        ''' and copy, then sale payments and bank-named records. Their order has no effect on
        ''' behaviour.
        ''' </summary>
        Public Event VentasSaveDataSetCompleted As VentasSaveDataSetCompletedEventHandler

        Public Event VentasSaveRecordCompleted As VentasSaveRecordCompletedEventHandler

        Public Event VentasValidateCompleted As VentasValidateCompletedEventHandler

        Public Event VentasProcesarCompleted As VentasProcesarCompletedEventHandler

        Public Event VentasCancelarCompleted As VentasCancelarCompletedEventHandler

        Public Event VentasGetFromOrigenCompleted As VentasGetFromOrigenCompletedEventHandler

        Public Event VentasGetReporteCompleted As VentasGetReporteCompletedEventHandler

        Public Event VentasGetKardexCompleted As VentasGetKardexCompletedEventHandler

        Public Event VentasGetNotasCreditoCompleted As VentasGetNotasCreditoCompletedEventHandler

        Public Event ValidateFleteCompleted As ValidateFleteCompletedEventHandler

        Public Event AutorizaFleteCompleted As AutorizaFleteCompletedEventHandler

        Public Event CalculaPuntosCompleted As CalculaPuntosCompletedEventHandler

        Public Event RegistraLealtadCompleted As RegistraLealtadCompletedEventHandler

        Public Event VentasGetResumenCompleted As VentasGetResumenCompletedEventHandler

        Public Event VentasGetChartDefaultDataSourceCompleted As VentasGetChartDefaultDataSourceCompletedEventHandler

        Public Event VentasCopiarCompleted As VentasCopiarCompletedEventHandler

        Public Event VentaCobroGetRecordCompleted As VentaCobroGetRecordCompletedEventHandler

        Public Event VentaCobroSaveRecordCompleted As VentaCobroSaveRecordCompletedEventHandler

        Public Event VentaCobroValidateCompleted As VentaCobroValidateCompletedEventHandler

        ''' <summary>
        ''' Each event is typed by its own delegate, so a new event here needs a matching handler
        ''' delegate declared alongside it.
        ''' </summary>
        Public Event BancomerCreateRecordCompleted As BancomerCreateRecordCompletedEventHandler

        Public Event BancomerSaveDataSetCompleted As BancomerSaveDataSetCompletedEventHandler

        Public Event BancomerGetReporteCompleted As BancomerGetReporteCompletedEventHandler

    End Class

End Namespace
