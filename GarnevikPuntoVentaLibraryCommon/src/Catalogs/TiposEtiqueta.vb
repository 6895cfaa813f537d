Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Web
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling
Imports Garnevik.PuntoVenta.Library.Common.Utilities

Namespace Catalogs
    ''' <summary>
    ''' Lookup catalog of label types; TipoEtiqueta is the value and key, and Etiqueta is the
    ''' display text.
    ''' </summary>
    Public Class TiposEtiqueta
        Const cValueMember As String = "TipoEtiqueta"
        Const cDisplayMember As String = "Etiqueta"
        Const cTableName As String = "TiposEtiqueta"
        ''' <summary>
        ''' The Sub names the key column TipoEtiqueta separately; change both together.
        ''' </summary>
        Const cPrimaryKey As String = "TipoEtiqueta"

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
        ''' Función encargada de obtener la información de la tabla Tipos de etiqueta
        ''' </summary>
        '''<param name="criteria">Filtro para la consulta</param>
        ''' <returns>DataSet con el contenido de la tabla de Tipos de etiqueta</returns>
        ''' <remarks></remarks>
        Public Shared Function GetTableDataSet(Optional ByVal criteria As String = "", Optional ByVal tableName As String = "TiposEtiqueta", Optional ByVal blnPrimaryKey As Boolean = True) As System.Data.DataSet
            Try
                Dim ds As New DataSet
                GetTableDataSet(ds, criteria, tableName, blnPrimaryKey)
                ' An error the Sub rethrows lands in this catch as well, so the policy runs twice
                ' for it.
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
        ''' Función encargada de obtener la información de la tabla Tipos de etiqueta
        ''' </summary>
        ''' <param name="ds">DataSet donde se cargarán los datos obtenidos</param>
        ''' <param name="criteria">Filtro para la consulta</param>
        ''' <param name="tableName">Nombre de la tabla donde se cargarán los datos obtenidos</param>
        ''' <remarks></remarks>
        Public Shared Sub GetTableDataSet(ByRef ds As DataSet, Optional ByVal criteria As String = "", Optional ByVal tableName As String = "TiposEtiqueta", Optional ByVal blnPrimaryKey As Boolean = True)
            Try
                'Crear la intancia de la base de datos
                Dim db As Database
                Dim cmd As DbCommand
                db = DatabaseFactory.CreateDatabase()
                cmd = db.GetStoredProcCommand("POSSPTiposEtiquetaGet")
                ' Loads into the caller's DataSet under tableName; with the key set, repeated
                ' loads update rows by TipoEtiqueta.
                db.LoadDataSet(cmd, ds, tableName)

                If blnPrimaryKey Then
                    ' The name check lets the DataSet be refilled without adding
                    ' pkclv_tipoetiqueta twice, which would throw.
                    If Not ds.Tables(tableName).Constraints.Contains("pkclv_tipoetiqueta") Then
                        ' Duplicate or null TipoEtiqueta values make this throw, and the error
                        ' goes to the policy.
                        ds.Tables(tableName).Constraints.Add("pkclv_tipoetiqueta", ds.Tables(tableName).Columns("TipoEtiqueta"), True)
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
