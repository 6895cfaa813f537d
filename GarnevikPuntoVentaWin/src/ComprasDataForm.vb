''' <summary>
''' Opens a purchase movement for editing by handing the embedded data control the form's key, edit
''' mode and movement kind, then binding it. The window title is built from resource strings for a
''' new record, or from the loaded row's fields for an existing one.
''' </summary>
Public NotInheritable Class ComprasDataForm
    Inherits DataForm

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' The movement kind lives on the embedded control, not the form. It has to be set before
    ''' StartEdition, because the new-record title reads it.
    ''' </summary>
    Public Property TipoMovimiento() As Library.Common.Utilities.MovimientoCompras
        Get
            Return ComprasDataControl1.TipoMovimiento
        End Get
        Set(ByVal value As Library.Common.Utilities.MovimientoCompras)
            ComprasDataControl1.TipoMovimiento = value
        End Set
    End Property

    Protected Overrides Sub StartEdition()
        DataControl = ComprasDataControl1
        With ComprasDataControl1
            ' An empty form key becomes 0 on the control; any other key is passed through
            ' unchanged.
            If Me.PrimaryKey = String.Empty Then
                .PrimaryKey = 0
            Else
                .PrimaryKey = Me.PrimaryKey
            End If

            If Me.EditMode = Win.DataFormEditMode.AddNew Then
                Me.Text = ControlApp.AppResources.GetString("NewOperation")
                ' New title is NewOperation text plus the kind's text plus " -  " plus NoProcessed
                ' text. A kind outside these three cases adds no kind text.
                Select Case TipoMovimiento
                    Case Library.Common.Utilities.MovimientoCompras.Pedido
                        Me.Text &= ControlApp.AppResources.GetString("PurchaseOrder")
                    Case Library.Common.Utilities.MovimientoCompras.Entrada
                        Me.Text &= ControlApp.AppResources.GetString("PurchaseIncoming")
                    Case Library.Common.Utilities.MovimientoCompras.Devolucion
                        Me.Text &= ControlApp.AppResources.GetString("PurchaseReturn")
                End Select
                Me.Text &= " -  " & ControlApp.AppResources.GetString("NoProcessed")
                Me.cmdPrint.Visible = Janus.Windows.UI.InheritableBoolean.False
            Else
                ' Moving to the first row makes DataRowView read the loaded record. For example,
                ' Mov "Entrada", MovID "15" and Estatus "X" give "Entrada 15   (X)".
                .CurrencyManager.Position = 0
                Me.Text = .DataRowView("Mov") & Space(1) & .DataRowView("MovID") & Space(3) & "(" & .DataRowView("Estatus") & ")"
            End If

            ' Here the key and title are set before binding, and binding comes last before
            ' focusing the control.
            .EditMode = Me.EditMode
            .SetBinding()
            .Select()
            Cursor.Current = Cursors.Default
        End With

    End Sub

End Class
