' Shows user groups in a grid, edits the selected records in a data form, saves the bound dataset
' and reloads it. Edit opens a GruposUsuarioDataForm for each selected record row and calls
' RefreshData only if a form returned True. RefreshData loads the dataset through the data object
' made by GrupoUsuarioFactory from the operation mode and web service URL settings. UpdateChanges
' commits grid edits before saving through that same object.
Imports Garnevik.PuntoVenta.Library.Configuration
Imports Garnevik.PuntoVenta.Library.Common
Public NotInheritable Class GruposUsuarioGridEXView

    ''' <summary>
    ''' Created once per view, so every load and save in this class goes through the same object.
    ''' </summary>
    Dim IGrupoUsuario As Library.IDataClass = GrupoUsuarioFactory.Create(My.Settings.OperationMode, _
                                                                         My.Settings.WebServiceURL)

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Overrides Sub Edit()

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor


        Dim BL As Boolean = False
        Dim gei As Janus.Windows.GridEX.GridEXSelectedItem
        For Each gei In Me.GridEX.SelectedItems
            ' Group and other non-record rows are skipped because only record rows carry a primary
            ' key cell.
            If gei.RowType = Janus.Windows.GridEX.RowType.Record Then

                Dim frm As New GruposUsuarioDataForm

                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                ' BL ends True if any record form returns True; a refresh follows only in that
                ' case.
                BL = frm.Edit(CStr(gei.GetRow.Cells(Configuration.GruposUsuario.PrimaryKeyName).Value), _
                              CanDelete, False, False, True) Or BL

            End If
        Next

        'end of waiter
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        If BL = True Then
            Me.RefreshData()
        End If

    End Sub

    Public Overrides Function UpdateChanges() As Boolean
        Try
            ' Commits pending grid edits into DataSource first, so they are part of the save.
            GridEX.UpdateData()
            If Not IsNothing(DataSource) Then
                IGrupoUsuario.SaveDataSet(DataSource)
            End If
            Return True
        Catch Ex As Exception
            ControlApp.ControlApplication.BallonMsg(Ex.Message, _
                                ControlApp.MessageCaption & " - Error", _
                                ToolTipIcon.Error)
            ' Failures are shown as a balloon message and reported as False instead of being
            ' thrown.
            Return False
        End Try

    End Function

    Public Overrides Sub RefreshData()
        DataSource = IGrupoUsuario.GetDataSet(FilterString)
        With Me.GridEX
            ' Saves the selection before rebinding and restores it afterwards, so the user's place
            ' survives the reload.
            SelectedItem = GridSelectedItem
            .DataSource = DataSource
            .DataMember = Configuration.GruposUsuario.TableName
            GridSelectedItem = SelectedItem
        End With
    End Sub

    Public Overrides ReadOnly Property CanFilter() As Boolean
        Get
            Return False
        End Get
    End Property

    Protected Overrides Sub OnFolderViewChanged()
        ' "1=1" matches every row, so a folder view change resets the default filter to the whole
        ' table.
        Me.DefaultFilterString = "1=1"
        MyBase.OnFolderViewChanged()
    End Sub
End Class
