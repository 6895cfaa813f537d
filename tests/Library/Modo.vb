Imports Garnevik.PuntoVenta.Library.Common.Utilities

Namespace Library
    ''' <summary>The operation mode as the program hands it to the factories: My.Settings.OperationMode, read
    ''' from the name it is stored under.</summary>
    Friend Module Modo
        Friend ReadOnly Local As OperationMode = [Enum].Parse(GetType(OperationMode), "Local")
        Friend ReadOnly Remoto As OperationMode = [Enum].Parse(GetType(OperationMode), "Remoto")
    End Module
End Namespace
