''' <summary>
''' Shows one sale, with its payments and shipments, from a DataSet assigned through the write-only
''' DataSource property. Assigning the set runs SetBinding. SetBinding adds a copy of the Cobro
''' table and a relation to it, binds labels to columns of the Ventas table, and points two grids at
''' the Cobro and Embarque tables. Escape closes the form, and a tracking link in the shipment grid
''' is passed to OpenURL.
''' </summary>
Public NotInheritable Class frmKardexVenta


    Private mDataSet As DataSet

    Public WriteOnly Property DataSource() As DataSet
        Set(ByVal Value As DataSet)
            mDataSet = Value
            ' Bindings are built as soon as the set is assigned, so the Ventas, Cobro and Embarque
            ' tables must already be in it.
            SetBinding()
        End Set
    End Property

    Private Sub SetBinding()

        Dim tableDTGroup As New DataTable

        ' Create a copy of the payments table
        tableDTGroup = mDataSet.Tables("Cobro").Copy
        ' The copy is renamed because table names must be unique within one DataSet.
        tableDTGroup.TableName = "Cobro2"
        ' Add the copied table to the data set
        mDataSet.Tables.Add(tableDTGroup)

        ' Create a relation between the 2 tables
        Dim _dr As New DataRelation("fkCobro", _
                    mDataSet.Tables("Cobro").Columns("ID"), _
              mDataSet.Tables("Cobro2").Columns("ID"), _
                    False)
        ' False means no constraints are created, so Cobro rows link to Cobro2 rows with the same
        ' ID without uniqueness being enforced.
        mDataSet.Relations.Add(_dr)

        ' Each member is "Table.Column", so a label shows that column of the current Ventas row.
        AddBinding(uigVenta, "Text", "Ventas.Mov")
        AddBinding(lblMovID, "Text", "Ventas.MovID")
        AddBinding(lblFechaEmision, "Text", "Ventas.FechaRegistro", "dd/MM/yyyy HH:mm")
        AddBinding(lblFechaMaximaEmbarque, "Text", "Ventas.FechaRequerida", "dd/MM/yyyy HH:mm")
        AddBinding(lblEstatus, "Text", "Ventas.Estatus")
        AddBinding(lblCliente, "Text", "Ventas.Cliente")
        AddBinding(lblNombre, "Text", "Ventas.Nombre")
        AddBinding(lblAlmacen, "Text", "Ventas.Almacen")
        AddBinding(lblNombreAlmacen, "Text", "Ventas.NombreAlmacen")
        ' "c" shows Total as currency in the current culture.
        AddBinding(lblTotal, "Text", "Ventas.Total", "c")

        With grdCobro
            .DataSource = mDataSet
            .DataMember = "Cobro"

        End With

        With grdEmbarque
            .DataSource = mDataSet
            .DataMember = "Embarque"

        End With

        'ESTO SIRVE PARA OBTENER DEL RESULTSET EL ID DE LA VENTA
        lblIDVenta.Text = mDataSet.Tables("Ventas").Rows(0).Item("ID")

        ' Only Almacen "01" shows the maximum shipping date and its caption.
        If mDataSet.Tables("Ventas").Rows(0).Item("Almacen") = "01" Then
            lblFechaMaximaEmbarque.Visible = True
            lblFechaMaximaEmbarqueCaption.Visible = True
        End If
    End Sub

    Private Sub AddBinding(ByVal control As Control, ByVal propertyName As String, ByVal dataMember As String, Optional ByVal formatString As String = "")

        ' Clearing first stops a property from being bound twice when bindings are rebuilt.
        control.DataBindings.Clear()
        If mDataSet Is Nothing Then
            control.Enabled = False
            Exit Sub
        End If

        ' Formatting is enabled only when a format string is given; the string is set on the
        ' binding afterwards.
        control.DataBindings.Add( _
           propertyName, _
           mDataSet, _
           dataMember, _
           IIf(formatString = String.Empty, False, True))

        If formatString <> String.Empty Then control.DataBindings(propertyName).FormatString = formatString

    End Sub

    Private Sub frmKardexVenta_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape : Me.Close()
        End Select
    End Sub

    Private Sub grdEmbarque_LinkClicked(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles grdEmbarque.LinkClicked
        Select Case e.Column.Key
            Case "LinkRastreo"
                ' Passes the link cell of the current shipment row.
                OpenURL(grdEmbarque.GetRow.Cells(e.Column.Key).Value)
        End Select

    End Sub
End Class
