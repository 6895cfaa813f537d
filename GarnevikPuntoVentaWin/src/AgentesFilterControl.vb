''' <summary>
''' Sealed subclass adding no members, so it behaves exactly like FilterControl.
''' </summary>
Public NotInheritable Class AgentesFilterControl
    Inherits FilterControl

End Class
