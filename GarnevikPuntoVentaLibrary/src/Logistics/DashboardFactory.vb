Option Explicit On
Imports Garnevik.PuntoVenta.Library.Common
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.proxy

Namespace Logistics

    ''' <summary>
    ''' Picks the local or the remote sales dashboard for an operation mode. It is used without an
    ''' instance and keeps no state.
    ''' </summary>
    Public Class DashboardFactory

        ''' <summary>
        ''' Creates the sales dashboard for one date and branch, both fixed per instance.
        ''' </summary>
        Public Shared Function Create(ByVal OperationMode As OperationMode, ByVal fecha As Date, ByVal sucursal As Integer, ByVal url As String) As IDashboard
            Select Case OperationMode
                Case Utilities.OperationMode.LocalMode
                    Return New LDashboard(fecha, sucursal)
                Case Utilities.OperationMode.RemoteMode
                    ' The url is trimmed before the check, so text made only of whitespace is
                    ' rejected too. A url of Nothing fails on Trim itself.
                    If url.Trim = "" Then Throw New System.Exception("Para el modo remoto se debe de establecer una URL válida")
                    Return New RDashboard(url, fecha, sucursal)
                ' Any mode other than the two above returns Nothing instead of throwing, so
                ' callers must check for it.
                Case Else
                    Return Nothing

            End Select
        End Function

    End Class

End Namespace
