Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Enterprise = Microsoft.Practices.EnterpriseLibrary
Imports Microsoft.Practices.EnterpriseLibrary.Data.Sql
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling
Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports System.Data
Imports System.Data.Common

Namespace HumanResources
''' <summary>
''' Data access for DetalleJornada rows, which are identified by Jornada together with Dia. Every
''' member is Shared, and each call creates its own Database.
''' </summary>
Public Class DetalleJornada

#Region " Contants "

    Private Const cTableName As String = "DetalleJornada"
    Private Const cReportName As String = "crDetalleJornada.rpt"
    Private Const cPrimaryKey As String = "Jornada"
#End Region

#Region " Class interface "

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

    ' ***********************************************************************************
    ' GetTable
    ' ***********************************************************************************
    Public Shared Function GetTableDataSet( _
            ByVal Jornada As String, _
            Optional ByVal tableName As String = cTableName) As DataSet

        ' Fills a new DataSet through the ByRef overload and returns what Utility.UnspecifyDataSet
        ' gives back. If the policy does not ask for a rethrow, the result is Nothing.
        Try
            Dim ds As New DataSet
            GetTableDataSet(ds, Jornada, tableName)
            Return Utility.UnspecifyDataSet(ds)

        Catch ex As Exception
            If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Loads all rows of one Jornada into the caller's DataSet. Unlike Usuarios.GetTableDataSet, no
    ''' primary key constraint is added, so Rows.Find cannot be used on the loaded table.
    ''' </summary>
    Public Shared Sub GetTableDataSet( _
           ByRef ds As DataSet, _
            ByVal Jornada As String, _
           Optional ByVal tableName As String = cTableName)

        Try
            Dim db As Database
            Dim dbCommand As DbCommand

            ' Creamos el objeto Database.
            db = DatabaseFactory.CreateDatabase()

            ' Creamos el objeto DbCommand para ejecutar el Stored Procedure
            dbCommand = db.GetStoredProcCommand("POSSPDetalleJornadasSelect")

            ' Creamos los parámetros
            db.AddInParameter(dbCommand, "@Jornada", DbType.String, Jornada)

            ' Este método le proporciona al objeto DataSet la tabla generada por el
            ' Stored Procedure.
            db.LoadDataSet(dbCommand, ds, tableName)

        Catch ex As Exception
            If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw
        End Try
    End Sub

    ' ***********************************************************************************
    ' Save
    ' ***********************************************************************************
    Public Shared Function Save( _
    ByRef ds As DataSet, _
    Optional ByVal tableName As String = cTableName) As Integer

        Dim db As Database

        db = DatabaseFactory.CreateDatabase()

        Try
            ' Two separate InsertUpdateCommand objects are built and used for added rows and for
            ' modified rows, so both kinds of change go through POSSPDetalleJornadaInsertUpdate
            ' with identical parameters. UpdateBehavior.Transactional rolls back every row if one
            ' fails.
            Save = db.UpdateDataSet(ds, tableName, _
                                    InsertUpdateCommand(), _
                                    InsertUpdateCommand(), _
                                    DeleteCommand(), _
                                    UpdateBehavior.Transactional)
        Catch ex As Exception
            ExceptionPolicy.HandleException(ex, "Exception Policy")
            ' The exception is always rethrown after the policy runs, whatever HandleException
            ' returns.
            Throw ex
        End Try
    End Function
    Public Shared Function Save( _
    ByRef ds As DataSet, _
    ByRef db As Database, _
    ByRef dbt As DbTransaction, _
    Optional ByVal tableName As String = cTableName) As Integer

        Try
            ' Works inside the caller's transaction dbt and neither commits nor rolls back; that
            ' is left to the caller.
            Save = db.UpdateDataSet(ds, tableName, _
                                    InsertUpdateCommand(), _
                                    InsertUpdateCommand(), _
                                    DeleteCommand(), _
                                    dbt)
        Catch ex As Exception
            ExceptionPolicy.HandleException(ex, "Exception Policy")
            Throw ex
        End Try
    End Function

    ' ***********************************************************************************
    ' InsertUpdate
    ' ***********************************************************************************
    Public Shared Function InsertUpdateCommand() As DbCommand

        Dim db As Database
        Dim sqlInsert As DbCommand

        db = DatabaseFactory.CreateDatabase()
        ' Each parameter takes the current value of the column of the same name. Jornada and Dia
        ' identify the row, while Entrada and Salida are sent as strings, not as times.
        sqlInsert = db.GetStoredProcCommand("POSSPDetalleJornadaInsertUpdate")

        db.AddInParameter(sqlInsert, "@Jornada", DbType.String, cPrimaryKey, DataRowVersion.Current)
        db.AddInParameter(sqlInsert, "@Dia", DbType.Int32, "Dia", DataRowVersion.Current)
        db.AddInParameter(sqlInsert, "@Entrada", DbType.String, "Entrada", DataRowVersion.Current)
        db.AddInParameter(sqlInsert, "@Salida", DbType.String, "Salida", DataRowVersion.Current)
        db.AddInParameter(sqlInsert, "@KNComida", DbType.Boolean, "KNComida", DataRowVersion.Current)

        Return sqlInsert

    End Function

    ' ***********************************************************************************
    ' Delete 
    ' ***********************************************************************************
    Public Shared Function DeleteCommand() As DbCommand

        Dim db As Database
        Dim sqlDelete As DbCommand

        ' Creamos el objeto Database.
        db = DatabaseFactory.CreateDatabase()
        ' The delete is keyed by both Jornada and Dia, so removing one day's row leaves the other
        ' days of the same Jornada untouched.
        sqlDelete = db.GetStoredProcCommand("POSSPDetalleJornadaDelete")

        ' Creamos los parámetros
        db.AddInParameter(sqlDelete, "@Jornada", DbType.String, cPrimaryKey, DataRowVersion.Current)
        db.AddInParameter(sqlDelete, "@Dia", DbType.Int32, "Dia", DataRowVersion.Current)

        Return sqlDelete

    End Function
#End Region

End Class
End Namespace
