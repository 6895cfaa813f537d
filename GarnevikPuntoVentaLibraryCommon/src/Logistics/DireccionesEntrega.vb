' Reads and writes the delivery addresses of one customer through stored procedures on the default
' configured database. Both GetTableDataSet overloads delegate to the private LoadTable, which has
' no handler of its own, so each failure is caught once in the public overload. The Function then
' passes its new DataSet through Utility.UnspecifyDataSet. Save sends new and changed rows through
' the same InsertUpdate command and deleted rows through DeleteCommand, and each address is
' addressed by the Cliente and ID pair. DisplayMember and ValueMember name the Nombre and ID
' columns.
Imports System.Data.Common
Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports Microsoft.Practices.EnterpriseLibrary.Data.Sql
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling
Imports Garnevik.PuntoVenta.Library.Common.Utilities

Namespace Logistics
Public Class DireccionesEntrega

    Private Const cDisplayMember As String = "Nombre"
    Private Const cValueMember As String = "ID"
    Private Const cTableName As String = "DireccionesEntrega"
    Private Const cReportName As String = "crDireccionesEntrega.rpt"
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
    ''' Returns Nothing when the policy swallows a load failure. The policy runs only once here,
    ''' because LoadTable does not catch.
    ''' </summary>
    Public Shared Function GetTableDataSet(ByVal Cliente As String, Optional ByVal tableName As String = "DireccionesEntrega") As DataSet
        Try
            Dim ds As DataSet = New DataSet()
            LoadTable(ds, Cliente, tableName)
            Return CType(Utility.UnspecifyDataSet(ds), DataSet)
        Catch e As Exception
            If ExceptionPolicy.HandleException(e, "Exception Policy") Then
                Throw
            End If
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' ds is passed ByVal, but it is a reference and is filled in place. The Cliente filter goes
    ''' out as a Unicode string, while the write commands send Cliente as fixed-length ANSI.
    ''' </summary>
    Private Shared Sub LoadTable(ByVal ds As DataSet, ByVal Cliente As String, ByVal tableName As String)
        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPDireccionesEntregaSelect")
        db.AddInParameter(dbCommand, "@Cliente", DbType.String, Cliente)
        db.LoadDataSet(dbCommand, ds, tableName)
    End Sub

    ''' <summary>
    ''' Fills the caller's DataSet. No primary key constraint is added, so loading the same customer
    ''' twice appends a second copy of the rows.
    ''' </summary>
    Public Shared Sub GetTableDataSet(ByRef ds As DataSet, ByVal Cliente As String, Optional ByVal tableName As String = "DireccionesEntrega")
        Try
            LoadTable(ds, Cliente, tableName)
        Catch e As Exception
            If ExceptionPolicy.HandleException(e, "Exception Policy") Then
                Throw
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Saves all pending changes in one transaction that rolls back as a whole, and always rethrows
    ''' after the policy runs. A failure to create the database happens outside the Try and so skips
    ''' the policy.
    ''' </summary>
    Public Shared Function Save(ByRef ds As DataSet, Optional ByVal tableName As String = "DireccionesEntrega") As Integer
        Dim db As Database = DatabaseFactory.CreateDatabase()
        Try
            Save = db.UpdateDataSet(ds, tableName, InsertUpdateCommand, InsertUpdateCommand, DeleteCommand, UpdateBehavior.Transactional)
        Catch e As Exception
            ExceptionPolicy.HandleException(e, "Exception Policy")
            Throw e
        End Try
    End Function

    ''' <summary>
    ''' Uses the caller's db and open transaction dbt. Commit and rollback stay with the caller.
    ''' </summary>
    Public Shared Function Save(ByRef ds As DataSet, ByRef db As Database, ByRef dbt As DbTransaction, Optional ByVal tableName As String = "DireccionesEntrega") As Integer
        Try
            Return db.UpdateDataSet(ds, tableName, InsertUpdateCommand, InsertUpdateCommand, DeleteCommand, dbt)
        Catch e As Exception
            ExceptionPolicy.HandleException(e, "Exception Policy")
            Throw e
        End Try
    End Function

    ''' <summary>
    ''' Cliente and ID are both inputs, so a new address row must already hold its ID before Save,
    ''' and nothing reads a generated key back.
    ''' </summary>
    Public Shared Function InsertUpdateCommand() As DbCommand
        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPDireccionesEntregaInsertUpdate")

        db.AddInParameter(dbCommand, "@Cliente", DbType.AnsiStringFixedLength, "Cliente", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@ID", DbType.Int32, "ID", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@" & cDisplayMember, DbType.AnsiString, cDisplayMember, DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Direccion", DbType.AnsiString, "Direccion", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@EntreCalles", DbType.String, "EntreCalles", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Colonia", DbType.AnsiString, "Colonia", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Delegacion", DbType.AnsiString, "Delegacion", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Poblacion", DbType.AnsiString, "Poblacion", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Estado", DbType.AnsiString, "Estado", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@CodigoPostal", DbType.AnsiString, "CodigoPostal", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Telefonos", DbType.AnsiString, "Telefonos", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Fax", DbType.AnsiString, "Fax", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@PedirTono", DbType.Boolean, "PedirTono", DataRowVersion.Current)

        Return dbCommand
    End Function

    ''' <summary>
    ''' Deletes by the Cliente and ID pair, using the same parameter types as InsertUpdateCommand.
    ''' </summary>
    Public Shared Function DeleteCommand() As DbCommand
        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPDireccionesEntregaDelete")

        db.AddInParameter(dbCommand, "@Cliente", DbType.AnsiStringFixedLength, "Cliente", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@ID", DbType.Int32, "ID", DataRowVersion.Current)

        Return dbCommand
    End Function

End Class
End Namespace
