' Stand-in for the Janus WinForms control suite: Janus.Windows.Common.VisualStyle (styling only).
Namespace Janus.Windows.Common
    Public Enum VisualStyle
        Office2007
        Vista
    End Enum
End Namespace
