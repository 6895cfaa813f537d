' Stand-in for the Janus WinForms control suite: Janus.Windows.UI.Dock.ScrollMode (styling only).
Namespace Janus.Windows.UI.Dock
    Public Enum ScrollMode
        Auto
        Both
        Direct
        Excessive
        Standard
        Vertical
    End Enum
End Namespace
