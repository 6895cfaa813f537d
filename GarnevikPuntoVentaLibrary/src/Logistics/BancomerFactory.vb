Option Explicit On
Imports System.Data.SqlClient
Imports Garnevik.PuntoVenta.Library.Common

Namespace Logistics

    ''' <summary>
    ''' Returns the local or remote card-terminal class as IPinpadIntegration, chosen by operation
    ''' mode.
    ''' </summary>
    Public Class BancomerFactory

        ''' <summary>
        ''' Creates the card-terminal record class. Local mode needs no constructor state.
        ''' </summary>
        Public Shared Function Create(ByVal OperationMode As Common.Utilities.OperationMode,
                                      ByVal url As String) As IPinpadIntegration

            Select Case OperationMode
                Case Utilities.OperationMode.LocalMode
                    Return New LBancomer
                Case Utilities.OperationMode.RemoteMode
                    ' Trim is called on url directly, so a Nothing url throws
                    ' NullReferenceException before the blank check runs.
                    If url.Trim() = "" Then Throw New System.Exception("Para el modo remoto se debe de establecer una URL válida")
                    Return New RBancomer(url)
                ' Any other mode returns Nothing, so callers must check the result.
                Case Else
                    Return Nothing
            End Select
        End Function

    End Class

    ''' <summary>
    ''' Holds no state; each call goes straight to Common.Logistics.Bancomer.
    ''' </summary>
    Public Class LBancomer
        Implements IPinpadIntegration

        ''' <summary>
        ''' PrimaryKey and Sucursal are passed through unchanged; only the two Long ids are
        ''' narrowed.
        ''' </summary>
        Public Function CreateRecord(ByVal PrimaryKey As Long,
                                     ByVal Sucursal As Int32,
                                     ByVal Usuario As Long,
                                     ByVal TipoTransaccion As Long) As System.Data.DataSet Implements IPinpadIntegration.CreateRecord

            ' Usuario and TipoTransaccion arrive as Long but are narrowed with CInt. A value above
            ' 2,147,483,647 throws OverflowException.
            Return Common.Logistics.Bancomer.CreateRecord(PrimaryKey, Sucursal, CInt(Usuario), CInt(TipoTransaccion))

        End Function

        ''' <summary>
        ''' Returns the Integer from the common Save unchanged.
        ''' </summary>
        Public Function Save(ByRef ds As System.Data.DataSet) As Integer Implements IPinpadIntegration.Save

            ' Saves under the table name "Bancomer".
            Return Common.Logistics.Bancomer.Save(ds, "Bancomer")

        End Function

        ''' <summary>
        ''' PrimaryKey stays Long here, with no narrowing, unlike the ids in CreateRecord.
        ''' </summary>
        Public Function GetReporte(ByVal PrimaryKey As Long) As System.Data.DataSet Implements IPinpadIntegration.GetReporte

            Return Common.Logistics.Bancomer.GetReporte(PrimaryKey)

        End Function

    End Class

End Namespace
