''' <summary>
''' Inventory dashboard: today's stock movements of the branch by type and status, and the
''' transfers in transit to it in each month of the year.
''' </summary>
Public NotInheritable Class InventoryDashboardView
    Inherits DashboardView

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Overrides Sub RefreshData()
        MyBase.RefreshData()
        ' Built on every refresh with the current date, so the figures follow the moment of the
        ' refresh.
        Dim IDashboardInventario As Library.IDashboard = Library.Inventory.DashboardFactory.Create(My.Settings.OperationMode, Date.Now, My.Settings.Sucursal, My.Settings.WebServiceURL)
        With Me.grdDashboard
            .DataSource = IDashboardInventario.GetResumen
            .DataMember = Library.Common.Inventory.Inventarios.ResumenTable
        End With
        ChartInitializer.ConfigureChart(Me.ChartTransitos, IDashboardInventario.GetDefaultChartDataSource, ChartType.TransitosXMes, Library.Common.Inventory.Inventarios.DefaultTable)
    End Sub

    Public Overrides ReadOnly Property StatusBarInfo() As String
        Get
            Return ControlApp.ControlApplication.AppResources.GetString("DashboardInventory")
        End Get
    End Property

End Class
