Option Strict Off
Option Explicit On

Public NotInheritable Class frmOpcionesProcesar
    Inherits System.Windows.Forms.Form
    Public Sub New()
        MyBase.New()
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Stays Cancelar until OK is clicked with one of the listed options checked, so callers should
    ''' read it after the form closes.
    ''' </summary>
    Public ReadOnly Property Resultado() As GenerarResult
        Get
            Return mResultado
        End Get
    End Property
    ''' <summary>
    ''' The chosen movement as text; stays empty after a cancel, or when OK is clicked with no
    ''' option checked.
    ''' </summary>
    Public ReadOnly Property GeneraMov() As String
        Get
            Return mGenerarMov
        End Get
    End Property
    ''' <summary>
    ''' Only sets whether the order option can be picked; a later call to SetPermissions overrides
    ''' it with the logged user's permission.
    ''' </summary>
    Public WriteOnly Property ShowPedido() As Boolean
        Set(value As Boolean)
            optPedido.Enabled = value
        End Set
    End Property
    Private mResultado As GenerarResult = GenerarResult.Cancelar
    Private mGenerarMov As String = String.Empty

    ''' <summary>
    ''' Reads the flags of the currently logged user, so a user must be logged in before this runs.
    ''' </summary>
    Public Sub SetPermissions()
        optNota.Enabled = ControlApp.ControlApplication.UserLogged.aplica_notas
        ' The plain invoice option can't be chosen once permissions are applied, whatever the
        ' user's flags.
        optFactura.Enabled = False
        optFacturaElectronica.Enabled = ControlApp.ControlApplication.UserLogged.aplica_facturas
        optPedido.Enabled = ControlApp.ControlApplication.UserLogged.aplica_pedidos

    End Sub


    ''OK Button
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        ' Select Case True takes the first checked option in this order; if none is checked, both
        ' values keep their previous state and the form still closes.
        Select Case True
            Case optNota.Checked
                mResultado = GenerarResult.Nota
                mGenerarMov = "Nota"
            Case optFactura.Checked
                mResultado = GenerarResult.Factura
                mGenerarMov = "Factura"
            Case optFacturaElectronica.Checked
                mResultado = GenerarResult.FacturaElectronica
                mGenerarMov = "Factura Electronica"
            Case optPedido.Checked
                mResultado = GenerarResult.FacturaElectronica
                mGenerarMov = "Pedido"

        End Select
        Me.Close()
    End Sub

    ''Cancel Button
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ' mGenerarMov is not reset here, so it keeps any value set by an earlier OK click.
        mResultado = GenerarResult.Cancelar
        Me.Close()
    End Sub


End Class
