Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Web
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling
Imports Garnevik.PuntoVenta.Library.Common.Utilities

Namespace Catalogs
    ''' <summary>
    ''' Lookup catalog of product lines; the Linea column is value, display text and key.
    ''' </summary>
    Public Class Lineas
        Const cValueMember As String = "Linea"
        Const cDisplayMember As String = "Linea"
        Const cTableName As String = "Lineas"
        ''' <summary>
        ''' The Sub repeats the key column name Linea; keep the two in step.
        ''' </summary>
        Const cPrimaryKey As String = "Linea"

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
        ''' Función encargada de obtener la información de la tabla de Líneas
        ''' </summary>
        '''<param name="criteria">Filtro para la consulta</param>
        ''' <returns>DataSet con el contenido de la tabla de Líneas</returns>
        ''' <remarks></remarks>
        Public Shared Function GetTableDataSet(Optional ByVal criteria As String = "", Optional ByVal tableName As String = "Lineas", Optional ByVal blnPrimaryKey As Boolean = True) As System.Data.DataSet
            Try
                Dim ds As New DataSet
                GetTableDataSet(ds, criteria, tableName, blnPrimaryKey)
                ' An error rethrown by the Sub reaches this catch too, so the policy sees it
                ' twice.
                Return DirectCast(Utility.UnspecifyDataSet(ds), DataSet)
            Catch ex As Exception
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                    Throw
                End If
                ' Reached only when the policy swallows the error; callers get Nothing.
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Función encargada de obtener la información de la tabla de Líneas
        ''' </summary>
        ''' <param name="ds">DataSet donde se cargarán los datos obtenidos</param>
        '''<param name="criteria">Filtro para la consulta</param>
        ''' <param name="tableName">Nombre de la tabla donde se cargarán los datos obtenidos</param>
        ''' <remarks></remarks>
        Public Shared Sub GetTableDataSet(ByRef ds As DataSet, Optional ByVal criteria As String = "", Optional ByVal tableName As String = "Lineas", Optional ByVal blnPrimaryKey As Boolean = True)
            Try
                'Crear la intancia de la base de datos
                Dim db As Database
                Dim cmd As DbCommand
                db = DatabaseFactory.CreateDatabase()
                cmd = db.GetStoredProcCommand("POSSPLineasGet")
                ' Rows load into the caller's DataSet under tableName; once keyed, a reload
                ' replaces rows with matching Linea rather than adding copies.
                db.LoadDataSet(cmd, ds, tableName)
                If blnPrimaryKey Then
                    ' Reusing the same DataSet would otherwise add pkLinea twice and throw.
                    If Not ds.Tables(tableName).Constraints.Contains("pkLinea") Then
                        ds.Tables(tableName).Constraints.Add("pkLinea", ds.Tables(tableName).Columns("Linea"), True)
                    End If
                End If
            Catch ex As Exception
                'Manejo de excepciones
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                    ' A swallowed error leaves the caller's DataSet as far as it got, possibly
                    ' with no key.
                    Throw
                End If
            End Try
        End Sub

    End Class
End Namespace
