' Stand-in for the Janus WinForms control suite: Janus.Windows.Common.Office2007ColorScheme (styling only).
Namespace Janus.Windows.Common
    Public Enum Office2007ColorScheme
        [Default]
        Black
        Blue
        Custom
        Silver
    End Enum
End Namespace
