' Reads and writes transaction records in the FirstData table through stored procedures. The
' records' columns hold request and response text, authorization numbers and terminal data.
' CreateRecord has the database create a row, then reloads that row through GetRecord, so the
' caller gets a DataSet in which clv_firstdata is set as the primary key. Save sends a
' caller-edited DataSet back by handing the DataSet's table to the adapter together with
' InsertCommand, UpdateCommand and DeleteCommand. Those commands bind their parameters to column
' names, so values are read from each changed row. GetReporte loads a separate result for one key.
' Each method opens its own Database from the default configuration, except the Save overload that
' is given one.
Option Explicit On
Option Strict On

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Common
Imports Microsoft.VisualBasic
Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports Garnevik.PuntoVenta.Library.Common.Utilities

Namespace Logistics
    Public Class FirstData

#Region "Declarations"
        Private Const cTableName As String = "FirstData"
        ''' <summary>
        ''' This column name is also the source column for the insert's output parameter and for the
        ''' update and delete key parameters, so renaming it changes all three bindings.
        ''' </summary>
        Private Const cPrimaryKey As String = "clv_firstdata"
#End Region
        ''' <summary>
        ''' Callers use this name to reach the table inside the DataSet from GetRecord or to pass
        ''' the same name back to Save.
        ''' </summary>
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

        Public Shared Function CreateRecord(ByVal clv_bancomer As Long, ByVal sucursal As Integer, ByVal clv_usuario As Integer, ByVal clv_tipotransaccion As Integer) As DataSet
            Dim db As Database = New DatabaseProviderFactory().CreateDefault()
            Dim cmd As DbCommand = db.GetStoredProcCommand("POSSPFirstDataCreateRecord")
            db.AddInParameter(cmd, "@clv_firstdata", System.Data.DbType.Int64, clv_bancomer)
            db.AddInParameter(cmd, "@sucursal", System.Data.DbType.Int32, sucursal)
            db.AddInParameter(cmd, "@clv_usuario", System.Data.DbType.Int64, clv_usuario)
            db.AddInParameter(cmd, "@clv_tipotransaccion", System.Data.DbType.Int64, clv_tipotransaccion)
            ' The scalar goes through SqlValidators.doNegativeIfDBNull before CLng, because CLng
            ' cannot convert DBNull. GetRecord is then called with whatever Long that yields, and
            ' it always loads into the default table name.
            Return GetRecord(CLng(SqlValidators.doNegativeIfDBNull(db.ExecuteScalar(cmd))), cTableName)
        End Function
        '---------------------------------------------------------------------------------------------
        ' Summary: Method to retrieve a specific record
        '---------------------------------------------------------------------------------------------
        Public Overloads Shared Function GetRecord(ByVal PrimaryKey As Long, Optional ByVal tableName As String = cTableName, Optional ByVal blnPrimaryKey As Boolean = True) As DataSet
            ' Wraps the Sub overload with a fresh DataSet and returns it as filled. Unlike
            ' FiscalRegimen.GetTableDataSet, it applies no Utility.UnspecifyDataSet step.
            Dim ds As New DataSet()
            GetRecord(ds, PrimaryKey, tableName, blnPrimaryKey)
            Return ds
        End Function
        Public Overloads Shared Sub GetRecord(ByRef ds As DataSet, ByVal PrimaryKey As Long, Optional ByVal tableName As String = cTableName, Optional ByVal blnPrimaryKey As Boolean = True)
            Dim db As Database = New DatabaseProviderFactory().CreateDefault()
            Dim cmd As DbCommand = db.GetStoredProcCommand("POSSPFirstDataSelect")
            db.AddInParameter(cmd, "@clv_firstdata", System.Data.DbType.String, PrimaryKey)
            ' Filling a DataSet that already holds this table adds to the table's existing rows.
            ' Once the key constraint from the next line exists, a row whose key is already
            ' present is refreshed in place rather than added twice.
            db.LoadDataSet(cmd, ds, tableName)
            ' The name check lets the same DataSet be loaded repeatedly, since a second constraint
            ' named pkclv_firstdata would throw. Making it the primary key also lets callers find
            ' a row by key.
            If (blnPrimaryKey AndAlso (Not ds.Tables(tableName).Constraints.Contains("pkclv_firstdata"))) Then ds.Tables(tableName).Constraints.Add("pkclv_firstdata", ds.Tables(tableName).Columns(cPrimaryKey), True)
        End Sub
        '---------------------------------------------------------------------------------------------
        ' Summary: Method to update an existing or insert new record
        '---------------------------------------------------------------------------------------------
        Public Overloads Shared Function Save(ByRef ds As DataSet, Optional ByVal tableName As String = cTableName) As Integer
            Dim db As Database = New DatabaseProviderFactory().CreateDefault()
            ' Transactional behaviour runs every insert, update and delete for the table in one
            ' transaction, so a failure on any row rolls back the others. The result is the number
            ' of rows affected.
            Return db.UpdateDataSet(ds, tableName, InsertCommand(), UpdateCommand(), DeleteCommand(), UpdateBehavior.Transactional)
        End Function
        Public Overloads Shared Function Save(ByRef ds As DataSet, ByRef db As Database, ByRef dbt As DbTransaction, Optional ByVal tableName As String = cTableName) As Integer
            ' The caller supplies the Database and transaction. This lets the save join other
            ' work, and the caller decides when to commit or roll back.
            Return db.UpdateDataSet(ds, tableName, InsertCommand(), UpdateCommand(), DeleteCommand(), dbt)
        End Function

        '---------------------------------------------------------------------------------------------
        ' Summary: Method to set insert command
        '---------------------------------------------------------------------------------------------
        Public Shared Function InsertCommand() As DbCommand
            ' Used by Save for rows in the Added state. Each input parameter is filled from the
            ' named column of the row being inserted, in its Current version.
            Dim db As Database = New DatabaseProviderFactory().CreateDefault()
            Dim cmd As DbCommand = db.GetStoredProcCommand("POSSPFirstDataInsert")
            db.AddInParameter(cmd, "@id", System.Data.DbType.Int64, "id", DataRowVersion.Current)
            db.AddInParameter(cmd, "@sucursal", System.Data.DbType.Int32, "sucursal", DataRowVersion.Current)
            db.AddInParameter(cmd, "@clv_usuario", System.Data.DbType.Int64, "clv_usuario", DataRowVersion.Current)
            db.AddInParameter(cmd, "@request", System.Data.DbType.AnsiString, "request", DataRowVersion.Current)
            db.AddInParameter(cmd, "@response", System.Data.DbType.AnsiString, "response", DataRowVersion.Current)
            db.AddInParameter(cmd, "@Operacion", System.Data.DbType.AnsiString, "Operacion", DataRowVersion.Current)
            db.AddInParameter(cmd, "@Resultado", System.Data.DbType.AnsiString, "Resultado", DataRowVersion.Current)
            db.AddInParameter(cmd, "@InfoTrasnsaccion", System.Data.DbType.AnsiString, "InfoTransaccion", DataRowVersion.Current)
            db.AddInParameter(cmd, "@ModoIngreso", System.Data.DbType.AnsiString, "ModoIngreso", DataRowVersion.Current)
            db.AddInParameter(cmd, "@Banco", System.Data.DbType.AnsiString, "Banco", DataRowVersion.Current)
            db.AddInParameter(cmd, "@Afiliacion", System.Data.DbType.AnsiString, "Afiliacion", DataRowVersion.Current)
            db.AddInParameter(cmd, "@TerminalID", System.Data.DbType.AnsiString, "TerminalID", DataRowVersion.Current)
            db.AddInParameter(cmd, "@Pan", System.Data.DbType.AnsiString, "Pan", DataRowVersion.Current)
            db.AddInParameter(cmd, "@InfoEmisor", System.Data.DbType.AnsiString, "InfoEmisor", DataRowVersion.Current)
            db.AddInParameter(cmd, "@TarjetaHabiente", System.Data.DbType.AnsiString, "TarjetaHabiente", DataRowVersion.Current)
            db.AddInParameter(cmd, "@NumAutorizacion", System.Data.DbType.AnsiString, "NumAutorizacion", DataRowVersion.Current)
            db.AddInParameter(cmd, "@NumOperacion", System.Data.DbType.AnsiString, "NumOperacion", DataRowVersion.Current)
            db.AddInParameter(cmd, "@NumReferencia", System.Data.DbType.AnsiString, "NumReferencia", DataRowVersion.Current)
            db.AddInParameter(cmd, "@MontoTotal", System.Data.DbType.AnsiString, "MontoTotal", DataRowVersion.Current)
            db.AddInParameter(cmd, "@Promocion", System.Data.DbType.AnsiString, "Promocion", DataRowVersion.Current)
            db.AddInParameter(cmd, "@EMV_AID", System.Data.DbType.AnsiString, "EMV_AID", DataRowVersion.Current)
            db.AddInParameter(cmd, "@EMV_AppLabel", System.Data.DbType.AnsiString, "EMV_AppLabel", DataRowVersion.Current)
            db.AddInParameter(cmd, "@EMV_ARQC", System.Data.DbType.AnsiString, "EMV_ARQC", DataRowVersion.Current)
            db.AddInParameter(cmd, "@EMV_TC", System.Data.DbType.AnsiString, "EMV_TC", DataRowVersion.Current)
            db.AddInParameter(cmd, "@EMV_TSI", System.Data.DbType.AnsiString, "EMV_TSI", DataRowVersion.Current)
            db.AddInParameter(cmd, "@InfoAdquiriente", System.Data.DbType.AnsiString, "InfoAdquiriente", DataRowVersion.Current)
            db.AddInParameter(cmd, "@AppName", System.Data.DbType.AnsiString, "AppName", DataRowVersion.Current)
            db.AddInParameter(cmd, "@PinpadSN", System.Data.DbType.AnsiString, "PinpadSN", DataRowVersion.Current)
            db.AddInParameter(cmd, "@Prosa_BDU", System.Data.DbType.AnsiString, "Prosa_BDU", DataRowVersion.Current)
            db.AddInParameter(cmd, "@MerchID", System.Data.DbType.AnsiString, "MerchID", DataRowVersion.Current)
            db.AddInParameter(cmd, "@ErrHost", System.Data.DbType.AnsiString, "ErrHost", DataRowVersion.Current)
            ' The generated key comes back as an output parameter rather than as a result row.
            db.AddOutParameter(cmd, "@clv_firstdata", System.Data.DbType.Int64, 32)
            ' Binding the output parameter to clv_firstdata lets the adapter copy the new key into
            ' the inserted row once the procedure returns. Without this binding, the row would
            ' keep whatever key it held on the client, and later updates or deletes from the same
            ' DataSet would send that value.
            cmd.Parameters("@clv_firstdata").SourceColumn = cPrimaryKey
            Return cmd
        End Function

        '---------------------------------------------------------------------------------------------
        ' Summary: Method to set update command
        '---------------------------------------------------------------------------------------------
        Public Shared Function UpdateCommand() As DbCommand
            Dim db As Database = New DatabaseProviderFactory().CreateDefault()
            ' Used by Save for rows in the Modified state. Unlike the insert, the key is an input
            ' read from the row, and the full column set is sent again, so the procedure receives
            ' the whole row and not only the changed fields.
            Dim cmd As DbCommand = db.GetStoredProcCommand("POSSPFirstDataInsertUpdate")
            db.AddInParameter(cmd, "@clv_firstdata", System.Data.DbType.Int64, cPrimaryKey, DataRowVersion.Current)
            db.AddInParameter(cmd, "@id", System.Data.DbType.Int64, "id", DataRowVersion.Current)
            db.AddInParameter(cmd, "@sucursal", System.Data.DbType.Int32, "sucursal", DataRowVersion.Current)
            db.AddInParameter(cmd, "@clv_usuario", System.Data.DbType.Int64, "clv_usuario", DataRowVersion.Current)
            db.AddInParameter(cmd, "@request", System.Data.DbType.AnsiString, "request", DataRowVersion.Current)
            db.AddInParameter(cmd, "@response", System.Data.DbType.AnsiString, "response", DataRowVersion.Current)
            db.AddInParameter(cmd, "@Operacion", System.Data.DbType.AnsiString, "Operacion", DataRowVersion.Current)
            db.AddInParameter(cmd, "@Resultado", System.Data.DbType.AnsiString, "Resultado", DataRowVersion.Current)
            db.AddInParameter(cmd, "@InfoTransaccion", System.Data.DbType.AnsiString, "InfoTransaccion", DataRowVersion.Current)
            db.AddInParameter(cmd, "@ModoIngreso", System.Data.DbType.AnsiString, "ModoIngreso", DataRowVersion.Current)
            db.AddInParameter(cmd, "@Banco", System.Data.DbType.AnsiString, "Banco", DataRowVersion.Current)
            db.AddInParameter(cmd, "@Afiliacion", System.Data.DbType.AnsiString, "Afiliacion", DataRowVersion.Current)
            db.AddInParameter(cmd, "@TerminalID", System.Data.DbType.AnsiString, "TerminalID", DataRowVersion.Current)
            db.AddInParameter(cmd, "@Pan", System.Data.DbType.AnsiString, "Pan", DataRowVersion.Current)
            db.AddInParameter(cmd, "@InfoEmisor", System.Data.DbType.AnsiString, "InfoEmisor", DataRowVersion.Current)
            db.AddInParameter(cmd, "@TarjetaHabiente", System.Data.DbType.AnsiString, "TarjetaHabiente", DataRowVersion.Current)
            db.AddInParameter(cmd, "@NumAutorizacion", System.Data.DbType.AnsiString, "NumAutorizacion", DataRowVersion.Current)
            db.AddInParameter(cmd, "@NumOperacion", System.Data.DbType.AnsiString, "NumOperacion", DataRowVersion.Current)
            db.AddInParameter(cmd, "@NumReferencia", System.Data.DbType.AnsiString, "NumReferencia", DataRowVersion.Current)
            db.AddInParameter(cmd, "@MontoTotal", System.Data.DbType.AnsiString, "MontoTotal", DataRowVersion.Current)
            db.AddInParameter(cmd, "@Promocion", System.Data.DbType.AnsiString, "Promocion", DataRowVersion.Current)
            db.AddInParameter(cmd, "@EMV_AID", System.Data.DbType.AnsiString, "EMV_AID", DataRowVersion.Current)
            db.AddInParameter(cmd, "@EMV_AppLabel", System.Data.DbType.AnsiString, "EMV_AppLabel", DataRowVersion.Current)
            db.AddInParameter(cmd, "@EMV_ARQC", System.Data.DbType.AnsiString, "EMV_ARQC", DataRowVersion.Current)
            db.AddInParameter(cmd, "@EMV_TC", System.Data.DbType.AnsiString, "EMV_TC", DataRowVersion.Current)
            db.AddInParameter(cmd, "@EMV_TSI", System.Data.DbType.AnsiString, "EMV_TSI", DataRowVersion.Current)
            db.AddInParameter(cmd, "@InfoAdquiriente", System.Data.DbType.AnsiString, "InfoAdquiriente", DataRowVersion.Current)
            db.AddInParameter(cmd, "@AppName", System.Data.DbType.AnsiString, "AppName", DataRowVersion.Current)
            db.AddInParameter(cmd, "@PinpadSN", System.Data.DbType.AnsiString, "PinpadSN", DataRowVersion.Current)
            db.AddInParameter(cmd, "@Prosa_BDU", System.Data.DbType.AnsiString, "Prosa_BDU", DataRowVersion.Current)
            db.AddInParameter(cmd, "@MerchID", System.Data.DbType.AnsiString, "MerchID", DataRowVersion.Current)
            db.AddInParameter(cmd, "@ErrHost", System.Data.DbType.AnsiString, "ErrHost", DataRowVersion.Current)
            Return cmd
        End Function

        '---------------------------------------------------------------------------------------------
        ' Summary: Method to set delete command
        '---------------------------------------------------------------------------------------------
        Public Shared Function DeleteCommand() As DbCommand
            Dim db As Database = New DatabaseProviderFactory().CreateDefault()
            Dim cmd As DbCommand = db.GetStoredProcCommand("POSSPFirstDataDelete")
            ' Used by Save for rows marked deleted. Only the key is sent, taken from the row's
            ' clv_firstdata column.
            db.AddInParameter(cmd, "@clv_firstdata", DbType.Int64, cPrimaryKey, DataRowVersion.Current)
            Return cmd
        End Function
        Public Shared Function GetReporte(ByVal PrimaryKey As Long) As DataSet
            Dim ds As New DataSet()
            Dim db As Database = New DatabaseProviderFactory().CreateDefault()
            Dim cmd As DbCommand = db.GetStoredProcCommand("POSSPFirstDataGetReporte")
            ' The key is passed as a parameter rather than built into the command text, so no
            ' quoting is involved.
            db.AddInParameter(cmd, "@clv_firstdata", System.Data.DbType.String, PrimaryKey)
            ' Loads under the same table name as GetRecord but adds no primary key, so rows
            ' returned by POSSPFirstDataGetReporte may repeat a key without raising an error.
            db.LoadDataSet(cmd, ds, TableName)
            Return ds
        End Function
    End Class
End Namespace
