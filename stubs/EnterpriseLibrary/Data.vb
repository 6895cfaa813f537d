' Stand-in for Enterprise Library's Data block: the members that 002 calls, doing the work through
' MySqlConnector against MariaDB. The default database comes from the program's .config in the shape
' that 004 frmOptions.Handlers.vb reads and writes: <dataConfiguration defaultDatabase="X"/> and
' <connectionStrings><add name="X" connectionString="..."/></connectionStrings>.
Imports System.Collections.Concurrent
Imports System.Xml
Imports MySqlConnector

Namespace Microsoft.Practices.EnterpriseLibrary.Data

    Public Enum UpdateBehavior
        Standard
        [Continue]
        Transactional
    End Enum

    Public NotInheritable Class DatabaseFactory
        Private Sub New()
        End Sub

        Public Shared Function CreateDatabase() As Database
            Return New DatabaseProviderFactory().CreateDefault()
        End Function
    End Class

    Public Class DatabaseProviderFactory

        ''' <summary>Reads the default connection string from the application's .config file on every call,
        ''' so that a change written by the options screen takes effect at once.</summary>
        Public Function CreateDefault() As Database
            Dim file As String = AppDomain.CurrentDomain.SetupInformation.ConfigurationFile
            Dim doc As New XmlDocument()
            doc.Load(file)
            Dim settings As XmlNode = doc.SelectSingleNode("//dataConfiguration/@defaultDatabase")
            If settings Is Nothing Then Throw New InvalidOperationException("The configuration names no default database: " & file)
            Dim entry As XmlNode = doc.SelectSingleNode("//connectionStrings/add[@name='" & settings.Value & "']/@connectionString")
            If entry Is Nothing Then Throw New InvalidOperationException("The connection string '" & settings.Value & "' is not in " & file)
            Return New Database(entry.Value)
        End Function
    End Class

    Public Class Database
        Private ReadOnly _connectionString As String
        Private Shared ReadOnly ProcedureParameters As New ConcurrentDictionary(Of String, String())(StringComparer.OrdinalIgnoreCase)

        Public Sub New(connectionString As String)
            _connectionString = connectionString
        End Sub

        Public Function CreateConnection() As DbConnection
            Return New MySqlConnection(_connectionString)
        End Function

        Public Function GetStoredProcCommand(storedProcedureName As String) As DbCommand
            Return New MySqlCommand(storedProcedureName) With {.CommandType = CommandType.StoredProcedure}
        End Function

        Public Sub AddInParameter(command As DbCommand, name As String, dbType As DbType, value As Object)
            AddParameter(command, name, dbType, ParameterDirection.Input).Value = If(value, DBNull.Value)
        End Sub

        Public Sub AddInParameter(command As DbCommand, name As String, dbType As DbType, sourceColumn As String, sourceVersion As DataRowVersion)
            Dim p As DbParameter = AddParameter(command, name, dbType, ParameterDirection.Input)
            p.SourceColumn = sourceColumn
            p.SourceVersion = sourceVersion
        End Sub

        Public Sub AddOutParameter(command As DbCommand, name As String, dbType As DbType, size As Integer)
            Dim p As DbParameter = AddParameter(command, name, dbType, ParameterDirection.Output)
            p.Size = size
            p.Value = DBNull.Value
        End Sub

        Private Shared Function AddParameter(command As DbCommand, name As String, dbType As DbType, direction As ParameterDirection) As DbParameter
            Dim p As DbParameter = command.CreateParameter()
            p.ParameterName = name
            ' MySqlConnector has no Currency type; it is a decimal amount.
            p.DbType = If(dbType = DbType.Currency, DbType.Decimal, dbType)
            p.Direction = direction
            command.Parameters.Add(p)
            Return p
        End Function

        Public Function GetParameterValue(command As DbCommand, name As String) As Object
            Return command.Parameters(name).Value
        End Function

        ''' <summary>Runs the command on the connection given. A call may leave out parameters that have a
        ''' default on the server; MariaDB has no defaults, so they go as NULL and the procedure applies its
        ''' default.</summary>
        Private Shared Function Attach(command As DbCommand, cn As DbConnection, tx As DbTransaction) As MySqlCommand
            If command Is Nothing Then Return Nothing
            command.Connection = cn
            command.Transaction = tx
            ' The IN parameter names are read from information_schema once per procedure name,
            ' matched without regard to case, and kept for the life of the process, so a parameter
            ' added on the server afterwards is not filled in until the program restarts. A
            ' parameter counts as given only when its name carries the @ prefix. Enterprise
            ' Library makes no such lookup.
            Dim names As String() = ProcedureParameters.GetOrAdd(command.CommandText,
                Function(procedure)
                    Using query As New MySqlCommand("SELECT PARAMETER_NAME FROM information_schema.PARAMETERS WHERE SPECIFIC_SCHEMA = DATABASE() AND SPECIFIC_NAME = @name AND PARAMETER_MODE = 'IN'", DirectCast(cn, MySqlConnection), DirectCast(tx, MySqlTransaction))
                        query.Parameters.AddWithValue("@name", procedure)
                        Dim found As New List(Of String)
                        Using reader As DbDataReader = query.ExecuteReader()
                            While reader.Read()
                                found.Add(reader.GetString(0))
                            End While
                        End Using
                        Return found.ToArray()
                    End Using
                End Function)
            For Each name As String In names
                If Not command.Parameters.Contains("@" & name) Then
                    AddParameter(command, "@" & name, DbType.Object, ParameterDirection.Input).Value = DBNull.Value
                End If
            Next
            Return DirectCast(command, MySqlCommand)
        End Function

        Private Function Open() As DbConnection
            Dim cn As DbConnection = CreateConnection()
            cn.Open()
            Return cn
        End Function

        ''' <summary>Fills the named table; rows whose primary key is already there are refreshed, as a DataAdapter fill does.</summary>
        Public Sub LoadDataSet(command As DbCommand, dataSet As DataSet, tableName As String)
            Using cn As DbConnection = Open()
                Using da As New MySqlDataAdapter(Attach(command, cn, Nothing))
                    da.TableMappings.Add("Table", tableName)
                    da.Fill(dataSet)
                End Using
            End Using
        End Sub

        Public Function UpdateDataSet(dataSet As DataSet, tableName As String, insertCommand As DbCommand, updateCommand As DbCommand, deleteCommand As DbCommand, updateBehavior As UpdateBehavior) As Integer
            Using cn As DbConnection = Open()
                ' Only Transactional opens a transaction. Continue is run like Standard here, so
                ' the update stops with the error of the first failing row, whereas Enterprise
                ' Library's Continue goes on past rows that fail.
                Dim tx As DbTransaction = If(updateBehavior = UpdateBehavior.Transactional, cn.BeginTransaction(), Nothing)
                Try
                    Dim rows As Integer = Update(dataSet, tableName, insertCommand, updateCommand, deleteCommand, cn, tx)
                    If tx IsNot Nothing Then tx.Commit()
                    Return rows
                Catch
                    If tx IsNot Nothing Then tx.Rollback()
                    Throw
                End Try
            End Using
        End Function

        Public Function UpdateDataSet(dataSet As DataSet, tableName As String, insertCommand As DbCommand, updateCommand As DbCommand, deleteCommand As DbCommand, transaction As DbTransaction) As Integer
            Return Update(dataSet, tableName, insertCommand, updateCommand, deleteCommand, transaction.Connection, transaction)
        End Function

        Private Shared Function Update(dataSet As DataSet, tableName As String, insertCommand As DbCommand, updateCommand As DbCommand, deleteCommand As DbCommand, cn As DbConnection, tx As DbTransaction) As Integer
            Using da As New MySqlDataAdapter()
                da.InsertCommand = Attach(insertCommand, cn, tx)
                da.UpdateCommand = Attach(updateCommand, cn, tx)
                da.DeleteCommand = Attach(deleteCommand, cn, tx)
                Return da.Update(dataSet.Tables(tableName))
            End Using
        End Function

        Public Function ExecuteScalar(command As DbCommand) As Object
            Using cn As DbConnection = Open()
                Return Attach(command, cn, Nothing).ExecuteScalar()
            End Using
        End Function

        Public Function ExecuteScalar(command As DbCommand, transaction As DbTransaction) As Object
            Return Attach(command, transaction.Connection, transaction).ExecuteScalar()
        End Function

        Public Function ExecuteNonQuery(command As DbCommand) As Integer
            Using cn As DbConnection = Open()
                Return Attach(command, cn, Nothing).ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>The reader closes its connection when it is closed.</summary>
        Public Function ExecuteReader(command As DbCommand) As IDataReader
            Return Attach(command, Open(), Nothing).ExecuteReader(CommandBehavior.CloseConnection)
        End Function
    End Class
End Namespace
