Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Web
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling
Imports Garnevik.PuntoVenta.Library.Common.Utilities

Namespace Catalogs
    ''' <summary>
    ''' Lookup catalog of supervisors; ReportaA is the value and key, while Nombre is the display
    ''' text.
    ''' </summary>
    Public Class PersonalReportaA
        Const cValueMember As String = "ReportaA"
        Const cDisplayMember As String = "Nombre"
        Const cTableName As String = "PersonalReportaA"
        ''' <summary>
        ''' The Sub hard-codes the key column ReportaA; a change here must be made there too.
        ''' </summary>
        Const cPrimaryKey As String = "ReportaA"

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
        ''' Función encargada de obtener la información de la tabla de PersonalReportaA
        ''' </summary>
        '''<param name="criteria">Filtro para la consulta</param>
        ''' <returns>DataSet con el contenido de la tabla de PersonalReportaA</returns>
        ''' <remarks></remarks>
        Public Shared Function GetTableDataSet(Optional ByVal criteria As String = "", Optional ByVal tableName As String = "PersonalReportaA", Optional ByVal blnPrimaryKey As Boolean = True) As System.Data.DataSet
            Try
                Dim ds As New DataSet
                GetTableDataSet(ds, criteria, tableName, blnPrimaryKey)
                ' A failure rethrown inside the Sub is caught here again, so the policy handles it
                ' twice.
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
        ''' Función encargada de obtener la información de la tabla de PersonalReportaA 
        ''' </summary>
        ''' <param name="ds">DataSet donde se cargarán los datos obtenidos</param>
        '''<param name="criteria">Filtro para la consulta</param>
        ''' <param name="tableName">Nombre de la tabla donde se cargarán los datos obtenidos</param>
        ''' <remarks></remarks>
        Public Shared Sub GetTableDataSet(ByRef ds As DataSet, Optional ByVal criteria As String = "", Optional ByVal tableName As String = "PersonalReportaA", Optional ByVal blnPrimaryKey As Boolean = False)
            Try
                'Crear la intancia de la base de datos
                Dim db As Database
                Dim cmd As DbCommand
                db = DatabaseFactory.CreateDatabase()
                cmd = db.GetStoredProcCommand("POSSPPersonalReportAGet")
                db.LoadDataSet(cmd, ds, tableName)
                ' This overload defaults to no key, unlike the Function; call it with True to get
                ' one.
                If blnPrimaryKey Then
                    ' Prevents adding pkPersonalReportaA a second time when the same DataSet is
                    ' reloaded, which would throw.
                    If Not ds.Tables(tableName).Constraints.Contains("pkPersonalReportaA") Then
                        ' Throws on duplicate or null ReportaA values; the error is then routed
                        ' through the policy.
                        ds.Tables(tableName).Constraints.Add("pkPersonalReportaA", ds.Tables(tableName).Columns("ReportaA"), True)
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
