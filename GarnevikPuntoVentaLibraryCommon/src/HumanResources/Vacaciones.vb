' Saves rows of a DataSet through the vacation insert/update procedure, using the same table name,
' key and report constants as the Incidencias class. Save passes commands from InsertCommand for
' both added and modified rows and none for deletes, either in its own transaction or in the
' caller's db and dbt.
Imports System.Data.Common
Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling
Imports Garnevik.PuntoVenta.Library.Common.Utilities

Namespace HumanResources
Public Class Vacaciones
    Private Const cValueMember As String = "ID"
    Private Const cDisplayMember As String = "DisplayMember"
    ''' <summary>
    ''' The default table is Incidencias, so Save reads rows from that table unless the caller gives
    ''' another name.
    ''' </summary>
    Private Const cTableName As String = "Incidencias"
    Private Const cReportName As String = "crIncidencias.rpt"
    Private Const cPrimaryKey As String = "ID"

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

    Public Shared ReadOnly Property ReportName() As String
        Get
            Return cReportName
        End Get
    End Property

    Public Shared ReadOnly Property PrimaryKeyName() As String
        Get
            Return cPrimaryKey
        End Get
    End Property

    ''' <summary>
    ''' All rows are written in one transaction and the number of rows affected is returned; errors
    ''' go through the exception policy and are then always rethrown.
    ''' </summary>
    Public Shared Function Save(ByRef ds As DataSet, Optional ByVal tableName As String = cTableName) As Integer
        Dim db As Database = DatabaseFactory.CreateDatabase()
        Try
            Return db.UpdateDataSet(ds, tableName, InsertCommand(), InsertCommand(), Nothing, UpdateBehavior.Transactional)
        Catch ex As Exception
            ExceptionPolicy.HandleException(ex, "Exception Policy")
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' The caller supplies db and the open transaction dbt and remains responsible for committing
    ''' or rolling back.
    ''' </summary>
    Public Shared Function Save(ByRef ds As DataSet, ByRef db As Database, ByRef dbt As DbTransaction, Optional ByVal tableName As String = cTableName) As Integer
        Try
            Return db.UpdateDataSet(ds, tableName, InsertCommand(), InsertCommand(), Nothing, dbt)
        Catch ex As Exception
            ExceptionPolicy.HandleException(ex, "Exception Policy")
            Throw ex
        End Try
    End Function

    Public Shared Function InsertCommand() As DbCommand
        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPVacacionesInsertUpdate")

        db.AddInParameter(dbCommand, "@FechaD", DbType.Date, "FechaD", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@FechaA", DbType.Date, "FechaA", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Observaciones", DbType.AnsiString, "Observaciones", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Concepto", DbType.AnsiString, "Concepto", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Sucursal", DbType.Int32, "Sucursal", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Personal", DbType.AnsiString, "Personal", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@id", DbType.Int32, "ID", DataRowVersion.Current)

        Return dbCommand

    End Function
End Class
End Namespace
