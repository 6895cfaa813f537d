' Supplies the agent catalog through IDataClass, plus postal code lookups through IPostalCode,
' choosing between the local LAgente and the remote RAgente by OperationMode. LAgente forwards to
' Common.Logistics.Agentes with the branch given at construction and the table name Agente.
Option Explicit On
Imports System.Data.SqlClient
Imports Garnevik.PuntoVenta.Library.Common
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.proxy

Namespace Logistics

    Public Class AgenteFactory

        ''' <summary>
        ''' Remote mode requires a non-blank url, and a whitespace-only value trims to empty and
        ''' throws. Other modes return Nothing.
        ''' </summary>
        Public Shared Function Create(ByVal OperationMode As Utilities.OperationMode, ByVal sucursal As Integer, ByVal url As String) As IDataClass
            Select Case OperationMode
                Case Utilities.OperationMode.LocalMode
                    Return New LAgente(sucursal)
                Case Utilities.OperationMode.RemoteMode
                    If url.Trim = "" Then Throw New System.Exception("Para el modo remoto se debe de establecer una URL válida")
                    Return New RAgente(url, sucursal)
                Case Else
                    Return Nothing
            End Select
        End Function

    End Class


    Public Class LAgente
        Implements IDataClass, IPostalCode
        Private _sucursal As Integer = 0
        Public Sub New(ByVal sucursal As Integer)
            _sucursal = sucursal
        End Sub

        Public Function GetDataSet(ByVal FilterCriteria As String) As DataSet Implements IDataClass.GetDataSet
            ' Only the list query is scoped by branch; GetRecord looks up by key alone.
            Return Common.Logistics.Agentes.GetTableDataSet(_sucursal, FilterCriteria, "Agente", True)
        End Function

        Public Function GetRecord(ByVal PrimaryKey As String) As DataSet Implements IDataClass.GetRecord
            ' The key stays text here, with no CInt conversion.
            Return Common.Logistics.Agentes.GetRecord(PrimaryKey, "Agente", True)
        End Function

        Public Function SaveDataSet(ByRef ds As System.Data.DataSet) As Integer Implements IDataClass.SaveDataSet
            Return Common.Logistics.Agentes.Save(ds, "Agente")
        End Function

        Public Function GetCodigoPostal(ByVal CodigoPostal As String) As DataSet Implements IPostalCode.GetCodigoPostal
            ' The postal code lookup goes through the shared Utility class and does not use the
            ' branch.
            Return Common.Utilities.Utility.GetCodigoPostal(CodigoPostal)
        End Function

        Public Function SaveRecord(ByRef PrimaryKey As String, ByRef ds As System.Data.DataSet) As Boolean Implements IDataClass.SaveRecord
            Return Nothing
        End Function
    End Class

End Namespace
