Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Web
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling
Imports Garnevik.PuntoVenta.Library.Common.Utilities

Namespace Catalogs
    ''' <summary>
    ''' Lookup catalog of branches; Sucursal is the value and key, and Nombre is the display text.
    ''' </summary>
    Public Class Sucursales
        Const cValueMember As String = "Sucursal"
        Const cDisplayMember As String = "Nombre"
        Const cTableName As String = "Sucursales"
        ''' <summary>
        ''' The Sub spells out the key column Sucursal again; keep both in step.
        ''' </summary>
        Const cPrimaryKey As String = "Sucursal"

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
        ''' Función encargada de obtener la información de la tabla de sucursales 
        ''' </summary>
        '''<param name="criteria">Filtro para la consulta</param>
        ''' <returns>DataSet con el contenido de la tabla de sucursales </returns>
        ''' <remarks></remarks>
        Public Shared Function GetTableDataSet(Optional ByVal criteria As String = "", Optional ByVal tableName As String = "Sucursales", Optional ByVal blnPrimaryKey As Boolean = True) As System.Data.DataSet
            Try
                Dim ds As New DataSet
                GetTableDataSet(ds, criteria, tableName, blnPrimaryKey)
                ' Errors rethrown by the Sub are caught here too, so the policy processes each
                ' twice.
                Return DirectCast(Utility.UnspecifyDataSet(ds), DataSet)
            Catch ex As Exception
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                    Throw
                End If
                ' Only reached when the policy does not rethrow; callers must handle Nothing.
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Función encargada de obtener la información de la tabla de sucursales 
        ''' </summary>
        ''' <param name="ds">DataSet donde se cargarán los datos obtenidos</param>
        '''<param name="criteria">Filtro para la consulta</param>
        ''' <param name="tableName">Nombre de la tabla donde se cargarán los datos obtenidos</param>
        ''' <remarks></remarks>
        Public Shared Sub GetTableDataSet(ByRef ds As DataSet, Optional ByVal criteria As String = "", Optional ByVal tableName As String = "Sucursales", Optional ByVal blnPrimaryKey As Boolean = True)
            Try
                'Crear la intancia de la base de datos
                Dim db As Database
                Dim cmd As DbCommand
                db = DatabaseFactory.CreateDatabase()
                cmd = db.GetStoredProcCommand("POSSPSucursalesGet")
                ' Fills tableName in the caller's DataSet; once keyed, reloading refreshes rows
                ' with equal Sucursal.
                db.LoadDataSet(cmd, ds, tableName)
                If blnPrimaryKey Then
                    ' The name check stops pkSucursal being added twice to a reused DataSet, which
                    ' would throw.
                    If Not ds.Tables(tableName).Constraints.Contains("pkSucursal") Then
                        ds.Tables(tableName).Constraints.Add("pkSucursal", ds.Tables(tableName).Columns("Sucursal"), True)
                    End If
                End If
            Catch ex As Exception
                'Manejo de excepciones
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                    ' If the policy swallows the error, the caller's DataSet may be partly loaded
                    ' and unkeyed.
                    Throw
                End If
            End Try
        End Sub
        ''' <summary>
        ''' Función encargada de obtener el tipo de una Sucursal
        ''' </summary>
        ''' <param name="Sucursal">Integer con la sucursal buscada</param>
        ''' <returns>Integer</returns>
        ''' <remarks></remarks>
        ''' <history>
        ''' 29/Jul/2014  Created
        ''' </history>
        Public Shared Function GetTipo(ByVal Sucursal As Integer) As Integer
            'Crear la intancia de la base de datos
            Dim db As Database
            ' Unlike the catalog loads, this method has no policy handling, so database errors
            ' reach the caller directly.
            Dim cmd As DbCommand
            db = DatabaseFactory.CreateDatabase()
            cmd = db.GetStoredProcCommand("POSSPSucursalesGetTipo")
            ' The name must match the procedure's parameter; the branch number is sent as a 32-bit
            ' integer.
            db.AddInParameter(cmd, "@Sucursal", DbType.Int32, Sucursal)
            ' ExecuteScalar reads only the first column of the first row; any other rows or
            ' columns are ignored.
            Return SqlValidators.doZeroStringIfDBNull(db.ExecuteScalar(cmd))
        End Function
    End Class
End Namespace
