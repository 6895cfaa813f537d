<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ContentViewControl
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ContentViewControl))
        Me.uisLegend = New Janus.Windows.Ribbon.RibbonStatusBar()
        Me.SuspendLayout()
        '
        'uisLegend
        '
        resources.ApplyResources(Me.uisLegend, "uisLegend")
        Me.uisLegend.Name = "uisLegend"
        Me.uisLegend.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black
        Me.uisLegend.Office2007CustomColor = System.Drawing.Color.Empty
        Me.uisLegend.SuperTipComponent.AutoPopDelay = 2000
        Me.uisLegend.SuperTipComponent.ImageList = Nothing
        Me.uisLegend.UseCompatibleTextRendering = False
        '
        'ContentViewControl
        '
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.Controls.Add(Me.uisLegend)
        resources.ApplyResources(Me, "$this")
        Me.Name = "ContentViewControl"
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents uisLegend As Janus.Windows.Ribbon.RibbonStatusBar

End Class
