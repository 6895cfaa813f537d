Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Web
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling
Imports Garnevik.PuntoVenta.Library.Common.Utilities

Namespace Catalogs
    ''' <summary>
    ''' Lookup catalog of product families; the Familia column is value, display text and key.
    ''' </summary>
    Public Class Familias
        Const cValueMember As String = "Familia"
        Const cDisplayMember As String = "Familia"
        Const cTableName As String = "Familias"
        ''' <summary>
        ''' The Sub names the key column Familia separately; keep both in step.
        ''' </summary>
        Const cPrimaryKey As String = "Familia"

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
        '''Función encargada de obtener la información de la tabla de Familias
        ''' </summary>
        '''<param name="criteria">Filtro para la consulta</param>
        ''' <returns>DataSet con el contenido de la tabla de Familias</returns>
        ''' <remarks></remarks>
        Public Shared Function GetTableDataSet(Optional ByVal criteria As String = "", Optional ByVal tableName As String = "Familias", Optional ByVal blnPrimaryKey As Boolean = True) As System.Data.DataSet
            Try
                Dim ds As New DataSet
                GetTableDataSet(ds, criteria, tableName, blnPrimaryKey)
                ' What the Sub rethrows is caught again here, so one failure passes through the
                ' policy twice.
                Return DirectCast(Utility.UnspecifyDataSet(ds), DataSet)
            Catch ex As Exception
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                    Throw
                End If
                ' Reached only when the policy swallows the error; callers receive Nothing.
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Función encargada de obtener la información de la tabla de Familias
        ''' </summary>
        ''' <param name="ds">DataSet donde se cargarán los datos obtenidos</param>
        '''<param name="criteria">Filtro para la consulta</param>
        ''' <param name="tableName">Nombre de la tabla donde se cargarán los datos obtenidos</param>
        ''' <remarks></remarks>
        Public Shared Sub GetTableDataSet(ByRef ds As DataSet, Optional ByVal criteria As String = "", Optional ByVal tableName As String = "Familias", Optional ByVal blnPrimaryKey As Boolean = True)
            Try
                'Crear la intancia de la base de datos
                Dim db As Database
                Dim cmd As DbCommand
                db = DatabaseFactory.CreateDatabase()
                cmd = db.GetStoredProcCommand("POSSPFamiliasGet")
                ' Loads into the caller's DataSet under tableName; once keyed, a repeat load
                ' updates rows by Familia instead of duplicating them.
                db.LoadDataSet(cmd, ds, tableName)
                If blnPrimaryKey Then
                    ' Lets the same DataSet be refilled without adding pkFamilia a second time,
                    ' which would throw.
                    If Not ds.Tables(tableName).Constraints.Contains("pkFamilia") Then
                        ds.Tables(tableName).Constraints.Add("pkFamilia", ds.Tables(tableName).Columns("Familia"), True)
                    End If
                End If
            Catch ex As Exception
                'Manejo de excepciones
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                    ' If the policy swallows the error, the caller's DataSet may hold partial rows
                    ' and no key.
                    Throw
                End If
            End Try
        End Sub

    End Class
End Namespace
