Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Web
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling
Imports Garnevik.PuntoVenta.Library.Common.Utilities

Namespace Catalogs
    ''' <summary>
    ''' Lookup catalog of payment methods; the FormaPago column serves as value, display text and
    ''' key.
    ''' </summary>
    Public Class FormasPago
        Const cValueMember As String = "FormaPago"
        Const cDisplayMember As String = "FormaPago"
        Const cTableName As String = "FormasPago"
        ''' <summary>
        ''' The Sub writes the key column FormaPago out again; a rename must change both.
        ''' </summary>
        Const cPrimaryKey As String = "FormaPago"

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
        ''' Función encargada de obtener la información de la tabla de Formas de pago
        ''' </summary>
        '''<param name="criteria">Filtro para la consulta</param>
        ''' <returns>DataSet con el contenido de la tabla de Formas de pago</returns>
        ''' <remarks></remarks>
        Public Shared Function GetTableDataSet(Optional ByVal criteria As String = "", Optional ByVal tableName As String = "FormasPago", Optional ByVal blnPrimaryKey As Boolean = True) As System.Data.DataSet
            Try
                Dim ds As New DataSet
                GetTableDataSet(ds, criteria, tableName, blnPrimaryKey)
                ' A failure rethrown by the Sub is caught here as well, so the policy handles it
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
        ''' Función encargada de obtener la información de la tabla de Formas de pago
        ''' </summary>
        ''' <param name="ds">DataSet donde se cargarán los datos obtenidos</param>
        '''<param name="criteria">Filtro para la consulta</param>
        ''' <param name="tableName">Nombre de la tabla donde se cargarán los datos obtenidos</param>
        ''' <remarks></remarks>
        Public Shared Sub GetTableDataSet(ByRef ds As DataSet, Optional ByVal criteria As String = "", Optional ByVal tableName As String = "FormasPago", Optional ByVal blnPrimaryKey As Boolean = True)
            Try
                'Crear la intancia de la base de datos
                Dim db As Database
                Dim cmd As DbCommand
                db = DatabaseFactory.CreateDatabase()
                cmd = db.GetStoredProcCommand("POSSPFormasPagoGet")
                ' Fills tableName in the caller's DataSet; with the key in place, reloading
                ' refreshes rows with equal FormaPago.
                db.LoadDataSet(cmd, ds, tableName)
                If blnPrimaryKey Then
                    ' The name check stops pkFormaPago from being added twice to a reused DataSet,
                    ' which would throw.
                    If Not ds.Tables(tableName).Constraints.Contains("pkFormaPago") Then
                        ' Throws if FormaPago holds duplicates or nulls; the policy then decides
                        ' whether it propagates.
                        ds.Tables(tableName).Constraints.Add("pkFormaPago", ds.Tables(tableName).Columns("FormaPago"), True)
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
