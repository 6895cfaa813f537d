' Shows the Jornadas records in a Janus grid, loaded through a data object chosen at construction
' from the operation mode and web service URL settings. Edit opens a JornadaDataForm for each
' selected record row and reloads when one reports a save. RefreshData rebinds the grid to a fresh
' DataSet while keeping the selection.
Imports Garnevik.PuntoVenta.Library
Imports Garnevik.PuntoVenta.Library.HumanResources
Imports Garnevik.PuntoVenta.Library.Common.HumanResources

Public NotInheritable Class JornadasGridEXView
    Inherits GridEXView
    Dim IJornada As IDataClass
    Public Sub New()
        ' Created before InitializeComponent so RefreshData has a data source from the start.
        IJornada = JornadasFactory.Create(My.Settings.OperationMode, My.Settings.WebServiceURL)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Public Overrides ReadOnly Property CanFilter() As Boolean
        Get
            Return False

        End Get
    End Property
    Public Overrides Sub Edit()
        Dim Item As Janus.Windows.GridEX.GridEXSelectedItem
        Dim Edited As Boolean = False

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        SelectedItem = GridSelectedItem

        For Each Item In GridEX.SelectedItems
            If Item.RowType = Janus.Windows.GridEX.RowType.Record Then
                Dim _Editor As New JornadaDataForm
                System.Windows.Forms.Cursor.Current = Cursors.Default
                ' The key cell is read as a String, and Or keeps Edited True once any editor
                ' returns True.
                Edited = _Editor.Edit(CType(Item.GetRow.Cells(Jornadas.PrimaryKeyName).Value, String), CanDelete, False, False, True) Or Edited
            End If
        Next

        System.Windows.Forms.Cursor.Current = Cursors.Default

        ' Edited is set when any record opened was saved, so the reload follows any of them.
        If Edited Then RefreshData()
    End Sub

    Public Overrides Sub RefreshData()
        DataSource = IJornada.GetDataSet(FilterString)
        With Me.GridEX
            ' The selection is captured before rebinding and put back after it, so a reload keeps
            ' the current row.
            SelectedItem = GridSelectedItem
            .DataSource = DataSource
            .DataMember = Jornadas.TableName
            GridSelectedItem = SelectedItem
        End With
    End Sub

    Protected Overrides Sub OnFolderViewChanged()
        ' "1=1" is a filter that matches every row, and it is set before the base handler runs.
        DefaultFilterString = "1=1"
        MyBase.OnFolderViewChanged()
    End Sub
End Class
