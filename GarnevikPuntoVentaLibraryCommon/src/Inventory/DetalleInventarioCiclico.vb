' Loads and saves DetalleInventarioCiclico rows through stored procedures on the default database.
' Rows are selected by ID, Sucursal and Almacen into a new or caller-supplied DataSet. Save writes
' Added and Modified rows back through one insert-or-update procedure, either in its own
' transaction or in the caller's. The shared properties expose the key, display and value member
' names used for binding and reporting.
Imports System.Data.Common
Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling


Namespace Inventory

    Public Class DetalleInventarioCiclico

#Region "Definitions"
        Private Const cValueMember As String = "ClaveDetalle"
        Private Const cDisplayMember As String = "Articulo"
        Private Const cTableName As String = "DetalleInventarioCiclico"
        Private Const cReportName As String = "crDetalleInventarioCiclico.rpt"
        Private Const cPrimaryKey As String = "ClaveDetalle"

#End Region

#Region "Properties"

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

#End Region

#Region "Enumerations"

#End Region

#Region "Methods"

        Public Shared Function GetTableDataSet(ByVal ID As Integer, ByVal Sucursal As Integer, ByVal Almacen As String, Optional ByVal tableName As String = cTableName) As DataSet

            Try
                Dim ds As New DataSet()
                GetTableDataSet(ds, ID, Sucursal, Almacen, tableName)
				Return Utilities.Utility.UnspecifyDataSet(ds)

            Catch ex As Exception
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                    Throw
                Else
                    Return Nothing
                End If
            End Try

        End Function

        ''' <summary>
        ''' Adds the matching rows to tableName of the caller's DataSet without setting up a key
        ''' constraint. If the policy does not request a rethrow, the error is swallowed and ds
        ''' keeps whatever was loaded.
        ''' </summary>
        Public Shared Sub GetTableDataSet(ByRef ds As DataSet, ByVal ID As Integer, ByVal Sucursal As Integer, ByVal Almacen As String, Optional ByVal tableName As String = cTableName)

            Try
                Dim db As Database = DatabaseFactory.CreateDatabase()
                Dim Command As DbCommand = db.GetStoredProcCommand("POSSPDetalleInventarioCiclicoSelect")

                db.AddInParameter(Command, "@ID", DbType.Int32, ID)
                db.AddInParameter(Command, "@Almacen", DbType.String, Almacen)
                db.AddInParameter(Command, "@Sucursal", DbType.Int32, Sucursal)
                db.LoadDataSet(Command, ds, tableName)
            Catch ex As Exception
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw
            End Try
        End Sub

        Public Shared Function Save(ByRef ds As DataSet, Optional ByVal tableName As String = cTableName) As Integer

            Dim db As Database = DatabaseFactory.CreateDatabase()

            Try
                ' The delete command is Nothing, so the table must hold no Deleted rows when
                ' saved. Added and Modified rows each get their own command for the same
                ' procedure, and all of them run in one transaction.
                Return db.UpdateDataSet(ds, tableName, InsertUpdateCommand, InsertUpdateCommand, Nothing, UpdateBehavior.Transactional)
            Catch ex As Exception

                ExceptionPolicy.HandleException(ex, "Exception Policy")
                Throw ex
            Finally

            End Try
        End Function

        Public Shared Function Save(ByRef ds As DataSet, ByRef db As Database, ByRef dbt As DbTransaction, Optional ByVal tableName As String = cTableName) As Integer
            Try
                ' Joins the caller's transaction and never commits it; the same no-Deleted-rows
                ' rule applies.
                Return db.UpdateDataSet(ds, tableName, InsertUpdateCommand, InsertUpdateCommand, Nothing, dbt)
            Catch ex As Exception
                ExceptionPolicy.HandleException(ex, "Exception Policy")
                Throw ex
            End Try
        End Function

        Public Shared Function InsertUpdateCommand() As DbCommand

            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim cmd As DbCommand = db.GetStoredProcCommand("POSSPDetalleInventarioCiclicoInsertUpdate")
            ' ClaveDetalle is not sent. The procedure receives ID, Articulo, Existencia and Conteo
            ' from the Current version of each row.
            db.AddInParameter(cmd, "@ID", DbType.Int32, "ID", DataRowVersion.Current)
            ' Because the source column comes from cDisplayMember, changing the display member
            ' also changes which column feeds @Articulo.
            db.AddInParameter(cmd, "@Articulo", DbType.AnsiString, cDisplayMember, DataRowVersion.Current)
            db.AddInParameter(cmd, "@Existencia", DbType.Double, "Existencia", DataRowVersion.Current)
            db.AddInParameter(cmd, "@Conteo", DbType.Double, "Conteo", DataRowVersion.Current)
            Return cmd

        End Function

#End Region

    End Class
End Namespace
