' Wraps a SOAP web service for the point-of-sale library. It inherits request handling from
' SoapHttpClientProtocol and binds to the "posSoap" binding declared on the class. The constructor
' reads the endpoint address from application settings. The shadowed Url and UseDefaultCredentials
' properties share one private flag to decide whether the process's default credentials stay
' switched on when the endpoint moves away from a local file-system URL. Each remote operation has
' a matching SendOrPostCallback field, and HelloWorld and ValidateLogin expose Completed events
' for asynchronous results.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace proxy
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="posSoap", [Namespace]:="http://pos.garnevik.com.mx/sucursal")>  _
    Partial Public Class pos
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One SendOrPostCallback field per remote operation, named after that operation. A
        ''' SendOrPostCallback takes a single Object state argument, and each of these fields starts
        ''' as Nothing until something assigns it.
        ''' </summary>
        Private HelloWorldOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ValidateLoginOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UsuariosGetSecurityOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PermisosGetDatasetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReportesGetDatasetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ChangePasswordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UsuariosAutorizacionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoadCatalogosOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTipoSucursalOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCodigoPostalOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InventariosGetDataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InventariosGetRecordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InventariosSaveDataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InventariosSaveRecordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InventariosValidateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InventariosProcesarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InventariosCancelarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InventariosGetFromOrigenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InventariosGetReporteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InventariosGetKardexOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InventariosGetResumenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InventariosGetChartDefaultDataSourceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VentasGetDataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VentasGetRecordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VentasSaveDataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VentasSaveRecordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VentasValidateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VentasProcesarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VentasCancelarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VentasGetFromOrigenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VentasGetReporteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VentasGetKardexOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VentasGetNotasCreditoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ValidateFleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AutorizaFleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CalculaPuntosOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RegistraLealtadOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VentasGetResumenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VentasGetChartDefaultDataSourceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VentasCopiarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VentaCobroGetRecordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VentaCobroSaveRecordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VentaCobroValidateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The Bancomer and FirstData groups each pair a CreateRecord, a SaveDataSet and a
        ''' GetReporte callback.
        ''' </summary>
        Private BancomerCreateRecordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BancomerSaveDataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BancomerGetReporteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FirstDataCreateRecordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FirstDataSaveDataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FirstDataGetReporteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AgentesGetDataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AgentesGetRecordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AgentesSaveDataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ClientesGetDataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ClientesGetRecordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ClientesSaveDataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ClientesSaveRecordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ClientesRecordExistsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ClientesValidaMembresiaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ClientesReactivaMembresiaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EnrolaAsociadioOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AsociadosGetRecordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ClientesSearchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ClientesExistsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ClientesSaveLocalClientOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ArticulosGetDataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ArticulosGetRecordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ArticulosGetExistenciasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ArticulosGetKardexOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ArticulosGetTradeInOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MaximosMinimosGetDataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MaximosMinimosSaveDataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GruposUsuarioGetDataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GruposUsuarioGetRecordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GruposUsuarioSaveDataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GruposUsuarioSaveRecordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UsuariosGetDataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UsuariosGetRecordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UsuariosSaveDataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UsuariosSaveRecordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CuponesGetDataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CuponesGetRecordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CuponesSaveDataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CuponesSaveRecordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CuponesSearchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CuponesAplicarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CuponesCancelarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetReportInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetReportSourceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private JornadasGetDataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private JornadasGetRecordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private JornadasSaveDataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IncidenciasGetDataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IncidenciasGetRecordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IncidenciasSaveDataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IncidenciasProcesarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IncidenciasCancelarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IncidenciasValidateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VacacionesSaveDataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IncidenciasGetReporteVacacionesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPersonalRecordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPersonalDataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSucursalesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAsistenciaPersonalXFechaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InventarioCiclicoGetRecordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InventarioCiclicoGetTableDataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InventarioCiclicoSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InventarioCiclicoSaveRecordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DetalleInventarioCiclicoSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InventarioCiclicoValidateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InventarioCiclicoCancelarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InventarioCiclicoProcesarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InventarioCiclicoGetReporteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Starts False, as every Boolean field does. True means the credential setting counts as
        ''' deliberately chosen, so the Url setter leaves UseDefaultCredentials untouched. The
        ''' UseDefaultCredentials setter and the constructor's non-local branch set it True. Only
        ''' the constructor's local-URL branch sets it False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' Runs the SoapHttpClientProtocol constructor before any property of this class is
            ' touched.
            MyBase.New
            ' Assigning Me.Url goes through the shadowed setter below rather than straight to the
            ' base property. The setter's credential check therefore runs here with the flag still
            ' at its initial False.
            Me.Url = Global.Garnevik.PuntoVenta.Library.My.MySettings.Default.Garnevik_PuntoVenta_Library_proxy_pos
            ' A local file-system endpoint turns default credentials on but records them as not
            ' explicitly chosen. A later switch to a non-local Url can then turn them back off.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Must come after the assignment above, because the shadowed UseDefaultCredentials
                ' setter sets the flag True. Swapping the two lines would leave the flag True, and
                ' the Url setter could then never clear the credentials.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint, UseDefaultCredentials keeps whatever value the base
                ' class gave it. The flag is marked True so later Url changes never alter that
                ' value.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows only hides the base Url. Code holding this object through a
        ''' SoapHttpClientProtocol reference reaches MyBase.Url directly and skips the credential
        ''' logic below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reads straight from the base, so the value returned is always the one stored by
                ' the setter's last line.
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the old URL is local, the caller never set
                ' credentials explicitly, and the new URL is not local. Example: the object is
                ' built with a local URL (defaults on, flag False), then Url is set to a remote
                ' address, so the condition is True and defaults are turned off. If the caller had
                ' set UseDefaultCredentials = True first, the flag is True and defaults stay on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays False. Going through
                    ' Me.UseDefaultCredentials would mark the choice as explicit and block later
                    ' automatic changes.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address is stored only after the check, because the check has to read
                ' the old value from MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadowed so that every assignment counts as an explicit choice, even one that repeats
        ''' the current value. The Url setter then respects it.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Returns the base value, which may have been changed by the Url setter without
                ' this setter being called.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base property is updated first. The flag then records that the caller, not
                ' the class, decided the value.
                MyBase.UseDefaultCredentials = value
                ' Nothing in this class sets the flag back to False after this, except the
                ' constructor's local-URL branch, which runs only once per object.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event HelloWorldCompleted As HelloWorldCompletedEventHandler
        
        '''<remarks/>
        Public Event ValidateLoginCompleted As ValidateLoginCompletedEventHandler
        
    End Class
    
End Namespace
