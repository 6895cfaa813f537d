Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Web
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling
Imports Garnevik.PuntoVenta.Library.Common.Utilities

Namespace Catalogs
    ''' <summary>
    ''' Lookup catalog of customer statuses; the same Estatus column serves as value, display text
    ''' and key.
    ''' </summary>
    Public Class EstatusCliente
        Const cValueMember As String = "Estatus"
        Const cDisplayMember As String = "Estatus"
        Const cTableName As String = "EstatusCliente"
        ''' <summary>
        ''' The Sub names the key column again in its own code; keep the two in step.
        ''' </summary>
        Const cPrimaryKey As String = "Estatus"

        Public Shared ReadOnly Property DisplayMember() As String
            Get
                Return cDisplayMember
            End Get
        End Property

        Public Shared ReadOnly Property ValueMember() As String
            Get
                Return cValueMember
            End Get
        End Property

        Public Shared ReadOnly Property TableName() As String
            Get
                Return cTableName
            End Get
        End Property

        Public Shared ReadOnly Property PrimaryKeyName() As String
            Get
                Return cPrimaryKey
            End Get
        End Property

        ''' <summary>
        ''' Función encargada de obtener la información de la tabla estatuscliente
        ''' </summary>
        ''' <param name="criteria">Criterio de la consulta</param>
        ''' <returns>DataSet con el contenido de la tabla estatuscliente</returns>
        ''' <remarks></remarks>
        Public Shared Function GetTableDataSet(Optional ByVal criteria As String = "", Optional ByVal tableName As String = "EstatusCliente", Optional ByVal blnPrimaryKey As Boolean = True) As System.Data.DataSet
            Try
                Dim ds As New DataSet
                GetTableDataSet(ds, criteria, tableName, blnPrimaryKey)
                ' A failure the Sub rethrows lands in this catch as well, so the policy runs a
                ' second time for it.
                Return DirectCast(Utility.UnspecifyDataSet(ds), DataSet)
            Catch ex As Exception
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                    Throw
                End If
                ' Only reached when the policy swallows the error, so callers get Nothing instead
                ' of a DataSet.
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Función encargada de obtener la información de la tabla estatuscliente
        ''' </summary>
        ''' <param name="ds">DataSet donde se cargarán los datos obtenidos</param>
        ''' <param name="criteria">Filtro para la consulta</param>
        ''' <param name="tableName">Nombre de la tabla donde se cargarán los datos obtenidos</param>
        ''' <remarks></remarks>
        Public Shared Sub GetTableDataSet(ByRef ds As DataSet, Optional ByVal criteria As String = "", Optional ByVal tableName As String = "EstatusCliente", Optional ByVal blnPrimaryKey As Boolean = True)
            Try
                'Crear la intancia de la base de datos
                Dim db As Database
                Dim cmd As DbCommand
                db = DatabaseFactory.CreateDatabase()
                cmd = db.GetStoredProcCommand("POSSPEstatusClienteGet")
                ' Loads into the caller's DataSet under tableName; with the key already set,
                ' repeated loads update rows by key.
                db.LoadDataSet(cmd, ds, tableName)
                If blnPrimaryKey Then
                    ' Checking by name avoids a second pkEstatus on a reused DataSet, which would
                    ' throw.
                    If Not ds.Tables(tableName).Constraints.Contains("pkEstatus") Then
                        ds.Tables(tableName).Constraints.Add("pkEstatus", ds.Tables(tableName).Columns("Estatus"), True)
                    End If
                End If

            Catch ex As Exception
                'Manejo de excepciones
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                    ' If the policy swallows the error, the caller's DataSet keeps whatever was
                    ' loaded, possibly without the key.
                    Throw
                End If
            End Try
        End Sub

    End Class
End Namespace
