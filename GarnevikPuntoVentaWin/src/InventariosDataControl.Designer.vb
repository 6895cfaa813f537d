<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InventariosDataControl
    Inherits Garnevik.PuntoVenta.Win.DataControl

    'Control overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblAlmacenOrigen = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblAlmacenDestino = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtObservaciones = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.grdArticulos = New Janus.Windows.GridEX.GridEX()
        CType(Me.grdArticulos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Almacén:"
        '
        'lblAlmacenOrigen
        '
        Me.lblAlmacenOrigen.Location = New System.Drawing.Point(100, 11)
        Me.lblAlmacenOrigen.Name = "lblAlmacenOrigen"
        Me.lblAlmacenOrigen.Size = New System.Drawing.Size(220, 15)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(330, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Destino:"
        '
        'lblAlmacenDestino
        '
        Me.lblAlmacenDestino.Location = New System.Drawing.Point(400, 11)
        Me.lblAlmacenDestino.Name = "lblAlmacenDestino"
        Me.lblAlmacenDestino.Size = New System.Drawing.Size(220, 15)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Observaciones:"
        '
        'txtObservaciones
        '
        Me.txtObservaciones.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtObservaciones.Location = New System.Drawing.Point(100, 35)
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Size = New System.Drawing.Size(532, 21)
        '
        'grdArticulos
        '
        Me.grdArticulos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdArticulos.Location = New System.Drawing.Point(8, 65)
        Me.grdArticulos.Name = "grdArticulos"
        Me.grdArticulos.Size = New System.Drawing.Size(624, 327)
        '
        'InventariosDataControl
        '
        Me.Controls.Add(Me.grdArticulos)
        Me.Controls.Add(Me.txtObservaciones)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblAlmacenDestino)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblAlmacenOrigen)
        Me.Controls.Add(Me.Label1)
        Me.Name = "InventariosDataControl"
        Me.Size = New System.Drawing.Size(640, 400)
        CType(Me.grdArticulos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblAlmacenOrigen As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblAlmacenDestino As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtObservaciones As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents grdArticulos As Janus.Windows.GridEX.GridEX

End Class
