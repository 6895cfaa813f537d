' Stand-in for the Janus WinForms control suite: Janus.Windows.UI.Dock.PanelInnerAreaStyle (styling only).
Namespace Janus.Windows.UI.Dock
    Public Enum PanelInnerAreaStyle
        Flat
        GradientVertical
        System
        UseFormatStyle
        UseFormPaint
    End Enum
End Namespace
