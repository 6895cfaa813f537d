' Shows a trade-in article's details, bound from a caller-supplied DataSet, and lets the user
' confirm or cancel. Assigning DataSource stores the set and rebinds every label through
' AddBinding. After the dialog closes, the caller reads price, quantity, brand and SKU from the
' read-only properties.
Option Strict On

Public NotInheritable Class frmTradeIn

    Private Sub SetBinding()
        AddBinding(Me.lblArticulo, "Text", "TradeIn.Articulo")
        AddBinding(Me.lblDescripcion, "Text", "TradeIn.Descripcion")
        AddBinding(Me.lblRegularPrice, "Text", "TradeIn.PrecioRegular", "c")
        AddBinding(Me.lblTradeInPrice, "Text", "TradeIn.PrecioTradeIn", "c")
        AddBinding(Me.lblFinalPrice, "Text", "TradeIn.PrecioFinalNeto", "c")
        ' Bound to Tag with no format so that Precio gets the raw value, while the visible labels
        ' show currency text.
        AddBinding(Me.lblPrecio, "Tag", "TradeIn.PrecioFinal")

    End Sub

    Public ReadOnly Property Precio() As Double
        Get
            Return CType(Me.lblPrecio.Tag, Double)
        End Get
    End Property

    Public ReadOnly Property Cantidad() As Integer
        Get
            Return numCantidad.Value
        End Get
    End Property

    Public ReadOnly Property Marca() As String
        Get
            Return cmbMarcas.Text.Trim()
        End Get
    End Property

    Public ReadOnly Property SKU() As String
        Get
            Return txtSKU.Text.Trim()
        End Get
    End Property

    Private mDataSet As DataSet
    Public WriteOnly Property DataSource() As DataSet
        Set(ByVal Value As DataSet)
            mDataSet = Value
            SetBinding()
        End Set
    End Property

    Private Sub AddBinding(ByVal control As Control, ByVal propertyName As String, ByVal dataMember As String, Optional ByVal formatString As String = "")
        ' Clearing first lets DataSource be reassigned without adding a second binding for the
        ' same property.
        control.DataBindings.Clear()

        ' With no DataSet, the control stays unbound and disabled.
        If mDataSet Is Nothing Then
            control.Enabled = False
            Exit Sub
        End If

        ' Formatting is enabled only when a format string is given, such as "c" for currency.
        control.DataBindings.Add(propertyName, mDataSet, dataMember, CType(IIf(formatString = String.Empty, False, True), Boolean))

        If formatString <> String.Empty Then control.DataBindings(propertyName).FormatString = formatString

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        ' Setting DialogResult lets the caller of ShowDialog tell OK from Cancel.
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOK.Click
        DialogResult = DialogResult.OK
        Close()
    End Sub

End Class
