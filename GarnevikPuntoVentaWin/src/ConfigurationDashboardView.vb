''' <summary>
''' Configuration dashboard whose status bar text comes from the DashboardConfiguration application
''' resource.
''' </summary>
Public NotInheritable Class ConfigurationDashboardView

    Public Overrides ReadOnly Property StatusBarInfo() As String

        Get
            Return ControlApplication.AppResources.GetString("DashboardConfiguration")
        End Get

    End Property
End Class
