''' <summary>
''' Physical inventory view of the inventory folder.
''' </summary>
Public NotInheritable Class InventarioFisicoDashboardView

    Public Overrides ReadOnly Property StatusBarInfo() As String
        Get
            Return ControlApp.ControlApplication.AppResources.GetString("FolderPhysicalInventory")
        End Get
    End Property

End Class
