Imports System.Data.Common
Imports Microsoft.Practices.EnterpriseLibrary.Data

Namespace Logistics
    ''' <summary>
    ''' Transactions of the Bancomer card terminal, keyed by clv_bancomer. A record is always opened on
    ''' the server by CreateRecord, so saving only updates it.
    ''' </summary>
    Public Class Bancomer
        Private Const cTableName As String = "Bancomer"
        Private Const cPrimaryKey As String = "clv_bancomer"

        ''' <summary>
        ''' Key -1 opens a new record; an existing key gives that record back. The record is read back
        ''' as the database stored it, with the server's date in "hoy".
        ''' </summary>
        Public Shared Function CreateRecord(ByVal clv_bancomer As Long, ByVal sucursal As Integer, ByVal clv_usuario As Integer, ByVal clv_tipotransaccion As Integer) As DataSet
            ' Each method creates its own Database from the default configuration. Here the four
            ' values go to the procedure and only its scalar result is used.
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim cmd As DbCommand = db.GetStoredProcCommand("POSSPBancomerCreateRecord")
            db.AddInParameter(cmd, "@clv_bancomer", DbType.Int64, clv_bancomer)
            db.AddInParameter(cmd, "@sucursal", DbType.Int32, sucursal)
            db.AddInParameter(cmd, "@clv_usuario", DbType.Int64, clv_usuario)
            db.AddInParameter(cmd, "@clv_tipotransaccion", DbType.Int32, clv_tipotransaccion)
            ' ExecuteScalar returns the first column of the first row, and after
            ' doNegativeIfDBNull and CLng it becomes the key GetRecord reads. The caller therefore
            ' gets the same DataSet shape, with its unique key, as any other read.
            Return GetRecord(CLng(Utilities.SqlValidators.doNegativeIfDBNull(db.ExecuteScalar(cmd))))
        End Function

        Public Shared Function GetRecord(ByVal PrimaryKey As Long, Optional ByVal tableName As String = cTableName) As DataSet
            Dim ds As New DataSet()
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim cmd As DbCommand = db.GetStoredProcCommand("POSSPBancomerSelect")
            db.AddInParameter(cmd, "@clv_bancomer", DbType.Int64, PrimaryKey)
            ' The table is filled under tableName, and Save must be called with that same name to
            ' find the rows.
            db.LoadDataSet(cmd, ds, tableName)
            ' Passing True makes this unique constraint the table's primary key, so Rows.Find
            ' works on clv_bancomer. Adding it throws if the procedure returned repeated keys.
            ds.Tables(tableName).Constraints.Add("pkclv_bancomer", ds.Tables(tableName).Columns(cPrimaryKey), True)
            Return ds
        End Function

        Public Shared Function Save(ByRef ds As DataSet, Optional ByVal tableName As String = cTableName) As Integer
            Dim db As Database = DatabaseFactory.CreateDatabase()
            ' Only an update command is given, so modified rows are sent while an added or deleted
            ' row finds no command and the adapter throws. Transactional runs all rows in one
            ' transaction, so one failure rolls back the rest. The result is the number of rows
            ' updated.
            Return db.UpdateDataSet(ds, tableName, Nothing, UpdateCommand(), Nothing, UpdateBehavior.Transactional)
        End Function

        ''' <summary>
        ''' Each parameter is bound to a source column with DataRowVersion.Current, so the adapter
        ''' fills it from each modified row in turn. The parameter names must match those of
        ''' POSSPBancomerUpdate.
        ''' </summary>
        Private Shared Function UpdateCommand() As DbCommand
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim cmd As DbCommand = db.GetStoredProcCommand("POSSPBancomerUpdate")
            db.AddInParameter(cmd, "@clv_bancomer", DbType.Int64, cPrimaryKey, DataRowVersion.Current)
            db.AddInParameter(cmd, "@id", DbType.Int32, "id", DataRowVersion.Current)
            db.AddInParameter(cmd, "@clv_tipotransaccion", DbType.Int32, "clv_tipotransaccion", DataRowVersion.Current)
            db.AddInParameter(cmd, "@importe", DbType.Currency, "importe", DataRowVersion.Current)
            db.AddInParameter(cmd, "@tipo_promocion", DbType.Int32, "tipo_promocion", DataRowVersion.Current)
            ' Each text column is sent as a non-Unicode string under a parameter named after it. A
            ' new text column needs an entry here and in the procedure.
            For Each column As String In New String() {"codigo", "leyenda", "request", "response", "terminal", "Autorizacion", "modoingreso", "Referencia_financiera", "tarjeta", "AID", "criptograma", "firma_autografa", "firma_electronica", "Firma_qps", "emisor", "nombre"}
                db.AddInParameter(cmd, "@" & column, DbType.AnsiString, column, DataRowVersion.Current)
            Next
            Return cmd
        End Function

        ''' <summary>
        ''' The voucher data of one transaction, with the sale it paid.
        ''' </summary>
        Public Shared Function GetReporte(ByVal PrimaryKey As Long) As DataSet
            ' Unlike GetRecord, no key constraint is added, so the rows stay exactly as the
            ' procedure returns them, in a table named cTableName.
            Dim ds As New DataSet()
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim cmd As DbCommand = db.GetStoredProcCommand("POSSPBancomerGetReporte")
            db.AddInParameter(cmd, "@clv_bancomer", DbType.Int64, PrimaryKey)
            db.LoadDataSet(cmd, ds, cTableName)
            Return ds
        End Function
    End Class
End Namespace
