' Shows one inventory movement's header fields and its Embarque rows from a DataSet, without
' editing. Assigning DataSource stores the set and rebinds the labels and grid at once. A null set
' disables the bound controls. Escape closes the form.
Imports System.Data
Imports System.Windows.Forms

Public NotInheritable Class frmKardexInv

    Private mDataSet As DataSet

    Sub New()
        ' Llamada necesaria por el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    Public WriteOnly Property DataSource() As DataSet
        Set(ByVal value As DataSet)
            mDataSet = value
            ' Binding must follow the assignment because AddBinding reads mDataSet.
            SetBinding()
        End Set
    End Property

    Private Sub SetBinding()
        AddBinding(uigInv, "Text", "Inventarios.Mov")

        AddBinding(lblMovID, "Text", "Inventarios.MovID")
        AddBinding(lblFechaEmision, "Text", "Inventarios.FechaEmision", "d")
        AddBinding(lblEstatus, "Text", "Inventarios.Estatus")
        AddBinding(lblAlmacenDestino, "Text", "Inventarios.AlmacenDestino")
        AddBinding(lblAlmacenDestinoNombre, "Text", "Inventarios.AlmacenDestinoNombre")
        AddBinding(lblAlmacen, "Text", "Inventarios.Almacen")
        AddBinding(lblAlmacenNombre, "Text", "Inventarios.AlmacenNombre")

        With grdEmbarque
            .DataSource = mDataSet
            .DataMember = "Embarque"
        End With
    End Sub

    Private Sub AddBinding(ByVal control As Control, ByVal propertyName As String, ByVal dataMember As String, Optional ByVal formatString As String = "")
        ' Clearing first lets DataSource be reassigned without adding a second binding to the same
        ' property, which would throw.
        control.DataBindings.Clear()

        If mDataSet Is Nothing Then
            control.Enabled = False
        Else
            control.Enabled = True
            ' Formatting is enabled only when a format string is given, so "d" shows FechaEmision
            ' as a short date.
            control.DataBindings.Add(propertyName, mDataSet, dataMember, IIf(formatString = String.Empty, False, True))

            If formatString <> String.Empty Then
                control.DataBindings(propertyName).FormatString = formatString
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only Escape is handled; other keys pass through.
    ''' </summary>
    Private Sub frmKardexVenta_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

End Class
