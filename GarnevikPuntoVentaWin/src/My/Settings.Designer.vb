Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "15.9.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property HideWhenMinimized() As Boolean
            Get
                Return CType(Me("HideWhenMinimized"),Boolean)
            End Get
            Set
                Me("HideWhenMinimized") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ShowBalloonMessages() As Boolean
            Get
                Return CType(Me("ShowBalloonMessages"),Boolean)
            End Get
            Set
                Me("ShowBalloonMessages") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ReportsPath() As String
            Get
                Return CType(Me("ReportsPath"),String)
            End Get
            Set
                Me("ReportsPath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property HelpPath() As String
            Get
                Return CType(Me("HelpPath"),String)
            End Get
            Set
                Me("HelpPath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property LoadPanelManagerSettings() As Boolean
            Get
                Return CType(Me("LoadPanelManagerSettings"),Boolean)
            End Get
            Set
                Me("LoadPanelManagerSettings") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property LoadCommandManagerSettings() As Boolean
            Get
                Return CType(Me("LoadCommandManagerSettings"),Boolean)
            End Get
            Set
                Me("LoadCommandManagerSettings") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property LoadGridsSettings() As Boolean
            Get
                Return CType(Me("LoadGridsSettings"),Boolean)
            End Get
            Set
                Me("LoadGridsSettings") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ExcelIncludeFormat() As Boolean
            Get
                Return CType(Me("ExcelIncludeFormat"),Boolean)
            End Get
            Set
                Me("ExcelIncludeFormat") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ExcelIncludeCollapsed() As Boolean
            Get
                Return CType(Me("ExcelIncludeCollapsed"),Boolean)
            End Get
            Set
                Me("ExcelIncludeCollapsed") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ExcelIncludeChild() As Boolean
            Get
                Return CType(Me("ExcelIncludeChild"),Boolean)
            End Get
            Set
                Me("ExcelIncludeChild") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ExcelIncludeHeaders() As Boolean
            Get
                Return CType(Me("ExcelIncludeHeaders"),Boolean)
            End Get
            Set
                Me("ExcelIncludeHeaders") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property InclusiveSearch() As Boolean
            Get
                Return CType(Me("InclusiveSearch"),Boolean)
            End Get
            Set
                Me("InclusiveSearch") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property CloseFilterAtSearch() As Boolean
            Get
                Return CType(Me("CloseFilterAtSearch"),Boolean)
            End Get
            Set
                Me("CloseFilterAtSearch") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property PromptSaveAtCancel() As Boolean
            Get
                Return CType(Me("PromptSaveAtCancel"),Boolean)
            End Get
            Set
                Me("PromptSaveAtCancel") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LastUserNameLogged() As String
            Get
                Return CType(Me("LastUserNameLogged"),String)
            End Get
            Set
                Me("LastUserNameLogged") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property SerializeFilters() As Boolean
            Get
                Return CType(Me("SerializeFilters"),Boolean)
            End Get
            Set
                Me("SerializeFilters") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ShowHiddenFilters() As Boolean
            Get
                Return CType(Me("ShowHiddenFilters"),Boolean)
            End Get
            Set
                Me("ShowHiddenFilters") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Remoto")>  _
        Public Property OperationMode() As Global.Garnevik.PuntoVenta.Library.Common.Utilities.OperationMode
            Get
                Return CType(Me("OperationMode"),Global.Garnevik.PuntoVenta.Library.Common.Utilities.OperationMode)
            End Get
            Set
                Me("OperationMode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Sucursal")>  _
        Public Property PosType() As Global.Garnevik.PuntoVenta.Library.Common.Utilities.PosType
            Get
                Return CType(Me("PosType"),Global.Garnevik.PuntoVenta.Library.Common.Utilities.PosType)
            End Get
            Set
                Me("PosType") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Sucursal() As Integer
            Get
                Return CType(Me("Sucursal"),Integer)
            End Get
            Set
                Me("Sucursal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ClienteGarnevik() As String
            Get
                Return CType(Me("ClienteGarnevik"),String)
            End Get
            Set
                Me("ClienteGarnevik") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property NumEstacion() As Integer
            Get
                Return CType(Me("NumEstacion"),Integer)
            End Get
            Set
                Me("NumEstacion") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CtaDinero() As String
            Get
                Return CType(Me("CtaDinero"),String)
            End Get
            Set
                Me("CtaDinero") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property NoCopias() As Integer
            Get
                Return CType(Me("NoCopias"),Integer)
            End Get
            Set
                Me("NoCopias") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AskNoCopias() As Boolean
            Get
                Return CType(Me("AskNoCopias"),Boolean)
            End Get
            Set
                Me("AskNoCopias") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50")>  _
        Public Property NoPartidas() As Integer
            Get
                Return CType(Me("NoPartidas"),Integer)
            End Get
            Set
                Me("NoPartidas") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("crFormatoVenta.rpt")>  _
        Public Property FormatoNota() As String
            Get
                Return CType(Me("FormatoNota"),String)
            End Get
            Set
                Me("FormatoNota") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("crFacturaTermica.rpt")>  _
        Public Property FormatoFactura() As String
            Get
                Return CType(Me("FormatoFactura"),String)
            End Get
            Set
                Me("FormatoFactura") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("crFormatoVenta.rpt")>  _
        Public Property FormatoCotizacion() As String
            Get
                Return CType(Me("FormatoCotizacion"),String)
            End Get
            Set
                Me("FormatoCotizacion") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("crFormatoVenta.rpt")>  _
        Public Property FormatoPedido() As String
            Get
                Return CType(Me("FormatoPedido"),String)
            End Get
            Set
                Me("FormatoPedido") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("crFormatoVenta.rpt")>  _
        Public Property FormatoDevolucion() As String
            Get
                Return CType(Me("FormatoDevolucion"),String)
            End Get
            Set
                Me("FormatoDevolucion") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("crCompra.rpt")>  _
        Public Property FormatoCompra() As String
            Get
                Return CType(Me("FormatoCompra"),String)
            End Get
            Set
                Me("FormatoCompra") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ExcelExport.xlsm")>  _
        Public Property LastExcelExportFileName() As String
            Get
                Return CType(Me("LastExcelExportFileName"),String)
            End Get
            Set
                Me("LastExcelExportFileName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("PDFExport.pdf")>  _
        Public Property LastPDFExportFileName() As String
            Get
                Return CType(Me("LastPDFExportFileName"),String)
            End Get
            Set
                Me("LastPDFExportFileName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AlmacenPrimario() As String
            Get
                Return CType(Me("AlmacenPrimario"),String)
            End Get
            Set
                Me("AlmacenPrimario") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AlmacenSecundario() As String
            Get
                Return CType(Me("AlmacenSecundario"),String)
            End Get
            Set
                Me("AlmacenSecundario") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2087")>  _
        Public Property ClienteDefault() As String
            Get
                Return CType(Me("ClienteDefault"),String)
            End Get
            Set
                Me("ClienteDefault") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Precio3")>  _
        Public Property ListaPrecios() As Global.Garnevik.PuntoVenta.Library.Common.Utilities.ListaPrecios
            Get
                Return CType(Me("ListaPrecios"),Global.Garnevik.PuntoVenta.Library.Common.Utilities.ListaPrecios)
            End Get
            Set
                Me("ListaPrecios") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://pos.example/ws/pos.asmx")>  _
        Public Property WebServiceURL() As String
            Get
                Return CType(Me("WebServiceURL"),String)
            End Get
            Set
                Me("WebServiceURL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://pos.example/ws/loyalty.asmx")>  _
        Public Property LoyaltyWebServiceURL() As String
            Get
                Return CType(Me("LoyaltyWebServiceURL"),String)
            End Get
            Set
                Me("LoyaltyWebServiceURL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://pos.example/ws/franquicia.asmx")>  _
        Public Property FranchiseWebServiceURL() As String
            Get
                Return CType(Me("FranchiseWebServiceURL"),String)
            End Get
            Set
                Me("FranchiseWebServiceURL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("smtp.gmail.com")>  _
        Public Property SMTPServer() As String
            Get
                Return CType(Me("SMTPServer"),String)
            End Get
            Set
                Me("SMTPServer") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("587")>  _
        Public Property SMTPPort() As String
            Get
                Return CType(Me("SMTPPort"),String)
            End Get
            Set
                Me("SMTPPort") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("pos@mail.example")>  _
        Public Property SMTPAccount() As String
            Get
                Return CType(Me("SMTPAccount"),String)
            End Get
            Set
                Me("SMTPAccount") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("YOUR_SMTP_PASSWORD")>  _
        Public Property SMTPPassword() As String
            Get
                Return CType(Me("SMTPPassword"),String)
            End Get
            Set
                Me("SMTPPassword") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SMTPCC() As String
            Get
                Return CType(Me("SMTPCC"),String)
            End Get
            Set
                Me("SMTPCC") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost/Garnevik.PuntoVenta.Web/ws/loyalty.asmx")>  _
        Public ReadOnly Property Garnevik_PuntoVenta_policies_loyalty() As String
            Get
                Return CType(Me("Garnevik_PuntoVenta_policies_loyalty"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost/pos/ws/franquicia.asmx")>  _
        Public ReadOnly Property Garnevik_PuntoVenta_knpos_franquicia() As String
            Get
                Return CType(Me("Garnevik_PuntoVenta_knpos_franquicia"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://pos.example/download/helpdesk.exe")>  _
        Public Property HelpDeskURL() As String
            Get
                Return CType(Me("HelpDeskURL"),String)
            End Get
            Set
                Me("HelpDeskURL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property UILanguage() As String
            Get
                Return CType(Me("UILanguage"),String)
            End Get
            Set
                Me("UILanguage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("192.168.1.10")>  _
        Public Property PinpadIP() As String
            Get
                Return CType(Me("PinpadIP"),String)
            End Get
            Set
                Me("PinpadIP") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("9001")>  _
        Public Property PinpadPort() As String
            Get
                Return CType(Me("PinpadPort"),String)
            End Get
            Set
                Me("PinpadPort") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property PinpadCredit() As Boolean
            Get
                Return CType(Me("PinpadCredit"),Boolean)
            End Get
            Set
                Me("PinpadCredit") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property PinpadDebit() As Boolean
            Get
                Return CType(Me("PinpadDebit"),Boolean)
            End Get
            Set
                Me("PinpadDebit") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property PinpadEBT() As Boolean
            Get
                Return CType(Me("PinpadEBT"),Boolean)
            End Get
            Set
                Me("PinpadEBT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property PinpadGift() As Boolean
            Get
                Return CType(Me("PinpadGift"),Boolean)
            End Get
            Set
                Me("PinpadGift") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("192.168.1.1")>  _
        Public Property PaywarePCIP() As String
            Get
                Return CType(Me("PaywarePCIP"),String)
            End Get
            Set
                Me("PaywarePCIP") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4532")>  _
        Public Property PaywarePCPort() As String
            Get
                Return CType(Me("PaywarePCPort"),String)
            End Get
            Set
                Me("PaywarePCPort") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("YOUR_CLIENT_ID")>  _
        Public Property PaywarePCClientID() As String
            Get
                Return CType(Me("PaywarePCClientID"),String)
            End Get
            Set
                Me("PaywarePCClientID") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NoIntegrado")>  _
        Public Property Integracion() As Global.Garnevik.PuntoVenta.Library.Common.Utilities.TipoIntegracion
            Get
                Return CType(Me("Integracion"),Global.Garnevik.PuntoVenta.Library.Common.Utilities.TipoIntegracion)
            End Get
            Set
                Me("Integracion") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property BancomerKeysLoaded() As Boolean
            Get
                Return CType(Me("BancomerKeysLoaded"),Boolean)
            End Get
            Set
                Me("BancomerKeysLoaded") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property BancomerCopiesVoucher() As Integer
            Get
                Return CType(Me("BancomerCopiesVoucher"),Integer)
            End Get
            Set
                Me("BancomerCopiesVoucher") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property PreciosNetosSelector() As Boolean
            Get
                Return CType(Me("PreciosNetosSelector"),Boolean)
            End Get
            Set
                Me("PreciosNetosSelector") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ConfirmaRedencion() As Boolean
            Get
                Return CType(Me("ConfirmaRedencion"),Boolean)
            End Get
            Set
                Me("ConfirmaRedencion") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("crFormatoServicio.rpt")>  _
        Public Property FormatoServicio() As String
            Get
                Return CType(Me("FormatoServicio"),String)
            End Get
            Set
                Me("FormatoServicio") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("crFormatoGarantia.rpt")>  _
        Public Property FormatoGarantia() As String
            Get
                Return CType(Me("FormatoGarantia"),String)
            End Get
            Set
                Me("FormatoGarantia") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property FirstDataComponent() As String
            Get
                Return CType(Me("FirstDataComponent"),String)
            End Get
            Set
                Me("FirstDataComponent") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property FirstCopiesVoucher() As Integer
            Get
                Return CType(Me("FirstCopiesVoucher"),Integer)
            End Get
            Set
                Me("FirstCopiesVoucher") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("60")>  _
        Public Property FirstDataTimeout() As Integer
            Get
                Return CType(Me("FirstDataTimeout"),Integer)
            End Get
            Set
                Me("FirstDataTimeout") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.Garnevik.PuntoVenta.Win.My.MySettings
            Get
                Return Global.Garnevik.PuntoVenta.Win.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
