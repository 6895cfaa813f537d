Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Web
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling
Imports Garnevik.PuntoVenta.Library.Common.Utilities

Namespace Catalogs
    ''' <summary>
    ''' Lookup catalog of shipping carriers; the Paqueteria column is value, display text and key.
    ''' </summary>
    Public Class PaqueteriasEnvio
        Const cValueMember As String = "Paqueteria"
        Const cDisplayMember As String = "Paqueteria"
        Const cTableName As String = "PaqueteriasEnvio"
        ''' <summary>
        ''' The Sub names the key column Paqueteria separately; change both together.
        ''' </summary>
        Const cPrimaryKey As String = "Paqueteria"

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
        ''' Función encargada de obtener la información de la tabla de PaqueteriasEnvio
        ''' </summary>
        '''<param name="criteria">Filtro para la consulta</param>
        ''' <returns>DataSet con el contenido de la tabla de PaqueteriasEnvio</returns>
        ''' <remarks></remarks>
        Public Shared Function GetTableDataSet(Optional ByVal criteria As String = "", Optional ByVal tableName As String = "PaqueteriasEnvio", Optional ByVal blnPrimaryKey As Boolean = True) As System.Data.DataSet
            Try
                Dim ds As New DataSet
                GetTableDataSet(ds, criteria, tableName, blnPrimaryKey)
                ' An exception rethrown by the Sub is caught again here, so the policy runs twice
                ' on it.
                Return DirectCast(Utility.UnspecifyDataSet(ds), DataSet)
            Catch ex As Exception
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                    Throw
                End If
                ' Only reached when the policy does not ask for a rethrow; callers must expect
                ' Nothing.
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Función encargada de obtener la información de la tabla de PaqueteriasEnvio
        ''' </summary>
        ''' <param name="ds">DataSet donde se cargarán los datos obtenidos</param>
        '''<param name="criteria">Filtro para la consulta</param>
        ''' <param name="tableName">Nombre de la tabla donde se cargarán los datos obtenidos</param>
        ''' <remarks></remarks>
        Public Shared Sub GetTableDataSet(ByRef ds As DataSet, Optional ByVal criteria As String = "", Optional ByVal tableName As String = "PaqueteriasEnvio", Optional ByVal blnPrimaryKey As Boolean = False)
            Try
                'Crear la intancia de la base de datos
                Dim db As Database
                Dim cmd As DbCommand
                db = DatabaseFactory.CreateDatabase()
                cmd = db.GetStoredProcCommand("POSSPPaqueteriasEnvioGet")
                db.LoadDataSet(cmd, ds, tableName)
                ' This overload defaults to no key, unlike the Function; direct callers must pass
                ' True to get one.
                If blnPrimaryKey Then
                    ' The name check lets a DataSet be refilled without adding pkPaqueteria twice,
                    ' which would throw.
                    If Not ds.Tables(tableName).Constraints.Contains("pkPaqueteria") Then
                        ' Duplicate or null Paqueteria values make this throw, and the policy
                        ' handles it.
                        ds.Tables(tableName).Constraints.Add("pkPaqueteria", ds.Tables(tableName).Columns("Paqueteria"), True)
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
