''' <summary>
''' Lists cycle inventory records in a grid. A filter control's change event stores its filter
''' string and calls RefreshData, which builds the data object from application settings, loads a
''' dataset for that filter and rebinds the grid while keeping the selection. Edit opens a data form
''' for each selected record and refreshes the list when any save succeeds.
''' </summary>
Public NotInheritable Class InventarioCiclicoGridEXView
    Inherits Garnevik.PuntoVenta.Win.GridEXView

    Private IInventario As Library.IDataClass

    Public Overrides Sub Edit()

        Cursor.Current = Cursors.WaitCursor
        Me.SelectedItem = Me.GridSelectedItem

        Dim EditOK As Boolean = False

        ' Only record rows open a form, one after another; group and other row types are skipped.
        For Each row As Janus.Windows.GridEX.GridEXSelectedItem In Me.GridEX.SelectedItems

            If row.RowType = Janus.Windows.GridEX.RowType.Record Then

                Dim InventarioForm As New Garnevik.PuntoVenta.Win.InventarioCiclicoDataForm

                Cursor.Current = Cursors.Default
                ' EditOK stays True once any record is saved, so the list refreshes if any was.
                EditOK = InventarioForm.Edit(CStr(row.GetRow.Cells.Item(Library.Common.Inventory.InventariosCiclicos.PrimaryKeyName).Value), CanDelete, True, True, True) Or EditOK

            End If

        Next

        Cursor.Current = Cursors.Default
        If EditOK Then
            Me.RefreshData()
        End If

    End Sub

    Public Overrides Sub RefreshData()

        ' Rebuilt on every refresh, so settings changes apply on the next load.
        Me.IInventario = Library.Inventory.InventariosCiclicosFactory.Create(My.Settings.OperationMode, My.Settings.WebServiceURL, My.Settings.Sucursal, My.Settings.AlmacenPrimario)

        ' An empty filter clears the grid without querying.
        If FilterString = String.Empty Then
            Me.DataSource = Nothing

        Else
            Me.DataSource = Me.IInventario.GetDataSet(Me.FilterString)
        End If

        With GridEX

            ' The selection is saved before rebinding and restored after it, so the same item
            ' stays selected.
            Me.SelectedItem = Me.GridSelectedItem

            .DataSource = Me.DataSource
            .DataMember = Library.Common.Inventory.InventariosCiclicos.TableName

            Me.GridSelectedItem = Me.SelectedItem

        End With

        InventarioCiclicoFilterControl1.LoadCombos()

    End Sub

    Protected Overrides Sub OnFolderViewChanged()

        ' The condition 1=-1 is never true, so no rows show until a filter is chosen.
        DefaultFilterString = "1=-1"

        MyBase.OnFolderViewChanged()

    End Sub

    Private Sub InventarioCiclicoFilterControl1_FilterChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles InventarioCiclicoFilterControl1.FilterChanged

        Cursor.Current = Cursors.WaitCursor
        Me.FilterString = InventarioCiclicoFilterControl1.FilterString
        Me.RefreshData()
        Cursor.Current = Cursors.Default

    End Sub

End Class
