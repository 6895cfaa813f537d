' Loads and saves the line items of one sale. The select procedure receives the sale ID together
' with a price list and branch number. GetTableDataSet either builds a new DataSet or fills the
' caller's one. Save writes the table's pending changes back, either in its own transaction or in
' one the caller owns. Added and modified rows both go through the single InsertUpdate procedure,
' and deletes send ID together with Renglon, so a line is addressed by that pair.
Imports System.Data.Common
Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports Microsoft.Practices.EnterpriseLibrary.Data.Sql
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling
Imports Garnevik.PuntoVenta.Library.Common.Utilities

Namespace Logistics
Public Class DetalleVenta

    ''' <summary>
    ''' No primary key constraint is ever added to this table, so loading into the same DataSet
    ''' twice appends rows instead of merging them.
    ''' </summary>
    Private Const cTableName As String = "DetalleVenta"
    Private Const cReportName As String = "crDetalleVenta.rpt"
    Private Const cPrimaryKey As String = "ID"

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
    ''' Returns Nothing when the policy swallows a failure. If the Sub rethrows, the policy runs
    ''' again here on the same exception.
    ''' </summary>
    Public Shared Function GetTableDataSet(ByVal ID As Int32, ByVal ListaPrecios As Integer, ByVal Sucursal As Integer, Optional ByVal tableName As String = "DetalleVenta") As DataSet
        Try
            Dim ds As DataSet = New DataSet()
            GetTableDataSet(ds, ID, ListaPrecios, Sucursal, tableName)
            Return CType(Utility.UnspecifyDataSet(ds), DataSet)
        Catch e As Exception
            If ExceptionPolicy.HandleException(e, "Exception Policy") Then
                Throw
            End If
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' All three filters are required. A swallowed failure leaves the caller's DataSet as
    ''' LoadDataSet left it.
    ''' </summary>
    Public Shared Sub GetTableDataSet(ByRef ds As DataSet, ByVal ID As Int32, ByVal ListaPrecios As Integer, ByVal Sucursal As Integer, Optional ByVal tableName As String = "DetalleVenta")
        Try
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPDetalleVentaSelect")
            db.AddInParameter(dbCommand, "@ID", DbType.Int32, ID)
            db.AddInParameter(dbCommand, "@ListaPrecios", DbType.Int32, ListaPrecios)
            db.AddInParameter(dbCommand, "@Sucursal", DbType.Int32, Sucursal)
            db.LoadDataSet(dbCommand, ds, tableName)
        Catch e As Exception
            If ExceptionPolicy.HandleException(e, "Exception Policy") Then
                Throw
            End If
        End Try
    End Sub

    Public Shared Function Save(ByRef ds As DataSet, Optional ByVal tableName As String = "DetalleVenta") As Integer
        Dim db As Database = DatabaseFactory.CreateDatabase()
        Try
            ' The same InsertUpdate procedure serves both new and changed rows, and each
            ' InsertUpdateCommand evaluation builds a separate command object. The whole save runs
            ' in one transaction and always rethrows after the policy.
            Save = db.UpdateDataSet(ds, tableName, InsertUpdateCommand, InsertUpdateCommand, DeleteCommand, UpdateBehavior.Transactional)
        Catch e As Exception
            ExceptionPolicy.HandleException(e, "Exception Policy")
            Throw e
        End Try
    End Function

    ''' <summary>
    ''' Joins the caller's transaction dbt, so the caller decides whether the line items commit
    ''' together with the rest of the sale.
    ''' </summary>
    Public Shared Function Save(ByRef ds As DataSet, ByRef db As Database, ByRef dbt As DbTransaction, Optional ByVal tableName As String = "DetalleVenta") As Integer
        Try
            Return db.UpdateDataSet(ds, tableName, InsertUpdateCommand, InsertUpdateCommand, DeleteCommand, dbt)
        Catch e As Exception
            ExceptionPolicy.HandleException(e, "Exception Policy")
            Throw e
        End Try
    End Function

    Public Shared Function InsertUpdateCommand() As DbCommand
        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPDetalleVentaInsertUpdate")

        db.AddInParameter(dbCommand, "@" & cPrimaryKey, DbType.Int32, cPrimaryKey, DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Renglon", DbType.Double, "Renglon", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@RenglonID", DbType.Int32, "RenglonID", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Cantidad", DbType.Double, "Cantidad", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@CantidadA", DbType.Double, "CantidadA", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Articulo", DbType.AnsiStringFixedLength, "Articulo", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Precio", DbType.Double, "Precio", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Impuesto", DbType.Double, "Impuesto", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@DescuentoLinea", DbType.Decimal, "DescuentoLinea", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@DescuentoRenueva", DbType.Double, "DescuentoRenueva", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@ArticuloRenueva", DbType.String, "ArticuloRenueva", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@trd_Cantidad", DbType.Int32, "trd_Cantidad", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@trd_Marca", DbType.String, "trd_Marca", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@trd_SKU", DbType.String, "trd_SKU", DataRowVersion.Current)

        Return dbCommand
    End Function

    ''' <summary>
    ''' Each deleted row is sent with its ID and Renglon, the same pair the insert/update command
    ''' starts with.
    ''' </summary>
    Public Shared Function DeleteCommand() As DbCommand
        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPDetalleVentaDelete")

        db.AddInParameter(dbCommand, "@" & cPrimaryKey, DbType.Int32, cPrimaryKey, DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Renglon", DbType.Double, "Renglon", DataRowVersion.Current)

        Return dbCommand
    End Function

End Class
End Namespace
