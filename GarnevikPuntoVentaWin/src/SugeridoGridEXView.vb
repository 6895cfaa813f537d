''' <summary>
''' Sealed class whose only member unconditionally reports that filtering is unavailable.
''' </summary>
Public NotInheritable Class SugeridoGridEXView

    Public Overrides ReadOnly Property CanFilter() As Boolean
        Get
            Return False
        End Get
    End Property

End Class
