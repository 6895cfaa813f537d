' Shows the Almacenes catalog rows for the Sucursal in My.Settings and lets the user mark the
' selected row as the primary or secondary Almacen. RefreshData reloads the grid, selection
' changes enable the two commands, and a command click writes the row's key into the matching
' setting.
Imports Garnevik.PuntoVenta.Library.Common
Imports Garnevik.PuntoVenta.Library.Common.Utilities


Public NotInheritable Class AlmacenesGridEXView

    Public Overrides ReadOnly Property CanFilter As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides Sub RefreshData()
        With GridEX
            ' Selection is read before the data source is replaced and reapplied after, so a
            ' refresh keeps the same row selected.
            Me.SelectedItem = Me.GridSelectedItem
            .DataSource = ControlApp.ControlApplication.Catalogos.GetCatalog(CatalogoEnum.Almacenes, "Sucursal =" & My.Settings.Sucursal)
            Me.GridSelectedItem = Me.SelectedItem
        End With
    End Sub

    Protected Overrides Sub GridEX_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.GridEX_SelectionChanged(sender, e)

        Try
            Dim row As Janus.Windows.GridEX.GridEXRow = GridEX.GetRow
            If row.RowType = Janus.Windows.GridEX.RowType.Record Then
                ' Enabled only for a row of the current Sucursal whose trimmed key differs from
                ' the stored setting.
                cmdAlmacenDefault.Enabled = (My.Settings.AlmacenPrimario <> row.Cells(Catalogs.Almacenes.PrimaryKeyName).Value.ToString.Trim) AndAlso (My.Settings.Sucursal = row.Cells(Catalogs.Sucursales.PrimaryKeyName).Value)
                cmdAlmacenSecundario.Enabled = (My.Settings.AlmacenSecundario <> row.Cells(Catalogs.Almacenes.PrimaryKeyName).Value.ToString.Trim) AndAlso (My.Settings.Sucursal = row.Cells(Catalogs.Sucursales.PrimaryKeyName).Value)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Protected Overrides Sub CommandChildManager_CommandClick(ByVal cmdKey As String)
        MyBase.CommandChildManager_CommandClick(cmdKey)

        Dim row As Janus.Windows.GridEX.GridEXRow = GridEX.GetRow
        If row IsNot Nothing AndAlso row.RowType = Janus.Windows.GridEX.RowType.Record Then
            Select Case cmdKey
                ' Only record rows reach here, never group or header rows.
                Case cmdAlmacenDefault.Key
                    My.Settings.AlmacenPrimario = row.Cells(Catalogs.Almacenes.PrimaryKeyName).Value
                Case cmdAlmacenSecundario.Key
                    My.Settings.AlmacenSecundario = row.Cells(Catalogs.Almacenes.PrimaryKeyName).Value
            End Select
        End If
    End Sub
End Class
