Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Web
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling
Imports Garnevik.PuntoVenta.Library.Common.Utilities

Namespace Catalogs
    ''' <summary>
    ''' Lookup catalog of statuses, exposing its column and table names to callers.
    ''' </summary>
    Public Class Estatus
        Const cValueMember As String = "Estatus"
        Const cDisplayMember As String = "Descripcion"
        Const cTableName As String = "Estatus"
        ''' <summary>
        ''' GetTableDataSet writes the key column out separately, so a change here must be made
        ''' there too.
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

        ''' <summary>Función encargada de obtener la información de la tabla Estatus</summary>
        ''' <param name="criteria">Filtro de la consulta</param>
        ''' <returns>DataSet  con el contenido de la tabla Estatus</returns>
        ''' <remarks></remarks>
        Public Shared Function GetTableDataSet(Optional ByVal criteria As String = "", Optional ByVal tableName As String = "Estatus", Optional ByVal blnPrimaryKey As Boolean = True) As System.Data.DataSet
            Try
                Dim ds As New DataSet
                GetTableDataSet(ds, criteria, tableName, blnPrimaryKey)
                ' An error rethrown by the Sub is caught here again, so the policy handles it
                ' twice.
                Return DirectCast(Utility.UnspecifyDataSet(ds), DataSet)
            Catch ex As Exception
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                    Throw
                End If
                ' Reached only when the policy does not ask for a rethrow; callers must handle
                ' Nothing.
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Función encargada de obtener la información de la tabla estatus
        ''' </summary>
        ''' <param name="ds">DataSet donde se cargarán los datos obtenidos</param>
        ''' <param name="criteria">Filtro para la consulta</param>
        ''' <param name="tableName">Nombre de la tabla donde se cargarán los datos obtenidos</param>
        ''' <remarks></remarks>
        Public Shared Sub GetTableDataSet(ByRef ds As DataSet, Optional ByVal criteria As String = "", Optional ByVal tableName As String = "Estatus", Optional ByVal blnPrimaryKey As Boolean = True)
            Try
                'Crear la intancia de la base de datos
                Dim db As Database
                Dim cmd As DbCommand
                db = DatabaseFactory.CreateDatabase()
                cmd = db.GetStoredProcCommand("POSSPEstatusGet")
                ' Fills tableName in the caller's DataSet; once the key exists, a reload refreshes
                ' matching rows rather than duplicating them.
                db.LoadDataSet(cmd, ds, tableName)
                If blnPrimaryKey Then
                    ' The name check lets the same DataSet be filled again, where adding pkEstatus
                    ' twice would throw.
                    If Not ds.Tables(tableName).Constraints.Contains("pkEstatus") Then
                        ' Fails on duplicate or null Estatus values; the error then goes to the
                        ' policy.
                        ds.Tables(tableName).Constraints.Add("pkEstatus", ds.Tables(tableName).Columns("Estatus"), True)
                    End If
                End If

            Catch ex As Exception
                'Manejo de excepciones
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                    Throw
                End If
            End Try
        End Sub

    End Class
End Namespace
