Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Data.Common
Imports System.Drawing

Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling
Imports Microsoft.Practices.EnterpriseLibrary.Security.Cryptography

Imports Garnevik.PuntoVenta.Library.Common.Utilities

Namespace Configuration

''' <summary>
''' Shared-only data access for the permission rows of one user group: GetTableDataSet reads them by
''' group key, and Save writes them back with only an update command, so the table is expected to
''' hold modified rows and not added or deleted ones.
''' </summary>
Public Class PermisosXGrupoUsuario

#Region " Constants "

  Private Const cDisplayMember As String = "clv_grupousuario"
  Private Const cTableName As String = "PermisosXGrupoUsuario"
  ''' <summary>
  ''' Column that gets the unique constraint "pkclv_permiso" when GetTableDataSet is called with
  ''' blnPrimaryKey set.
  ''' </summary>
  Private Const cPrimaryKey As String = "clv_permiso"

#End Region

#Region " Properties "

  Public Shared ReadOnly Property TableName() As String
    Get
      Return cTableName
    End Get
  End Property

#End Region

#Region " Read "

  ''' <summary>
  ''' Creates a new DataSet, fills it through the Sub overload and returns it through
  ''' Utility.UnspecifyDataSet. When the exception policy does not ask for a rethrow, Nothing is
  ''' returned, so callers must test for it.
  ''' </summary>
  Public Shared Function GetTableDataSet(ByVal PrimaryKey As Int64, Optional ByVal tableName As String = cTableName, Optional ByVal blnPrimaryKey As Boolean = False) As DataSet
    Try
      '
      ' Obtiene el DataSet de la información
      '
      Dim ds As New DataSet
      GetTableDataSet(ds, PrimaryKey, tableName, blnPrimaryKey)
      Return Utility.UnspecifyDataSet(ds)
    Catch ex As Exception
      If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw
      Return Nothing
    End Try
  End Function ' GetTableDataSet() As DataSet

  ''' <summary>
  ''' Fills the caller's DataSet under tableName. PrimaryKey is the group key, not a permission key.
  ''' </summary>
  Public Shared Sub GetTableDataSet(ByRef ds As DataSet, ByVal PrimaryKey As Int64, Optional ByVal tableName As String = cTableName, Optional ByVal blnPrimaryKey As Boolean = False)
    Try
      '
      ' Obtiene el DataSet de la información
      '
      Dim db As Database = DatabaseFactory.CreateDatabase()
      Dim dbCmd As DbCommand = db.GetStoredProcCommand("POSSPPermisosXGrupoUsuarioGet")
      ' The argument is sent as the group key, so the result holds every permission row the
      ' procedure returns for that group.
      db.AddInParameter(dbCmd, "@clv_grupousuario", DbType.Int64, PrimaryKey)
      db.LoadDataSet(dbCmd, ds, tableName)
      '
      ' Add key for Select operations
      '
      If blnPrimaryKey Then
        ' The name check lets the same DataSet be loaded again with blnPrimaryKey set without a
        ' duplicate constraint name error.
        If Not ds.Tables(tableName).Constraints.Contains("pk" & cPrimaryKey) Then
          ' True makes this the table's primary key; adding it fails if clv_permiso repeats among
          ' the loaded rows or the column is absent.
          ds.Tables(tableName).Constraints.Add("pk" & cPrimaryKey, ds.Tables(tableName).Columns(cPrimaryKey), True)
        End If
      End If
      '
    Catch ex As Exception
      ' The exception reaches the caller only when the policy asks for a rethrow; otherwise ds is
      ' left as far as it was filled.
      If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw
    End Try
  End Sub ' GetTableDataSet( ByRef ds As DataSet, ... )

#End Region

#Region " Create, Update "

  ''' <summary>
  ''' Builds its own Database and runs a transactional update, so either every modified row is
  ''' written or none is; returns the count of rows affected. After the policy runs, the exception
  ''' is always rethrown.
  ''' </summary>
  Public Shared Function Save(ByRef ds As DataSet, Optional ByVal tableName As String = cTableName) As Integer
    '
    Dim db As Database = DatabaseFactory.CreateDatabase()
    '
    Try
      '
      Save = db.UpdateDataSet(ds, tableName, _
        Nothing, UpdateCommand(), Nothing, UpdateBehavior.Transactional)
      '
    Catch ex As Exception
      '
      ExceptionPolicy.HandleException(ex, "Exception Policy")
      '
      Throw ex
      '
    End Try
    '
  End Function ' Save( ByRef ds As DataSet ) As Integer

  ''' <summary>
  ''' Takes part in the caller's transaction instead of opening one, so the caller owns db and dbt
  ''' and decides commit or rollback.
  ''' </summary>
  Public Shared Function Save(ByRef ds As DataSet, ByRef db As Database, ByRef dbt As DbTransaction, Optional ByVal tableName As String = cTableName) As Integer
    '
    Try
      '
      Return db.UpdateDataSet(ds, tableName, _
        Nothing, UpdateCommand(), Nothing, dbt)
      '
    Catch ex As Exception
      '
      ExceptionPolicy.HandleException(ex, "Exception Policy")
      '
      Throw ex
      '

    End Try
    '
  End Function ' Save( ByRef ds As DataSet, ByRef db As Database, ByRef dbt As DbTransaction ) As Integer

  ''' <summary>
  ''' Each parameter is bound to its column with DataRowVersion.Current, so the adapter sends each
  ''' modified row's current values. A new Database and command are built on every call.
  ''' </summary>
  Public Shared Function UpdateCommand() As DbCommand
    '
    Dim db As Database = DatabaseFactory.CreateDatabase()
    Dim dbCmd As DbCommand = db.GetStoredProcCommand("POSSPGruposUsuarioPermisosSave")
    '
    db.AddInParameter(dbCmd, "@clv_permiso", DbType.Int64, "clv_permiso", DataRowVersion.Current)
    ' cDisplayMember supplies the group column for this parameter.
    db.AddInParameter(dbCmd, "@clv_grupousuario", DbType.Int64, cDisplayMember, DataRowVersion.Current)
    db.AddInParameter(dbCmd, "@clv_modulo", DbType.Int64, "clv_modulo", DataRowVersion.Current)
    db.AddInParameter(dbCmd, "@permiso", DbType.Boolean, "permiso", DataRowVersion.Current)
    db.AddInParameter(dbCmd, "@agregar", DbType.Boolean, "agregar", DataRowVersion.Current)
    db.AddInParameter(dbCmd, "@eliminar", DbType.Boolean, "eliminar", DataRowVersion.Current)
    db.AddInParameter(dbCmd, "@modificar", DbType.Boolean, "modificar", DataRowVersion.Current)
    db.AddInParameter(dbCmd, "@imprimir", DbType.Boolean, "imprimir", DataRowVersion.Current)
    '
    Return dbCmd
    '
  End Function 'UpdateCommand() As DbCommand

#End Region

End Class
End Namespace
