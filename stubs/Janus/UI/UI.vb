' Stand-in for the Janus WinForms control suite (Janus.Windows.UI): shared enums.
Namespace Janus.Windows.UI

    ''' <summary>Default takes the value from the owner (for commands: the manager's command of the same key).</summary>
    Public Enum InheritableBoolean
        [Default]
        [True]
        [False]
    End Enum

    Public Enum Office2007ColorScheme
        [Default]
        Blue
        Silver
        Black
        Custom
        DarkBlue
    End Enum

    Public Enum VisualStyle
        Office2003
        Office2007
        Office2010
        OfficeXP
        VS2005
    End Enum

End Namespace
