' Reads and writes the Jornada table through stored procedures on the default Enterprise Library
' database. Each read function builds a new DataSet, passes it to the Sub of the same name that
' runs the procedure, and returns the result of Utilities.Utility.UnspecifyDataSet. Save sends
' edited rows back with the command from UpdateCommand, either in its own transaction or in one
' the caller supplies. Errors go to the "Exception Policy" policy, which decides whether a read
' rethrows or yields Nothing.
Imports System.Data.Common
Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling

Namespace HumanResources

    Public Class Jornadas


#Region "Definitions"

        Private Const cValueMember As String = "Jornada"
        Private Const cDisplayMember As String = "Jornada"
        Private Const cTableName As String = "Jornada"
        Private Const cReportName As String = "crJornada.rpt"
        Private Const cPrimaryKey As String = "Jornada"

#End Region

#Region "Properties"

        ''' <summary>
        ''' Returns a literal, not cDisplayMember, so the two must be changed together; ValueMember
        ''' and TableName work the same way.
        ''' </summary>
        Public Shared ReadOnly Property DisplayMember() As String
            Get
                Return "Jornada"
            End Get
        End Property

        Public Shared ReadOnly Property ValueMember() As String
            Get
                Return "Jornada"
            End Get
        End Property

        Public Shared ReadOnly Property TableName() As String
            Get
                Return "Jornada"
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

        ''' <summary>
        ''' If the Sub swallows an error because the policy does not ask for a rethrow, this still
        ''' returns whatever rows were loaded. Only an error raised here gives Nothing.
        ''' </summary>
        Public Shared Function GetRecord(ByVal PrimaryKey As String, Optional ByVal tableName As String = "Jornada", Optional ByVal blnPrimaryKey As Boolean = True) As DataSet

            Try
                Dim ds As New DataSet()
                GetRecord(ds, PrimaryKey, tableName, blnPrimaryKey)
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
        ''' Adds the rows that POSSPJornadasSelect returns for PrimaryKey to the table named
        ''' tableName in the caller's DataSet. When the policy does not rethrow, ds is left as the
        ''' failed load left it.
        ''' </summary>
        Public Shared Sub GetRecord(ByRef ds As DataSet, ByVal PrimaryKey As String, Optional ByVal tableName As String = "Jornada", Optional ByVal blnPrimaryKey As Boolean = True)

            Try


                Dim db As Database = DatabaseFactory.CreateDatabase()
                Dim Command As DbCommand = db.GetStoredProcCommand("POSSPJornadasSelect")

                db.AddInParameter(Command, "@" & cPrimaryKey, DbType.String, PrimaryKey)
                db.LoadDataSet(Command, ds, tableName)
                If (blnPrimaryKey) Then
                    ' Passing True makes Jornada the table's primary key. The Contains check lets
                    ' the same DataSet be loaded again without adding pkJornada a second time.
                    If Not ds.Tables(tableName).Constraints.Contains("pkJornada") Then
                        ds.Tables(tableName).Constraints.Add("pkJornada", ds.Tables(tableName).Columns(cPrimaryKey), True)
                    End If
                End If


            Catch ex As Exception
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw

            End Try

        End Sub

        Public Shared Function GetTableDataSet(Optional ByVal criteria As String = "", Optional ByVal tableName As String = "Jornada", Optional ByVal blnPrimaryKey As Boolean = True) As DataSet

            Try
                Dim ds As New DataSet()
                GetTableDataSet(ds, criteria, tableName, blnPrimaryKey)
                Return Utilities.Utility.UnspecifyDataSet(ds)

            Catch ex As Exception
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                    Throw
                Else
                    Return Nothing
                End If
            End Try

        End Function

        Public Shared Sub GetTableDataSet(ByRef ds As DataSet, Optional ByVal criteria As String = "", Optional ByVal tableName As String = "Jornada", Optional ByVal blnPrimaryKey As Boolean = True)

            Try


                Dim db As Database = DatabaseFactory.CreateDatabase()
                Dim Command As DbCommand = db.GetStoredProcCommand("POSSPJornadasSelectDynamic")

                ' The criteria text is passed through doDBNullIfZeroString and bound as
                ' @WhereCondition. The procedure, not this code, interprets it.
                db.AddInParameter(Command, "@WhereCondition", DbType.String, Utilities.SqlValidators.doDBNullIfZeroString(criteria))
                db.LoadDataSet(Command, ds, tableName)
                If (blnPrimaryKey) Then
                    If Not ds.Tables(tableName).Constraints.Contains("pkJornada") Then
                        ds.Tables(tableName).Constraints.Add("pkJornada", ds.Tables(tableName).Columns(cPrimaryKey), True)
                    End If
                End If


            Catch ex As Exception
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw

            End Try

        End Sub

        ''' <summary>
        ''' Only Modified rows can be saved. The insert and delete commands are Nothing, so ADO.NET
        ''' raises an error if tableName holds Added or Deleted rows. Transactional runs all rows in
        ''' one transaction, and the call returns the number of rows affected.
        ''' </summary>
        Public Shared Function Save(ByRef ds As DataSet, Optional ByVal tableName As String = "Jornada") As Integer


            ' Created outside the Try, so if the database cannot be built, that error reaches the
            ' caller without passing through the policy.
            Dim db As Database = DatabaseFactory.CreateDatabase()

            Try

                Dim ret As Integer = 0
                ret = db.UpdateDataSet(ds, tableName, Nothing, UpdateCommand, Nothing, UpdateBehavior.Transactional)
                Return ret

            Catch ex As Exception

                ExceptionPolicy.HandleException(ex, "Exception Policy")
                Throw ex

            Finally

            End Try

        End Function

        ''' <summary>
        ''' Joins the caller's transaction on db and neither commits nor rolls back, so the caller
        ''' decides the outcome. The same row-state rule as the other Save applies.
        ''' </summary>
        Public Shared Function Save(ByRef ds As DataSet, ByRef db As Database, ByRef dbt As DbTransaction, Optional ByVal tableName As String = "Jornada") As Integer

            Try

                Return db.UpdateDataSet(ds, tableName, Nothing, UpdateCommand, Nothing, dbt)

            Catch ex As Exception

                ExceptionPolicy.HandleException(ex, "Exception Policy")
                Throw ex

            Finally

            End Try

        End Function

        Public Shared Function UpdateCommand() As DbCommand

            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim cmd As DbCommand = db.GetStoredProcCommand("POSSPJornadasUpdate")


            ' The key comes from the Original row version, so a row whose Jornada was edited is
            ' still found by the value it was loaded with.
            db.AddInParameter(cmd, "@" & cPrimaryKey, DbType.AnsiStringFixedLength, cPrimaryKey, DataRowVersion.Original)

            db.AddInParameter(cmd, "@Domingo", DbType.Boolean, "Domingo", DataRowVersion.Current)
            db.AddInParameter(cmd, "@Lunes", DbType.Boolean, "Lunes", DataRowVersion.Current)
            db.AddInParameter(cmd, "@Martes", DbType.Boolean, "Martes", DataRowVersion.Current)
            db.AddInParameter(cmd, "@Miercoles", DbType.Boolean, "Miercoles", DataRowVersion.Current)
            db.AddInParameter(cmd, "@Jueves", DbType.Boolean, "Jueves", DataRowVersion.Current)
            db.AddInParameter(cmd, "@Viernes", DbType.Boolean, "Viernes", DataRowVersion.Current)
            db.AddInParameter(cmd, "@Sabado", DbType.Boolean, "Sabado", DataRowVersion.Current)
            db.AddInParameter(cmd, "@HorasComida", DbType.Int32, "HorasComida", DataRowVersion.Current)

            Return cmd

        End Function


#End Region

    End Class
End Namespace
