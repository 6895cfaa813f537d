' Shows user records in a grid and loads, edits and saves them through one data object built from
' the operation-mode and web-service settings. The filter control sets the filter string and calls
' RefreshData, which reloads the grid. Edit opens a data form for each selected record and
' refreshes once if any of them reports success. UpdateChanges commits the grid's edits and saves
' the whole dataset through the same data object.
Imports Garnevik.PuntoVenta.Library

Public NotInheritable Class UsuariosGridEXView
    Inherits Win.GridEXView

#Region " Declaraciones "

    Dim _IUsuario As IDataClass = Garnevik.PuntoVenta.Library.Configuration.UsuarioFactory.Create(My.Settings.OperationMode, My.Settings.WebServiceURL)

#End Region

#Region " Constructor "

    Public Sub New()

        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

#End Region

#Region " Métodos "

    Public Overrides Sub Edit()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' Each Edit call sits left of OrElse, so short-circuiting never skips a later record's
        ' form.
        Dim Success As Boolean = False
        Dim item As Janus.Windows.GridEX.GridEXSelectedItem
        For Each item In GridEX.SelectedItems
            ' Only record rows are edited; other selected row types are skipped.
            If item.RowType = Janus.Windows.GridEX.RowType.Record Then
                Dim edf As New Win.UsuariosDataForm
                ' The wait cursor is cleared before the data form opens.
                System.Windows.Forms.Cursor.Current = Cursors.Default

                ' Each selected record opens its own form. Any saved form triggers the
                ' refresh.
                Success = edf.Edit(item.GetRow().Cells(Garnevik.PuntoVenta.Library.Common.Configuration.Usuarios.PrimaryKeyName).Value, CanDelete, False, False, True) OrElse Success
            End If
        Next

        System.Windows.Forms.Cursor.Current = Cursors.Default

        If Success Then
            Me.RefreshData()
        End If
    End Sub

    Public Overrides Function UpdateChanges() As Boolean
        Try
            GridEX.UpdateData()

            ' With no data source, nothing is saved but True is still returned.
            If Not IsNothing(DataSource) Then _IUsuario.SaveDataSet(DataSource)

            Return True
        Catch ex As Exception
            ' A failure is shown as a balloon message and reported as False, not rethrown.
            ControlApp.ControlApplication.BallonMsg(ex.Message, ControlApp.MessageCaption & " - Error", ToolTipIcon.Error)
            Return False
        End Try
    End Function

    Public Overrides Sub RefreshData()
        ' An empty filter clears the grid instead of loading every user.
        If FilterString = String.Empty Then
            DataSource = Nothing
        Else
            DataSource = _IUsuario.GetDataSet(FilterString)
        End If

        With GridEX
            ' The selection is kept across the rebind and then restored.
            SelectedItem = GridSelectedItem
            .DataSource = DataSource
            .DataMember = Library.Common.Configuration.Usuarios.TableName
            GridSelectedItem = SelectedItem
        End With

        UsuariosFilterControl1.LoadCombos()

    End Sub

    Protected Overrides Sub OnFolderViewChanged()
        ' The default filter is set before the base handler runs.
        DefaultFilterString = "1=-1"
        MyBase.OnFolderViewChanged()
    End Sub

    Private Sub UsuariosFilterControl1_FilterChanged(sender As Object, e As EventArgs) Handles UsuariosFilterControl1.FilterChanged
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        FilterString = UsuariosFilterControl1.FilterString
        Me.RefreshData()

        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

#End Region

End Class
