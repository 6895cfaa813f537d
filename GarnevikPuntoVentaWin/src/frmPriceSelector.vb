' Shows a dialog for choosing which of four prices of an article to use. Assigning drArticulo
' fills the labels and preselects an option through SetLabels. The net-price checkbox saves its
' state to My.Settings and redraws the labels. cmdOK copies the price of the checked option into
' mPrecio, which the caller reads through Precio after the dialog returns OK.
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Public NotInheritable Class frmPriceSelector

#Region "Atributes"

    ''' <summary>
    ''' Stays 0 until OK is pressed with an option checked, so a cancelled dialog gives a Precio of
    ''' 0.
    ''' </summary>
    Private mPrecio As Double
    Private _drArticulo As DataRow
#End Region

#Region "Properties"

    Public WriteOnly Property drArticulo() As DataRow
        Set(ByVal Value As DataRow)
            _drArticulo = Value
            ' SetLabels runs before the checkbox is synced. If the saved setting differs from the
            ' checkbox state, CheckedChanged fires and SetLabels runs a second time.
            Me.SetLabels()
            Me.chkPreciosNetos.Checked = My.Settings.PreciosNetosSelector
        End Set
    End Property

    Public ReadOnly Property Precio() As Double
        Get
            Precio = mPrecio
        End Get
    End Property

#End Region

#Region "Private Functions"

    Private Sub SetLabels()
        lblArticulo.Text = _drArticulo("Articulo") & "-" & _drArticulo("Codigo")
        lblDescripcion.Text = _drArticulo("Descripcion")
        If My.Settings.PreciosNetosSelector Then
            ' Net columns are only shown; a missing value is displayed as 0 currency.
            lblPrecioLista.Text = Format(doZeroIfDBNull(_drArticulo("PrecioListaNeto")), "C")
            lblPrecio3.Text = Format(doZeroIfDBNull(_drArticulo("Precio3Neto")), "C")
            lblPrecio4.Text = Format(doZeroIfDBNull(_drArticulo("Precio4Neto")), "C")
            lblPrecio5.Text = Format(doZeroIfDBNull(_drArticulo("Precio5Neto")), "C")
        Else
            lblPrecioLista.Text = Format(doZeroIfDBNull(_drArticulo("PrecioLista")), "C")
            lblPrecio3.Text = Format(doZeroIfDBNull(_drArticulo("Precio3")), "C")
            lblPrecio4.Text = Format(doZeroIfDBNull(_drArticulo("Precio4")), "C")
            lblPrecio5.Text = Format(doZeroIfDBNull(_drArticulo("Precio5")), "C")
        End If
        ' Options are enabled from the gross columns even while net prices are shown, so a DBNull
        ' gross price disables its option.
        Me.optPrecioLista.Enabled = Not IsDBNull(_drArticulo("PrecioLista"))
        Me.optPrecio3.Enabled = Not IsDBNull(_drArticulo("Precio3"))
        Me.optPrecio4.Enabled = Not IsDBNull(_drArticulo("Precio4"))
        Me.optPrecio5.Enabled = Not IsDBNull(_drArticulo("Precio5"))
        ' Preselects the option for the configured list. PrecioLista and Precio4 fall back to
        ' Precio3 when their option is disabled, and any other setting, Precio5 included, picks
        ' Precio3.
        Select Case My.Settings.ListaPrecios
            Case ListaPrecios.PrecioLista
                If Me.optPrecioLista.Enabled Then
                    Me.optPrecioLista.Checked = True
                Else
                    Me.optPrecio3.Checked = True
                End If
            Case ListaPrecios.Precio3
                Me.optPrecio3.Checked = True
            Case ListaPrecios.Precio4
                If Me.optPrecio4.Enabled Then
                    Me.optPrecio4.Checked = True
                Else
                    Me.optPrecio3.Checked = True
                End If
            Case Else
                Me.optPrecio3.Checked = True
        End Select
        Me.Refresh()

    End Sub

#End Region

#Region "Form Events"

    Private Sub chkPreciosNetos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPreciosNetos.CheckedChanged
        ' The setting must be saved first, because SetLabels reads it to choose between the net
        ' and gross columns.
        My.Settings.PreciosNetosSelector = chkPreciosNetos.Checked
        Me.SetLabels()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' Returns the gross column for the checked option even when net prices are displayed. If
        ' no option is checked, mPrecio keeps its earlier value.
        Select Case True
            Case Me.optPrecioLista.Checked
                mPrecio = doZeroIfDBNull(_drArticulo("PrecioLista"))
            Case Me.optPrecio3.Checked
                mPrecio = doZeroIfDBNull(_drArticulo("Precio3"))
            Case Me.optPrecio4.Checked
                mPrecio = doZeroIfDBNull(_drArticulo("Precio4"))
            Case Me.optPrecio5.Checked
                mPrecio = doZeroIfDBNull(_drArticulo("Precio5"))
        End Select
        ' Setting DialogResult closes the modal dialog.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

#End Region

End Class
