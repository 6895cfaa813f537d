' Creates user objects for Local or Web mode. The overload that takes login and password returns
' an ISecurity; the one without them returns an IDataClass.
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.Common.Configuration

Namespace Configuration
Public Class UsuarioFactory
    Public Shared Function Create(ByVal OperationMode As OperationMode, ByVal login As String, ByVal password As String, ByVal url As String) As ISecurity
        Select Case OperationMode
            Case Common.Utilities.OperationMode.Local
                Return New LUsuario(login, password)
            Case Common.Utilities.OperationMode.Web
                ' A blank url in Web mode throws before any object is built.
                If url.Trim() = "" Then Throw New Exception("Para el modo remoto se debe de establecer una URL válida")

                ' The remote class takes url first, then login and password, unlike the local one.
                Return New RUsuario(url, login, password)
            Case Else
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' With no credentials, the result is typed as IDataClass, so callers reach it through that
    ''' interface's read and save calls.
    ''' </summary>
    Public Shared Function Create(ByVal OperationMode As OperationMode, ByVal url As String) As IDataClass
        Select Case OperationMode
            Case Common.Utilities.OperationMode.Local
                Return New LUsuario()
            Case Common.Utilities.OperationMode.Web
                If url.Trim() = "" Then Throw New Exception("Para el modo remoto se debe de establecer una URL válida")

                Return New RUsuario(url)
            Case Else
                Return Nothing
        End Select
    End Function
End Class

End Namespace
