' Builds a logistics dashboard view from application settings and the logged-in user. RefreshData
' creates a new dashboard source each time, then binds its chart data and summary and the user's
' report permissions to the controls. The report grid only shows rows for this view's parent
' folder type. Explorer bar items open a product search or a help desk tool. Double-clicking a
' report opens a report wizard for that report, and row formatting picks each report's icon from
' its type.
Imports System.IO
Imports Garnevik.PuntoVenta.Library
Imports Garnevik.PuntoVenta.Library.Common.Logistics.Ventas
Imports Janus.Windows.UI.Tab


Public NotInheritable Class LogisticsDashboardView
    Inherits DashboardView

    ''' <summary>
    ''' Holds the dashboard built by the latest RefreshData; it is Nothing until the first refresh.
    ''' </summary>
    Private IDashboardVenta As Library.IDashboard

    Public Sub New()
        MyBase.New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Public Overrides Sub RefreshData()
        MyBase.RefreshData()
        ' A new dashboard is created on every refresh with the current date and time, so the data
        ' reflects the moment of refresh.
        IDashboardVenta = Garnevik.PuntoVenta.Library.Logistics.DashboardFactory.Create(My.Settings.OperationMode, Date.Now, My.Settings.Sucursal, My.Settings.WebServiceURL)
        Me.lblUsuario.Text = ControlApp.ControlApplication.UserLogged.nombre
        Me.lblGrupo.Text = ControlApp.ControlApplication.UserLogged.grupousuario
        Dim ds As DataSet = IDashboardVenta.GetDefaultChartDataSource
        With Me.BonosDataControl1
            .DataSet = ds
            .EditMode = DataFormEditMode.Edit
            .SetBinding()
            .Select()
        End With
        With Me.grdDashboard
            .DataSource = IDashboardVenta.GetResumen
            .DataMember = ResumenTable
        End With

        With Me.grdReportes
            .DataSource = ControlApp.ControlApplication.UserLogged.Permisos
            .DataMember = Library.Common.Configuration.ReportesXUsuario.TableName
            ' The filter keeps only rows whose assembly_parent and assembly_name both equal the
            ' full type name of the parent folder.
            Dim fc As New Janus.Windows.GridEX.GridEXFilterCondition(.RootTable.Columns("assembly_parent"), Janus.Windows.GridEX.ConditionOperator.Equal, Me.FolderView.ParentFolder.GetType.ToString)
            fc.AddCondition(Janus.Windows.GridEX.LogicalOperator.And, New Janus.Windows.GridEX.GridEXFilterCondition(.RootTable.Columns("assembly_name"), Janus.Windows.GridEX.ConditionOperator.Equal, Me.FolderView.ParentFolder.GetType.ToString))
            .RootTable.FilterCondition = fc
        End With
    End Sub

    Protected Overrides Sub explorerBar_ItemClick(ByVal sender As System.Object, ByVal e As Janus.Windows.ExplorerBar.ItemEventArgs)
        MyBase.explorerBar_ItemClick(sender, e)
        Select Case e.Item.Key
            Case "cmdProductos"
                Dim frm As New ArticulosSearchForm
                With frm
                    .Almacen = My.Settings.AlmacenPrimario
                    .SearchMode = SearchModes.Filtered
                    .CanAddNew = False
                    .Search(Library.Common.Inventory.Articulos.PrimaryKeyName, "")
                End With
            Case "cmdHelpDesk"
                ' A local helpdesk.exe under Resources in the application directory is preferred,
                ' and Shell starts it without waiting. Otherwise the configured help desk URL is
                ' opened.
                If File.Exists(IO.Path.Combine((System.AppDomain.CurrentDomain.BaseDirectory()), "Resources\helpdesk.exe")) Then
                    Shell(IO.Path.Combine((System.AppDomain.CurrentDomain.BaseDirectory()), "Resources\helpdesk.exe"))
                Else
                    OpenURL(My.Settings.HelpDeskURL)
                End If
        End Select
    End Sub

    Private Sub grdReportes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdReportes.DoubleClick
        Dim row As Janus.Windows.GridEX.GridEXRow = grdReportes.GetRow
        ' This check skips the case with no current row, and rows that are not data records, such
        ' as group headers.
        If row IsNot Nothing AndAlso row.RowType = Janus.Windows.GridEX.RowType.Record Then
            Using frm As New frmReportWizard
                With frm
                    .ChartObject = Me.ChartReportes
                    ' CLng assumes the key cell holds a numeric value.
                    .clv_reporte = CLng(row.Cells(Library.Common.Configuration.Reportes.PrimaryKeyName).Value)
                    .ShowDialog()
                End With
            End Using
        End If
    End Sub

    Private Sub grdReportes_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles grdReportes.FormattingRow
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
            ' Report types count from 1 and image indexes from 0, so type 1 uses image 0 and type
            ' 3 uses image 2.
            e.Row.Cells("reporte").ImageIndex = CInt(e.Row.Cells("clv_tiporeporte").Value - 1)
        End If
    End Sub

    Public Overrides ReadOnly Property StatusBarInfo() As String
        Get
            Return "Dashboard Logística"
        End Get
    End Property

End Class
