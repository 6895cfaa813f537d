Imports System.Data.Common
Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling
Imports Garnevik.PuntoVenta.Library.Common.Utilities

Namespace Logistics
    ''' <summary>
    ''' Sales agents. All members are shared; each call creates its own Database from the default
    ''' configuration. A new agent gets its key from the insert procedure.
    ''' </summary>
    Public Class Agentes
        ''' <summary>
        ''' The value member and the primary key are the same Agente column, and the DataTable is
        ''' also named Agente.
        ''' </summary>
        Private Const cValueMember As String = "Agente"
        ''' <summary>
        ''' Column shown to the user when agents are bound to a list.
        ''' </summary>
        Private Const cDisplayMember As String = "Nombre"
        Private Const cTableName As String = "Agente"
        Private Const cPrimaryKey As String = "Agente"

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

        Public Shared ReadOnly Property PrimaryKeyName() As String
            Get
                Return cPrimaryKey
            End Get
        End Property

        ''' <summary>
        ''' Loads one agent by key; the key goes as DbType.String while the save commands use
        ''' AnsiString. The constraint "pkAgente" fails if Agente repeats in the result.
        ''' </summary>
        Public Shared Function GetRecord(ByVal PrimaryKey As String, Optional ByVal tableName As String = cTableName, Optional ByVal blnPrimaryKey As Boolean = True) As DataSet
            Try
                Dim ds As New DataSet
                Dim db As Database = DatabaseFactory.CreateDatabase()
                Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPAgentesSelect")

                ' Only the key is sent, so the result is the row or rows the procedure returns for
                ' it.
                db.AddInParameter(dbCommand, "@Agente", DbType.String, PrimaryKey)
                db.LoadDataSet(dbCommand, ds, tableName)
                If blnPrimaryKey Then
                    ds.Tables(tableName).Constraints.Add("pkAgente", ds.Tables(tableName).Columns(cPrimaryKey), True)
                End If
                Return ds
            Catch ex As Exception
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' The agents of the branch that criteria (a filter on the Agentes columns) selects.
        ''' </summary>
        Public Shared Function GetTableDataSet(ByVal Sucursal As Integer, Optional ByVal criteria As String = "", Optional ByVal tableName As String = cTableName, Optional ByVal blnPrimaryKey As Boolean = True) As DataSet
            Try
                Dim ds As New DataSet
                Dim db As Database = DatabaseFactory.CreateDatabase()
                Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPAgentesSelectDynamic")

                ' The branch limits the result before the @WhereCondition text is applied by the
                ' procedure.
                db.AddInParameter(dbCommand, "@Sucursal", DbType.Int32, Sucursal)
                db.AddInParameter(dbCommand, "@WhereCondition", DbType.String, criteria)
                ' The Catch below returns Nothing unless the exception policy asks for a rethrow.
                db.LoadDataSet(dbCommand, ds, tableName)
                If blnPrimaryKey Then
                    ds.Tables(tableName).Constraints.Add("pkAgente", ds.Tables(tableName).Columns(cPrimaryKey), True)
                End If
                Return ds
            Catch ex As Exception
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Inserts, updates and deletes the rows of the table in one transaction.
        ''' </summary>
        Public Shared Function Save(ByRef ds As DataSet, Optional ByVal tableName As String = cTableName) As Integer
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Try
                ' Each row is sent through the command matching its state (insert, update or
                ' delete), all built fresh for this call, inside one transaction that commits only
                ' if every row succeeds.
                Return db.UpdateDataSet(ds, tableName, InsertCommand(), UpdateCommand(), DeleteCommand(), UpdateBehavior.Transactional)
            Catch ex As Exception
                ExceptionPolicy.HandleException(ex, "Exception Policy")
                ' Always rethrown after the policy runs, so Save returns only when every row was
                ' written.
                Throw
            End Try
        End Function

        ''' <summary>
        ''' Shared by the insert and update commands, so a column added to this list reaches both
        ''' procedures; the table must contain each of the thirteen text columns, plus Sucursal.
        ''' </summary>
        Private Shared Sub AddColumnParameters(ByVal db As Database, ByVal dbCommand As DbCommand)
            For Each column As String In New String() {"Nombre", "Estatus", "RFC", "CURP", "eMail", "Direccion", "CodigoPostal", "Colonia", "Poblacion", "Estado", "Pais", "Telefonos", "Extencion"}
                ' Parameter names equal the column names with "@" in front, each bound at its
                ' Current version.
                db.AddInParameter(dbCommand, "@" & column, DbType.AnsiString, column, DataRowVersion.Current)
            Next
            db.AddInParameter(dbCommand, "@Sucursal", DbType.Int32, "Sucursal", DataRowVersion.Current)
        End Sub

        Private Shared Function InsertCommand() As DbCommand
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPAgentesInsert")
            AddColumnParameters(db, dbCommand)
            ' The insert procedure hands back the new agent key through this output parameter,
            ' sized to ten characters.
            db.AddOutParameter(dbCommand, "@Agente", DbType.AnsiString, 10)
            Return dbCommand
        End Function

        Private Shared Function UpdateCommand() As DbCommand
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPAgentesUpdate")
            ' The row's current Agente value selects the agent the procedure updates.
            db.AddInParameter(dbCommand, "@Agente", DbType.AnsiString, cPrimaryKey, DataRowVersion.Current)
            AddColumnParameters(db, dbCommand)
            Return dbCommand
        End Function

        Private Shared Function DeleteCommand() As DbCommand
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPAgentesDelete")
            ' Only the key is sent; the procedure removes the agent that key identifies.
            db.AddInParameter(dbCommand, "@Agente", DbType.AnsiString, cPrimaryKey, DataRowVersion.Current)
            Return dbCommand
        End Function
    End Class
End Namespace
