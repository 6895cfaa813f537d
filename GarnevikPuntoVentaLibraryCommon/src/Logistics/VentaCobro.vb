' Reads, saves, validates and deletes VentaCobro payment records through stored procedures, and
' loads financing conditions for a branch. Saving does not use a data adapter: SaveRecord reads
' the first row of the VentaCobro table, sends its columns as fixed parameters and hands the
' procedure's returned key back through its ByRef argument. Validate is a separate call that
' reports a message and a pass flag through output parameters. Only the GetRecord methods go
' through the exception policy; the others let exceptions propagate.
Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports System.Data.Common


Namespace Logistics
    Public Class VentaCobro
        Const cValueMember As String = "ID"
        Const cDisplayMember As String = "TotalCobrado"
        Const cTableName As String = "VentaCobro"
        Const cReportName As String = "crVentaCobro.rpt"
        Const cPrimaryKey As String = "ID"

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
        ''' Returns a new DataSet filled by the Sub overload, or Nothing when the policy handles the
        ''' error without rethrowing.
        ''' </summary>
        Public Shared Function GetRecord(ByVal PrimaryKey As Integer, Optional ByVal tableName As String = cTableName, Optional ByVal blnPrimaryKey As Boolean = True) As DataSet
            Try
                Dim ds As New DataSet
                GetRecord(ds, PrimaryKey, tableName, blnPrimaryKey)
                Return Utility.UnspecifyDataSet(ds)
            Catch ex As Exception
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw
                Return Nothing
            End Try
        End Function

        Public Shared Sub GetRecord(ByRef ds As DataSet, ByVal PrimaryKey As Integer, Optional ByVal tableName As String = cTableName, Optional ByVal blnPrimaryKey As Boolean = True)
            Try
                Dim db As Database = DatabaseFactory.CreateDatabase()
                Dim dbcSelectCommand As DbCommand = db.GetStoredProcCommand("POSSPVentaCobroSelect")
                db.AddInParameter(dbcSelectCommand, "@ID", DbType.Int32, PrimaryKey)
                db.LoadDataSet(dbcSelectCommand, ds, tableName)
                ' Checked by name so that refilling the same DataSet does not add pkID twice. True
                ' makes ID the table's primary key.
                If blnPrimaryKey AndAlso Not ds.Tables(tableName).Constraints.Contains("pkID") Then
                    ds.Tables(tableName).Constraints.Add("pkID", ds.Tables(tableName).Columns("ID"), True)
                End If
            Catch ex As Exception
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw
            End Try
        End Sub

        ''' <summary>
        ''' ds must contain a table named VentaCobro with at least one row, and a missing table or
        ''' row throws. Only Rows(0) is saved. The method always returns True, so failures reach the
        ''' caller only as exceptions.
        ''' </summary>
        Public Shared Function SaveRecord(ByRef PrimaryKey As String, ByRef ds As DataSet) As Boolean
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim cmd As DbCommand = db.GetStoredProcCommand("POSSPVentaCobroInsertUpdate")
            Dim row As DataRow = ds.Tables(TableName).Rows(0)
            ' PrimaryKey, the five Referencia values and CtaDinero go through
            ' SqlValidators.doDBNullIfZeroString, while amounts, payment forms and Cajero are
            ' taken from the row unchanged.
            db.AddInParameter(cmd, "@ID", DbType.Int32, SqlValidators.doDBNullIfZeroString(PrimaryKey))
            ' The row carries five numbered groups of amount, payment form and reference columns,
            ' and all five groups are sent on every save.
            db.AddInParameter(cmd, "@Importe1", DbType.Currency, row("Importe1"))
            db.AddInParameter(cmd, "@FormaCobro1", DbType.AnsiString, row("FormaCobro1"))
            db.AddInParameter(cmd, "@Referencia1", DbType.AnsiString, SqlValidators.doDBNullIfZeroString(row("Referencia1")))
            db.AddInParameter(cmd, "@Importe2", DbType.Currency, row("Importe2"))
            db.AddInParameter(cmd, "@FormaCobro2", DbType.AnsiString, row("FormaCobro2"))
            db.AddInParameter(cmd, "@Referencia2", DbType.AnsiString, SqlValidators.doDBNullIfZeroString(row("Referencia2")))
            db.AddInParameter(cmd, "@Importe3", DbType.Currency, row("Importe3"))
            db.AddInParameter(cmd, "@FormaCobro3", DbType.AnsiString, row("FormaCobro3"))
            db.AddInParameter(cmd, "@Referencia3", DbType.AnsiString, SqlValidators.doDBNullIfZeroString(row("Referencia3")))
            db.AddInParameter(cmd, "@Importe4", DbType.Currency, row("Importe4"))
            db.AddInParameter(cmd, "@FormaCobro4", DbType.AnsiString, row("FormaCobro4"))
            db.AddInParameter(cmd, "@Referencia4", DbType.AnsiString, SqlValidators.doDBNullIfZeroString(row("Referencia4")))
            db.AddInParameter(cmd, "@Importe5", DbType.Currency, row("Importe5"))
            db.AddInParameter(cmd, "@FormaCobro5", DbType.AnsiString, row("FormaCobro5"))
            db.AddInParameter(cmd, "@Referencia5", DbType.AnsiString, SqlValidators.doDBNullIfZeroString(row("Referencia5")))
            db.AddInParameter(cmd, "@Cajero", DbType.AnsiString, row("Cajero"))
            db.AddInParameter(cmd, "@CtaDinero", DbType.AnsiString, SqlValidators.doDBNullIfZeroString(row("CtaDinero")))
            ' PrimaryKey is overwritten with the first column of the first row the procedure
            ' returns. CStr throws if that value is DBNull.
            PrimaryKey = CStr(db.ExecuteScalar(cmd))
            Return True
        End Function

        Public Shared Function DeleteCommand() As DbCommand
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim dbcDeleteCommand As DbCommand = db.GetStoredProcCommand("POSSPVentaCobroDelete")
            ' Bound to the ID column with the Current row version, for a data adapter that applies
            ' deleted rows.
            db.AddInParameter(dbcDeleteCommand, "@ID", DbType.Int32, cPrimaryKey, DataRowVersion.Current)
            Return dbcDeleteCommand
        End Function

        ''' <summary>
        ''' Both results come from output parameters, which are read only after ExecuteNonQuery has
        ''' completed.
        ''' </summary>
        Public Shared Function Validate(ByVal ID As Integer, ByRef Mensaje As String) As Boolean
            Dim dbConfig As Database = DatabaseFactory.CreateDatabase()
            Dim dbCommandWrapper As DbCommand = dbConfig.GetStoredProcCommand("POSSPVentaCobroValidacion")

            dbConfig.AddInParameter(dbCommandWrapper, "@ID", DbType.Int32, ID)
            dbConfig.AddOutParameter(dbCommandWrapper, "@Mensaje", DbType.String, 255)
            dbConfig.AddOutParameter(dbCommandWrapper, "@Validacion", DbType.Boolean, 4)
            dbConfig.ExecuteNonQuery(dbCommandWrapper)
            ' An output left unset arrives as DBNull, and CStr or CBool on DBNull would throw, so
            ' each value goes through a SqlValidators helper first.
            Mensaje = CStr(SqlValidators.doZeroStringIfDBNull(dbConfig.GetParameterValue(dbCommandWrapper, "@Mensaje")))
            Return CBool(SqlValidators.doFalseIfDBNull(dbConfig.GetParameterValue(dbCommandWrapper, "@Validacion")))
        End Function

        Public Shared Sub GetCondicionesFinanciamiento(ByRef ds As DataSet, Optional ByVal Sucursal As Integer = 0)
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim dbc As DbCommand = db.GetStoredProcCommand("POSSPVentaCobroCondicionesFinanciamiento")
            db.AddInParameter(dbc, "@Sucursal", DbType.Int32, Sucursal)
            db.LoadDataSet(dbc, ds, "Financiamiento")
            ' No name check guards this constraint, so calling this twice on the same DataSet
            ' throws on the duplicate pkFinanciamiento. Call it once per DataSet.
            ds.Tables("Financiamiento").Constraints.Add("pkFinanciamiento", ds.Tables("Financiamiento").Columns("ID"), True)
        End Sub
    End Class
End Namespace
