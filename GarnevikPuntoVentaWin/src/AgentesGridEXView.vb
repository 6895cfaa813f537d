' Lists agent records in a Janus GridEX grid, loading them through a data object built from the
' settings for operation mode, branch and web service URL. The filter control is attached in
' OnFolderViewChanged. Its FilterChanged event copies the control's filter string and calls
' RefreshData to rebind the grid. Edit opens a data form for each selected record and reloads the
' grid when any form reports a change. UpdateChanges saves grid edits back through the same data
' object.
Imports Janus.Windows.GridEX
Imports Janus.Windows.UI.Dock
Imports Garnevik.PuntoVenta.Library
Imports Garnevik.PuntoVenta.Library.Logistics

Public NotInheritable Class AgentesGridEXView

#Region " Declaraciones "

    Private IAgente As IDataClass
    
    Public Sub New()
        ' All loading and saving in this view goes through this object.
        Me.IAgente = AgenteFactory.Create(My.Settings.OperationMode, My.Settings.Sucursal, My.Settings.WebServiceURL)
        InitializeComponent()
    End Sub

#Region " Metodos Estandares de Datos "

    Public Overrides Sub Edit()
        Cursor.Current = Cursors.WaitCursor
        Dim oChanges As Boolean = False

        Dim oItem As GridEXSelectedItem
        For Each oItem In GridEX.SelectedItems
            If oItem.RowType = RowType.Record Then
                Dim newForm As New AgentesDataForm
                Cursor.Current = Cursors.Default
                ' Each form is opened with the record's primary key. A True result only sets a
                ' flag, so several edited rows cause a single reload after the loop.
                If newForm.Edit(CType(oItem.GetRow.Cells(Library.Common.Logistics.Agentes.PrimaryKeyName).Value, String), Me.CanDelete, False, False, True) Then oChanges = True
            End If
        Next

        Cursor.Current = Cursors.Default
        If oChanges Then Me.RefreshData()
    End Sub

    Public Overrides Function UpdateChanges() As Boolean
        Try
            ' Pending cell edits are committed to the bound data before it is saved.
            GridEX.UpdateData()
            If Not IsNothing(Me.DataSource) Then Me.IAgente.SaveDataSet(Me.DataSource)
            Return True
        Catch ex As Exception
            ' A failure is shown as a balloon message, and the False result tells the caller the
            ' save did not succeed.
            ControlApp.ControlApplication.BallonMsg(ex.Message, ControlApp.MessageCaption & " - Error", ToolTipIcon.Error)
            Return False
        End Try
    End Function

    Public Overrides Sub RefreshData()
        ' With an empty filter the grid is left without data instead of loading every agent.
        If Me.FilterString = String.Empty Then Me.DataSource = Nothing Else Me.DataSource = IAgente.GetDataSet(Me.FilterString)
        With GridEX
            ' Preserve Selected row
            Me.SelectedItem = Me.GridSelectedItem

            .DataSource = Me.DataSource
            .DataMember = Library.Common.Logistics.Agentes.TableName

            ' Recover Selected row 
            Me.GridSelectedItem = Me.SelectedItem
        End With
    End Sub

    Protected Overrides Sub OnFolderViewChanged()
        Me.DefaultFilterString = "1=-1"
        Me.AgentesFilterControl1.ContentControl = Me
        MyBase.OnFolderViewChanged()
    End Sub

#End Region

    Private Sub AgentesFilterControl1_FilterChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AgentesFilterControl1.FilterChanged
        Cursor.Current = Cursors.WaitCursor
        Me.FilterString = AgentesFilterControl1.FilterString
        Me.RefreshData()
        Cursor.Current = Cursors.Default
    End Sub
#End Region

End Class
