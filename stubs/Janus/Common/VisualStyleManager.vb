' Stand-in for the Janus WinForms control suite: Janus.Windows.Common.VisualStyleManager, which
' holds the colour schemes and the controls that follow them (styling does nothing).
Namespace Janus.Windows.Common
    Public Class VisualStyleManager
        Inherits Component

        Public Shared Property DefaultOffice2007ColorScheme As Office2007ColorScheme
        Public Shared Property DefaultOffice2007CustomColor As Color

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property ColorSchemes As New ColorSchemeCollection
        Public Property DefaultColorScheme As String = ""

        Public Sub AddControl(control As Control, includeChildren As Boolean)
        End Sub
    End Class
End Namespace
