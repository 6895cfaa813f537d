Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Web
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling
Imports Garnevik.PuntoVenta.Library.Common.Utilities

Namespace Catalogs
    ''' <summary>
    ''' Lookup catalog of manufacturers; the Fabricante column serves as value, display text and
    ''' key.
    ''' </summary>
    Public Class Fabricantes
        Const cValueMember As String = "Fabricante"
        Const cDisplayMember As String = "Fabricante"
        Const cTableName As String = "Fabricantes"
        ''' <summary>
        ''' The Sub hard-codes the key column Fabricante; a change here must be repeated there.
        ''' </summary>
        Const cPrimaryKey As String = "Fabricante"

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
        ''' Función encargada de obtener la información de la tabla de fabricantes
        ''' </summary>
        ''' <param name="criteria">Filtro para la consulta</param>
        ''' <returns>DataSet con el contenido de la tabla de fabricantes</returns>
        ''' <remarks></remarks>
        Public Shared Function GetTableDataSet(Optional ByVal criteria As String = "", Optional ByVal tableName As String = "Fabricantes", Optional ByVal blnPrimaryKey As Boolean = True) As System.Data.DataSet
            Try
                Dim ds As New DataSet
                GetTableDataSet(ds, criteria, tableName, blnPrimaryKey)
                ' An exception the Sub rethrows is caught here once more, so the policy processes
                ' it twice.
                Return DirectCast(Utility.UnspecifyDataSet(ds), DataSet)
            Catch ex As Exception
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                    Throw
                End If
                ' Returned only when the policy asks not to rethrow; callers must check for
                ' Nothing.
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Función encargada de obtener la información de la tabla de fabricantes
        ''' </summary>
        ''' <param name="ds">DataSet donde se cargarán los datos obtenidos</param>
        ''' <param name="criteria">Filtro para la consulta</param>
        ''' <param name="tableName">Nombre de la tabla donde se cargarán los datos obtenidos</param>
        ''' <remarks></remarks>
        Public Shared Sub GetTableDataSet(ByRef ds As DataSet, Optional ByVal criteria As String = "", Optional ByVal tableName As String = "Fabricantes", Optional ByVal blnPrimaryKey As Boolean = True)
            Try
                'Crear la intancia de la base de datos
                Dim db As Database
                Dim cmd As DbCommand
                db = DatabaseFactory.CreateDatabase()
                cmd = db.GetStoredProcCommand("POSSPFabricantesGet")
                ' Fills tableName in the caller's DataSet; with the key present, loading again
                ' refreshes rows that share a key.
                db.LoadDataSet(cmd, ds, tableName)

                If blnPrimaryKey Then
                    ' The name check keeps a reused DataSet from getting pkFabricante twice, which
                    ' would throw.
                    If Not ds.Tables(tableName).Constraints.Contains("pkFabricante") Then
                        ' Duplicate or null Fabricante values make this throw, and the error goes
                        ' to the policy.
                        ds.Tables(tableName).Constraints.Add("pkFabricante", ds.Tables(tableName).Columns("Fabricante"), True)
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
