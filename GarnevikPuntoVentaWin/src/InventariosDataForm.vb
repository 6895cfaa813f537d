' Opens an inventory movement for editing and routes the warehouse and article search commands to
' the embedded data control. StartEdition loads the data source from the form's key, copies the
' edit mode and binds before building the title. An existing record can therefore be titled from
' its bound row. The cmdAlmacenes1 command is disabled for transfer-exit movements, both when new
' and when loaded.
Imports Garnevik.PuntoVenta.Win.Comun

Public NotInheritable Class InventariosDataForm
    Inherits DataForm

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' The movement kind is stored on the embedded control. It must be set before StartEdition,
    ''' since the new-record title and the cmdAlmacenes1 state depend on it.
    ''' </summary>
    Public Property TipoMovimiento() As Library.Common.Utilities.MovimientoInventarios
        Get
            Return InventariosDataControl1.TipoMovimiento
        End Get
        Set(ByVal value As Library.Common.Utilities.MovimientoInventarios)

            InventariosDataControl1.TipoMovimiento = value
        End Set
    End Property

#Region " Implement Abstract Class Members "

    Protected Overrides Sub StartEdition()
        DataControl = InventariosDataControl1


        With InventariosDataControl1
            ' Unlike the purchase form, the key goes through SetDataSource as is. Binding happens
            ' before the title code, which reads DataRowView in the existing-record branch.
            .SetDataSource(PrimaryKey)
            .EditMode = Me.EditMode
            .SetBinding()


            If Me.EditMode = DataFormEditMode.AddNew Then
                Me.Text = ControlApp.AppResources.GetString("NewOperation")
                ' The title is NewOperation text, the kind's text, " -  " and NoProcessed text.
                ' Kinds outside these six cases add nothing. Only SalidaDeTraspaso also disables
                ' cmdAlmacenes1.
                Select Case TipoMovimiento
                    Case Library.Common.Utilities.MovimientoInventarios.Pedido
                        Me.Text &= ControlApp.AppResources.GetString("TransferOrder")
                    Case Library.Common.Utilities.MovimientoInventarios.SalidaDeTraspaso
                        Me.Text &= ControlApp.AppResources.GetString("TransferExit")
                        Me.cmdAlmacenes1.IsEnabled = False
                    Case Library.Common.Utilities.MovimientoInventarios.TraspasoInterAlmacen
                        Me.Text &= ControlApp.AppResources.GetString("InhouseTransfer")
                    Case Library.Common.Utilities.MovimientoInventarios.EntradaDiversa
                        Me.Text &= ControlApp.AppResources.GetString("DiverseInput")
                    Case Library.Common.Utilities.MovimientoInventarios.SalidaDiversa
                        Me.Text &= ControlApp.AppResources.GetString("DiverseOutput")
                    Case Library.Common.Utilities.MovimientoInventarios.Garantia
                        Me.Text &= ControlApp.AppResources.GetString("Warranty")
                End Select
                Me.Text &= " -  " & ControlApp.AppResources.GetString("NoProcessed")
                Me.cmdPrint.Visible = Janus.Windows.UI.InheritableBoolean.False
            Else
                .CurrencyManager.Position = 0
                Me.Text = .DataRowView("Mov") & Space(1) & .DataRowView("MovID") & Space(3) & "(" & .DataRowView("Estatus") & ")"
                ' The stored Mov text must equal "Salida Traspaso" exactly for cmdAlmacenes1 to be
                ' disabled. This mirrors the new-record SalidaDeTraspaso case.
                Select Case .DataRowView("Mov")
                    Case "Salida Traspaso"
                        Me.cmdAlmacenes1.IsEnabled = False
                End Select
            End If

            .Select()

            Cursor.Current = Cursors.Default
        End With

    End Sub

#End Region

    ''' <summary>
    ''' Keys are compared against each command's Key. Origin and destination share one search
    ''' routine, told apart by the enum argument. Keys that match none of the three are ignored.
    ''' </summary>
    Protected Overrides Sub OnOtherCommandClick(ByVal key As String)
        Select Case key
            Case Me.cmdAlmacenes.Key
                InventariosDataControl1.OnSearchWarehouseCommand(Win.Comun.TipoAlmacenEnum.Origen)
            Case Me.cmdAlmacenesDestino.Key
                InventariosDataControl1.OnSearchWarehouseCommand(Win.Comun.TipoAlmacenEnum.Destino)
            Case Me.cmdArticulos.Key
                InventariosDataControl1.OnSearchArticuloCommand()
        End Select
    End Sub
End Class
