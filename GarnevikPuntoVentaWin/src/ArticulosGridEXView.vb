' Shows inventory maximum and minimum records in a grid, loading them only when a filter is set
' and saving edits through a data class built from the app settings. FilterChanged stores the
' filter control's string and calls RefreshData, while UpdateChanges commits grid edits and saves
' the data set.
Imports Garnevik.PuntoVenta.Library.Common.Inventory
Imports Garnevik.PuntoVenta.Library.Inventory
Imports Garnevik.PuntoVenta.Library

Public NotInheritable Class ArticulosGridEXView

    ''' <summary>
    ''' The data class is picked once per view from the operation mode, primary warehouse and web
    ''' service URL settings.
    ''' </summary>
    Dim IMaximoMinimo As IDataClass =  _
        MaximosMinimosFactory.Create(My.Settings.OperationMode, My.Settings.AlmacenPrimario, My.Settings.WebServiceURL)

    Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub


    Public Overrides Sub RefreshData()

        ' An empty filter clears the grid instead of loading unfiltered data.
        If Me.FilterString = String.Empty Then
            Me.DataSource = Nothing
        Else
            Me.DataSource = IMaximoMinimo.GetDataSet(Me.FilterString)
        End If

        With GridEX
            ' The selection is read before rebinding and written back afterward so the chosen row
            ' survives the rebind.
            Me.SelectedItem = Me.GridSelectedItem

            .DataSource = Me.DataSource
            .DataMember = MaximosMinimos.TableName

            Me.GridSelectedItem = Me.SelectedItem
        End With


        Me.ArticulosFilterControl1.LoadCombos()
    End Sub

    Public Overrides Function UpdateChanges() As Boolean
        Try

            ' Commits pending cell edits to the bound data before it is saved.
            GridEX.UpdateData()


            If Not IsNothing(DataSource) Then
                IMaximoMinimo.SaveDataSet(Me.DataSource)
            End If

            Return True

        Catch ex As Exception
            ' Failures are shown as a balloon message and reported as False instead of being
            ' rethrown.
            ControlApp.ControlApplication.BallonMsg(ex.Message, ControlApp.MessageCaption & " - Error", ToolTipIcon.Error)
            Return False
        End Try
    End Function


    Protected Overrides Sub OnFolderViewChanged()
        Me.ArticulosFilterControl1.ContentControl = Me
        ' The condition 1=-1 is never true, so the default filter matches no rows.
        Me.DefaultFilterString = "1=-1"
        MyBase.OnFolderViewChanged()
    End Sub

    Private Sub ArticulosFilterControl1_FilterChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ArticulosFilterControl1.FilterChanged

        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Me.FilterString = Me.ArticulosFilterControl1.FilterString
        Me.RefreshData()

        Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

End Class
