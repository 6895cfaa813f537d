''' <summary>
''' A dashboard pane that exposes its designer-built Ribbon1 through RibbonControl instead of the
''' base class's Nothing.
''' </summary>
Public Class DashboardView

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Overrides ReadOnly Property RibbonControl() As Janus.Windows.Ribbon.Ribbon
        Get
            Return Ribbon1
        End Get
    End Property

    Protected Overridable Sub explorerBar_ItemClick(ByVal sender As Object, ByVal e As Janus.Windows.ExplorerBar.ItemEventArgs) Handles explorerBar.ItemClick
    End Sub
End Class
