' Grid view whose refresh reloads the filter control's combos, which links that control to itself
' when the folder view changes, and which opens a new ComprasDataForm in the matching movement
' type when one of three command keys is clicked.
Imports Janus.Windows.GridEX
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Janus.Windows.UI.CommandBars
Imports Janus.Windows.UI.Dock

Public NotInheritable Class ComprasGridEXView

    Public Overrides Sub RefreshData()
       ComprasFilterControl1.LoadCombos()
    End Sub

    Protected Overrides Sub OnFolderViewChanged()
        ComprasFilterControl1.ContentControl = Me
        ' The expression 1=-1 is never true, so this default filter matches no rows.
        DefaultFilterString = "1=-1"
        MyBase.OnFolderViewChanged()
    End Sub

    Protected Overrides Sub CommandChildManager_CommandClick(ByVal cmdKey As String)
        Select Case cmdKey
            Case cmdOrdenCompra.Key, cmdEntradaCompra.Key, cmdDevolucionCompra.Key
                Dim TF As New ComprasDataForm
                With TF
                    ' The outer Case already limits cmdKey to these three keys, so one branch
                    ' always sets TipoMovimiento before Edit runs.
                    Select Case cmdKey
                        Case cmdOrdenCompra.Key : .TipoMovimiento = MovimientoCompras.OrdenCompra
                        Case cmdEntradaCompra.Key : .TipoMovimiento = MovimientoCompras.EntradaCompra
                        Case cmdDevolucionCompra.Key : .TipoMovimiento = MovimientoCompras.DevolucionCompra
                    End Select
                    .Edit("", True, True, True, True)
                End With
        End Select
    End Sub

End Class
