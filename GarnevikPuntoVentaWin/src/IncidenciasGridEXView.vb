' Grid view of incidence records, filled through a data object that a factory builds from the
' configured operation mode and web service URL. Changes in the filter control copy its filter
' string into the view and call RefreshData. Editing, cancelling and authorizing all end in
' RefreshData. Cancel and authorize ask for authorization once through a dialog, then apply the
' operation to each selected row in turn.
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.Common.Convertions
Imports Garnevik.PuntoVenta.Library.Common.String
Imports Janus.Windows.GridEX
Imports Garnevik.PuntoVenta.Library.Common
Imports Garnevik.PuntoVenta.Library.Common.HumanResources

Public NotInheritable Class IncidenciasGridEXView
    Inherits Garnevik.PuntoVenta.Win.GridEXView

    ''' <summary>
    ''' Used by RefreshData to load rows; ProcesarIncidencia replaces it with a new instance on each
    ''' call.
    ''' </summary>
    Private IIncidencia As Library.IDataClass = Library.HumanResources.IncidenciasFactory.Create(My.Settings.OperationMode, My.Settings.WebServiceURL)

    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
    End Sub

    Public Overrides Sub Edit()

        Cursor.Current = Cursors.WaitCursor
        SelectedItem = GridSelectedItem

        Dim bolEdited As Boolean = False
        Dim objGridEXSelectedItem As GridEXSelectedItem
        Try
            For Each objGridEXSelectedItem In GridEX.SelectedItems
                If objGridEXSelectedItem.RowType = RowType.Record Then
                    Dim objIncidenciasDataForm As New IncidenciasDataForm
                    ' The wait cursor is cleared before each form opens so the dialog is not shown
                    ' busy.
                    Cursor.Current = Cursors.Default
                    ' Each record gets its own form; any saved record triggers the
                    ' refresh.
                    If objIncidenciasDataForm.Edit(CStr(objGridEXSelectedItem.GetRow.Cells(Incidencias.PrimaryKeyName).Value), Me.CanDelete, False, False, True) Then bolEdited = True
                End If
            Next objGridEXSelectedItem
        Catch ex As Exception
            ' An exception ends the loop, but rows saved before it keep bolEdited set, so the grid
            ' is still refreshed.
            MessageBox.Show(ControlApp.ControlApplication.AppResources.GetString("FailedIncidenceEdit"), "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
        Cursor.Current = Cursors.Default

        If bolEdited Then RefreshData()

    End Sub


    Public Overrides Sub RefreshData()

        'Se cargan los datos 
        If (Me.FilterString = String.Empty) Then
            ' An empty filter clears the grid instead of querying the data object.
            Me.DataSource = Nothing
        Else
            Me.DataSource = IIncidencia.GetDataSet(Me.FilterString)
        End If

        'Se vuelven a cargar los datos en el Grid
        With GridEX
            ' The selection is saved before rebinding and restored afterwards, so reloading keeps
            ' the user's current row.
            SelectedItem = GridSelectedItem
            .DataSource = Me.DataSource
            .DataMember = Incidencias.TableName
            Me.GridSelectedItem = SelectedItem
        End With

        ' Combos are reloaded after every refresh, including when the grid is emptied.
        IncidenciasFilterControl1.LoadCombos()

    End Sub

    Protected Overrides Sub OnFolderViewChanged()

        ' "1=-1" is a condition that is false for every row, so the view starts empty until a
        ' filter is chosen; both values are set before the base call runs.
        Me.DefaultFilterString = "1=-1"
        Me.PrimaryKeyName = Incidencias.PrimaryKeyName
        MyBase.OnFolderViewChanged()

    End Sub

    Private Sub IncidenciasFilterControl1_FilterChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles IncidenciasFilterControl1.FilterChanged

        Cursor.Current = Cursors.WaitCursor
        Me.FilterString = IncidenciasFilterControl1.FilterString
        Me.RefreshData()
        Cursor.Current = Cursors.Default

    End Sub

    Protected Overrides Sub CommandChildManager_CommandClick(ByVal cmdKey As String)
        Dim strMessage As String = String.Empty
        Select Case cmdKey
            Case cmdCancelarIncidencia.Key
                ProcesarIncidencia(strMessage, Utilities.TipoOperacion.CANCELAR, "AuthorizationRequiredCancel")
            Case cmdAutorizarIncidencia.Key
                ProcesarIncidencia(strMessage, Utilities.TipoOperacion.AUTORIZAR, "AuthorizationRequired")
        End Select
        ' Runs after any command key, even unknown keys or a cancelled dialog.
        RefreshData()
    End Sub

    ''' <summary>
    ''' The result is ignored by CommandChildManager_CommandClick; strMessage collects the message
    ''' from Cancel or Process.
    ''' </summary>
    Function ProcesarIncidencia(ByRef strMessage As String, ByRef Operacion As Utilities.TipoOperacion, ByRef autorizacion As String) As Utilities.ProcessResult
        IIncidencia = Library.HumanResources.IncidenciasFactory.Create(My.Settings.OperationMode, My.Settings.WebServiceURL)


        Dim Motivo As String = String.Empty

        Dim objfrmAuthorize As New frmAuthorize
        Try
            With objfrmAuthorize
                .Autorizacion = ControlApp.ControlApplication.AppResources.GetString(autorizacion)
                .TipoAutorizacion = Operacion
                ' The dialog receives only the current row's key, while the loop below acts on
                ' every selected row.
                .id = Me.CurrentPrimaryKey

                Select Case .TipoAutorizacion
                    Case Utilities.TipoOperacion.CANCELAR
                        .lblAutorizacion.Text = ControlApp.ControlApplication.AppResources.GetString("CancelPermission")
                    Case Utilities.TipoOperacion.AUTORIZAR
                        .lblAutorizacion.Text = ControlApp.ControlApplication.AppResources.GetString("AuthorizePermission")
                End Select

                ' A dialog result other than OK or Cancel leaves Motivo empty and processing
                ' continues.
                Select Case .ShowDialog()
                    Case System.Windows.Forms.DialogResult.OK
                        Motivo = .Motivo
                    Case System.Windows.Forms.DialogResult.Cancel
                        Return Utilities.ProcessResult.CANCELED
                End Select
            End With
            Dim strPrimaryKeyName As String = String.Empty
            Dim objGriEXSelectedItem As GridEXSelectedItem
            For Each objGriEXSelectedItem In GridEX.SelectedItems
                strPrimaryKeyName = CStr(objGriEXSelectedItem.GetRow.Cells(Incidencias.PrimaryKeyName).Value)

                Select Case Operacion
                    Case Utilities.TipoOperacion.CANCELAR
                        ' The cancelling user is taken from the dialog, not from the session.
                        DirectCast(IIncidencia, Library.IMovimiento).Cancel(CInt(strPrimaryKeyName), objfrmAuthorize.Usuario.clv_usuario, Motivo, strMessage)
                    Case Utilities.TipoOperacion.AUTORIZAR
                        Dim ErrorMessage As String = String.Empty
                        ' Validation runs per row; a failure returns before later rows, leaving
                        ' earlier rows already processed.
                        If Not DirectCast(IIncidencia, Library.IMovimiento).Validate(CInt(strPrimaryKeyName), ErrorMessage, 0, -1L) Then
                            ControlApp.ControlApplication.BallonMsg(ErrorMessage, "", ToolTipIcon.Warning)
                            Return Utilities.ProcessResult.CANCELED
                        End If
                        DirectCast(IIncidencia, Library.IMovimiento).Process(CInt(strPrimaryKeyName), strMessage, False, False, Motivo)
                    Case Else
                        Return Utilities.ProcessResult.CANCELED
                End Select

                'Si se rompe por un error?
                If Not String.IsNullOrEmpty(strMessage) Then
                    ' strMessage is shared across iterations, so the first non-empty message stops
                    ' the remaining rows.
                    ControlApp.ControlApplication.BallonMsg(strMessage, "", ToolTipIcon.Info)
                    Return Utilities.ProcessResult.CANCELED
                End If
            Next objGriEXSelectedItem

            Return Utilities.ProcessResult.OK
        Finally
            ' Runs on every return path, including the early CANCELED returns.
            objfrmAuthorize.Dispose()
        End Try

    End Function
End Class
