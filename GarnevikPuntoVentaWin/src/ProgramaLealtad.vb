''' <summary>
''' Wraps the loyalty web service for one customer. The three-argument constructor points the client
''' at the given address, reads the point balance and affiliation branch, and sets Online to True
''' only if that succeeds. Callers then set the movement fields and point amounts before
''' RegistraTransacciones sends the deduction and accumulation and adjusts the local balance.
''' KardexLealtad and SendMail also call the client, which only the three-argument constructor
''' creates, so after the parameterless constructor ws stays Nothing.
''' </summary>
Public Class ProgramaLealtad
    'Declaraciones
    Private ws As Garnevik.PuntoVenta.Win.policies.loyalty
    ''' <summary>
    ''' False until the balance lookup succeeds, and False again after any failure in the
    ''' constructor.
    ''' </summary>
    Private mOnline As Boolean = False
    Private mPuntosOtorgados As Double = 0
    Private mPuntosRedimidos As Double = 0
    Private mSaldo As Double = 0
    Private mSucursalAfiliacion As String = String.Empty
    Private mMov As String = String.Empty
    Private mMovID As String = String.Empty
    Private mModuloID As Integer
    Private mEstatus As String = String.Empty
    Private mCliente As String = String.Empty
    Private mImporte As Double = 0

    'Propiedades
    Public ReadOnly Property Online() As Boolean
        Get
            Return mOnline
        End Get
    End Property

    Public Property PuntosOtorgados() As Double
        Get
            Return mPuntosOtorgados
        End Get
        Set(value As Double)
            mPuntosOtorgados = value
        End Set
    End Property

    Public Property PuntosRedimidos() As Double
        Get
            Return mPuntosRedimidos
        End Get
        Set(value As Double)
            mPuntosRedimidos = value
        End Set
    End Property

    Public ReadOnly Property Saldo() As Double
        Get
            Return mSaldo
        End Get
    End Property

    Public ReadOnly Property SucursalAfiliacion() As String
        Get
            Return mSucursalAfiliacion
        End Get
    End Property

    ''' <summary>
    ''' The identifier depends on the PosType setting. Corporativo gives a fixed literal, and
    ''' Cliente gives "POS" followed by ClienteGarnevik, so a setting of "12" gives "POS12". Any
    ''' other type gives an empty string.
    ''' </summary>
    Public ReadOnly Property POSID() As String
        Get
            Dim strPOSID As String = String.Empty
            Select Case My.Settings.PosType
                Case Garnevik.PuntoVenta.Library.Common.Utilities.PosType.Corporativo
                    strPOSID = "GARNEVIK"
                Case Garnevik.PuntoVenta.Library.Common.Utilities.PosType.Cliente
                    strPOSID = "POS" & My.Settings.ClienteGarnevik
            End Select
            Return strPOSID
        End Get
    End Property
    Public WriteOnly Property Mov() As String
        Set(value As String)
            mMov = value
        End Set
    End Property
    Public WriteOnly Property MovID() As String
        Set(value As String)
            mMovID = value
        End Set
    End Property
    Public WriteOnly Property ModuloID() As Integer
        Set(value As Integer)
            mModuloID = value
        End Set
    End Property
    Public WriteOnly Property Estatus() As String
        Set(value As String)
            mEstatus = value
        End Set
    End Property
    Public WriteOnly Property Cliente() As String
        Set(value As String)
            mCliente = value
        End Set
    End Property
    Public WriteOnly Property Importe() As Double
        Set(value As Double)
            mImporte = value
        End Set
    End Property

    'Constructores
    Public Sub New()
    End Sub
    Public Sub New(Cliente As String, Sucursal As Integer, WebServiceURL As String)
        Try
            ws = New Garnevik.PuntoVenta.Win.policies.loyalty
            ws.Url = WebServiceURL
            ' Reads only the first row of the "Clientes" table. A missing table or row throws and
            ' lands in the catch, as any service error does.
            Dim ds As DataSet = ws.GetSaldo(Cliente, Sucursal)
            ' A DBNull balance is read as zero.
            mSaldo = Garnevik.PuntoVenta.Library.Common.Utilities.SqlValidators.doZeroIfDBNull(ds.Tables("Clientes").Rows(0)("SaldoPuntos"))
            mSucursalAfiliacion = Garnevik.PuntoVenta.Library.Common.Utilities.SqlValidators.doZeroStringIfDBNull(ds.Tables("Clientes").Rows(0)("SucursalAfiliacion"))
            ' An empty affiliation branch is reported as "Internet".
            If mSucursalAfiliacion = String.Empty Then mSucursalAfiliacion = "Internet"
            mCliente = Cliente
            mOnline = True
        Catch ex As Exception
            ' Failures are shown as a warning balloon instead of propagating, so callers must
            ' check Online.
            Call ControlApp.ControlApplication.BallonMsg(ex.Message, "", ToolTipIcon.Warning)
            mOnline = False
        End Try
    End Sub

    'Metodos
    Public Sub RegistraTransacciones()
        ' Redemption is sent before accumulation, and each call is made only when its amount is
        ' above zero.
        If mPuntosRedimidos > 0 Then
            ws.RegistraTransaccion(POSID, My.Settings.Sucursal, mMov, mMovID, mModuloID, mEstatus, mCliente, mImporte, mPuntosRedimidos, "Deducir")
        End If
        If mPuntosOtorgados > 0 Then
            ws.RegistraTransaccion(POSID, My.Settings.Sucursal, mMov, mMovID, mModuloID, mEstatus, mCliente, mImporte, mPuntosOtorgados, "Acumular")
        End If
        ' Worked example: a balance of 100 with 10 granted and 30 redeemed becomes 80. Zero
        ' amounts leave the balance unchanged.
        mSaldo = mSaldo + mPuntosOtorgados - mPuntosRedimidos
    End Sub

    Public Sub KardexLealtad()
        Dim crDoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        ' The report file is resolved under the ReportsPath setting, and its data comes from the
        ' service's kardex for the current customer.
        crDoc.Load(System.IO.Path.Combine(My.Settings.ReportsPath, "crKardexLealtad.rpt"))
        crDoc.SetDataSource(ws.KardexLealtad(mCliente))
        Dim frmReportPreviewEdit As New frmReportPreview
        frmReportPreviewEdit.Caption = "Kardex Lealtad " & mCliente
        frmReportPreviewEdit.crViewer.ReportSource = crDoc
        ' The preview is shown modelessly, so this method returns while the form stays open.
        frmReportPreviewEdit.Show()
    End Sub

    Public Sub SendMail(tarjeta As String)
        ws.EnviarEmail(mCliente, tarjeta)
    End Sub
End Class
