Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Web
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling
Imports Garnevik.PuntoVenta.Library.Common.Utilities

Namespace Catalogs
    ''' <summary>
    ''' Lookup catalog of product statuses; the Estatus column is used as value, display text and
    ''' key alike.
    ''' </summary>
    Public Class EstatusProducto
        Const cValueMember As String = "Estatus"
        Const cDisplayMember As String = "Estatus"
        Const cTableName As String = "EstatusProducto"
        ''' <summary>
        ''' The key column is spelled out again in the Sub; change both together.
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
        ''' Función encargada de obtener la información de la tabla estatus de producto
        ''' </summary>
        ''' <param name="criteria">Cadena con el criterio (filtro) de la consulta</param>
        ''' <returns>DataSet con el contenido de la tabla estatusproducto</returns>
        ''' <remarks></remarks>
        Public Shared Function GetTableDataSet(Optional ByVal criteria As String = "", Optional ByVal tableName As String = "EstatusProducto", Optional ByVal blnPrimaryKey As Boolean = True) As System.Data.DataSet
            Try
                Dim ds As New DataSet
                GetTableDataSet(ds, criteria, tableName, blnPrimaryKey)
                ' Errors rethrown inside the Sub arrive here too, so the policy handles the same
                ' exception twice.
                Return DirectCast(Utility.UnspecifyDataSet(ds), DataSet)
            Catch ex As Exception
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                    Throw
                End If
                ' Only reached when the policy does not rethrow; callers must expect Nothing.
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Función encargada de obtener la información de la tabla estatusproducto
        ''' </summary>
        ''' <param name="ds">DataSet donde se cargarán los datos obtenidos</param>
        ''' <param name="criteria">Filtro para la consulta</param>
        ''' <param name="tableName">Nombre de la tabla donde se cargarán los datos obtenidos</param>
        ''' <remarks></remarks>
        Public Shared Sub GetTableDataSet(ByRef ds As DataSet, Optional ByVal criteria As String = "", Optional ByVal tableName As String = "EstatusProducto", Optional ByVal blnPrimaryKey As Boolean = True)
            Try
                'Crear la intancia de la base de datos
                Dim db As Database
                Dim cmd As DbCommand
                db = DatabaseFactory.CreateDatabase()
                cmd = db.GetStoredProcCommand("POSSPEstatusProductoGet")
                ' Rows go into the caller's DataSet under tableName; once the key exists, a reload
                ' replaces rows with equal keys instead of adding copies.
                db.LoadDataSet(cmd, ds, tableName)
                If blnPrimaryKey Then
                    ' Without this check, reloading into the same DataSet would add pkEstatus
                    ' twice and throw.
                    If Not ds.Tables(tableName).Constraints.Contains("pkEstatus") Then
                        ds.Tables(tableName).Constraints.Add("pkEstatus", ds.Tables(tableName).Columns("Estatus"), True)
                    End If
                End If

            Catch ex As Exception
                'Manejo de excepciones
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                    ' A swallowed error leaves the caller's DataSet partly filled, possibly with
                    ' no key.
                    Throw
                End If
            End Try
        End Sub

    End Class
End Namespace
