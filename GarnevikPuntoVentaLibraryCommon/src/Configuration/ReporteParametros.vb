Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Data.Common
Imports System.Drawing

Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling
Imports Microsoft.Practices.EnterpriseLibrary.Security.Cryptography

Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.Common.Utilities.Encryption

Namespace Configuration

''' <summary>
''' Exposes one read path only: the parameter rows of a single report, filtered by clv_reporte
''' inside POSSPReporteParametrosSelect; nothing here writes them back.
''' </summary>
Public Class ReporteParametros

#Region " Constants "

  Private Const cTableName As String = "ReporteParametros"
  Private Const cPrimaryKey As String = "clv_parametro"

#End Region

#Region " Properties "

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

#End Region

#Region " Read "

  ''' <summary>
  ''' Wraps the ByRef overload in a new DataSet and passes the result through
  ''' Utility.UnspecifyDataSet. When the exception policy says not to rethrow, the caller gets
  ''' Nothing rather than an empty DataSet, so callers must test for Nothing.
  ''' </summary>
  Public Shared Function GetTableDataSet(ByVal clv_reporte As Int64, Optional ByVal tableName As String = cTableName) As DataSet
    Try
      '
      ' Obtiene el DataSet de la información
      '
      Dim ds As New DataSet
      GetTableDataSet(ds, clv_reporte, tableName)
      Return Utility.UnspecifyDataSet(ds)
    Catch ex As Exception
      If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw
      Return Nothing
    End Try
  End Function ' GetTableDataSet() As DataSet

  ''' <summary>
  ''' Loads into a DataSet the caller owns, so report parameters can sit beside other tables. The
  ''' rows land in the table named by tableName, which defaults to ReporteParametros. Unlike
  ''' Reportes, no primary key constraint is placed on the result.
  ''' </summary>
  Public Shared Sub GetTableDataSet(ByRef ds As DataSet, ByVal clv_reporte As Int64, Optional ByVal tableName As String = cTableName)
    Try
      '
      ' Obtiene el DataSet de la información
      '
      Dim db As Database = DatabaseFactory.CreateDatabase()
      Dim dbCmd As DbCommand = db.GetStoredProcCommand("POSSPReporteParametrosSelect")
      db.AddInParameter(dbCmd, "@clv_reporte", DbType.Int64, clv_reporte)
      db.LoadDataSet(dbCmd, ds, tableName)
      '
    Catch ex As Exception
      If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw
    End Try
  End Sub ' GetTableDataSet( ByRef ds As DataSet, ... ) 

#End Region

End Class
End Namespace
