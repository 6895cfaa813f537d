' Stand-in for the Janus WinForms control suite: Janus.Windows.Common.VisualStyleManager, only the
' type that GridEX.VisualStyleManager takes (styling only; the full component is written with the
' other Janus.Windows.Common types).
Namespace Janus.Windows.Common
    Public Class VisualStyleManager
        Inherits Component
    End Class
End Namespace
