' Shows client records in a Janus GridEX grid, loaded through a data object built from the
' application settings and filtered by a filter control. A filter change sets FilterString and
' calls RefreshData, which reloads the data set and restores the selection. Edit opens a form for
' each selected record and refreshes if any save, while UpdateChanges commits grid edits and saves
' the data set back.
Imports Janus.Windows.GridEX
Imports Janus.Windows.Ribbon
Imports Garnevik.PuntoVenta.Library
Imports ControlApp

Public NotInheritable Class ClientesGridEXView

    ''' <summary>
    ''' The data object is created once per view from the operation mode, branch and web service
    ''' settings, and every load and save in this view goes through it.
    ''' </summary>
    Dim ICliente As IDataClass = Logistics.ClienteFactory.Create(My.Settings.OperationMode, My.Settings.Sucursal, My.Settings.WebServiceURL)

    Public Overrides Sub Edit()

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim Result As Boolean = False
        Dim selectedGridItem As GridEXSelectedItem
        For Each selectedGridItem In Me.GridEX.SelectedItems
            If selectedGridItem.RowType = RowType.Record Then
                Dim ClientesF As New ClientesDataForm
                Cursor.Current = Cursors.Default
                ' Result stays True once any dialog saves, so the grid refreshes if any record
                ' was changed.
                Result = ClientesF.Edit(selectedGridItem.GetRow().Cells(Library.Common.Logistics.Clientes.PrimaryKeyName).Value, CanDelete, False, False, True) OrElse Result

            End If
        Next

        Cursor.Current = Cursors.Default
        If Result Then
            RefreshData()
        End If
    End Sub

    Public Overrides Function UpdateChanges() As Boolean
        Try
            ' Grid edits are pushed into the data source before the data set is saved.
            Me.GridEX.UpdateData()
            If Not IsNothing(DataSource) Then
                ICliente.SaveDataSet(DataSource)
            End If
            Return True
        Catch ex As Exception
            ControlApplication.BallonMsg(ex.Message, ControlApp.MessageCaption & " - Error", ToolTipIcon.Error)
            Return False
        End Try
    End Function

    Public Overrides Sub RefreshData()

        ' An empty filter clears the grid instead of querying.
        If FilterString = String.Empty Then
            DataSource = Nothing
        Else
            DataSource = ICliente.GetDataSet(FilterString)
        End If
        With GridEX
            ' The current selection is kept before rebinding and reapplied afterwards, so the same
            ' client stays selected after a reload.
            SelectedItem = GridSelectedItem
            .DataSource = DataSource
            .DataMember = Library.Common.Logistics.Clientes.TableName
            GridSelectedItem = SelectedItem
        End With

        ClientesFilterControl1.LoadCombos()

    End Sub

    Protected Overrides Sub OnFolderViewChanged()
        DefaultFilterString = "1=-1"
        ClientesFilterControl1.ContentControl = Me
        MyBase.OnFolderViewChanged()
    End Sub

    Private Sub ClientesFilterControl1_FilterChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClientesFilterControl1.FilterChanged
        Cursor.Current = Cursors.WaitCursor
        Me.FilterString = ClientesFilterControl1.FilterString
        Me.RefreshData()
        Cursor.Current = Cursors.Default
    End Sub

    Protected Overrides Sub GridEX_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.GridEX_SelectionChanged(sender, e)

        Try
            Dim Row As GridEXRow = Me.GridEX.GetRow
            If Row.RowType = RowType.Record Then
                ' The default-client command is enabled only when the selected record is not
                ' already the stored default.
                cmdClienteDefault.Enabled = My.Settings.ClienteDefault <> Row.Cells(Library.Common.Logistics.Clientes.PrimaryKeyName).Value.ToString.Trim
            End If
        Catch ex As Exception
        End Try
    End Sub

    Protected Overrides Sub CommandChildManager_CommandClick(ByVal cmdKey As String)
        MyBase.CommandChildManager_CommandClick(cmdKey)
        Dim Row As GridEXRow = Me.GridEX.GetRow
        ' The command acts only on data record rows, and a missing row is skipped.
        If Row IsNot Nothing AndAlso Row.RowType = RowType.Record Then
            Select Case cmdKey
                Case cmdClienteDefault.Key
                    My.Settings.ClienteDefault = Row.Cells(Library.Common.Logistics.Clientes.PrimaryKeyName).Value.ToString.Trim
            End Select
        End If
    End Sub
End Class
