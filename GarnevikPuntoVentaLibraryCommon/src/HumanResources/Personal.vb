' Reads staff rows and records fingerprint enrollment, attendance, photos and attendance history
' through stored procedures on Enterprise Library's default Database. Reads follow a pair pattern:
' a Function creates a DataSet, fills it through the Sub overload, and returns it after
' Utility.UnspecifyDataSet. The Sub can add a primary-key constraint named pkPersonal on the
' Personal column. EnrolaPersonal, RegistraAsistencia, AsignarFoto and RemoverFoto return True on
' success and False on failure, reporting the error through a ByRef message, a message box or not
' at all, depending on the method.
Imports System.Data.Common
Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling
Imports Garnevik.PuntoVenta.Library.Common.Utilities

Namespace HumanResources

Public Class Personal
    ''' <summary>
    ''' Key and value member are both the Personal column, which GetRecord sends as a string;
    ''' NombreCompleto is the display column.
    ''' </summary>
    Private Const cValueMember As String = "Personal"
    Private Const cDisplayMember As String = "NombreCompleto"
    Private Const cTableName As String = "Personal"
    Private Const cReportName As String = "crPersonal.rpt"
    Private Const cPrimaryKey As String = "Personal"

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
    ''' Both GetRecord overloads default blnPrimaryKey to True, so a single-record load gets the
    ''' pkPersonal constraint unless the caller passes False.
    ''' </summary>
    Public Shared Function GetRecord(ByVal PrimaryKey As String, Optional ByVal tableName As String = cTableName, Optional ByVal blnPrimaryKey As Boolean = True) As DataSet
        Try
            Dim ds As New DataSet
            GetRecord(ds, PrimaryKey, tableName, blnPrimaryKey)
            Return CType(Utility.UnspecifyDataSet(ds), DataSet)
        Catch ex As Exception
            If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                Throw
            End If
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Loads one row by its Personal code into tableName; a constraint left by an earlier load into
    ''' the same DataSet is not added again, which avoids a duplicate-name error.
    ''' </summary>
    Public Shared Sub GetRecord(ByRef ds As DataSet, ByVal PrimaryKey As String, Optional ByVal tableName As String = cTableName, Optional ByVal blnPrimaryKey As Boolean = True)
        Try
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPPersonalSelect")

            db.AddInParameter(dbCommand, "@Personal", DbType.String, PrimaryKey)

            db.LoadDataSet(dbCommand, ds, tableName)
            If (blnPrimaryKey) Then
                If (ds.Tables(tableName).Constraints.Contains("pkPersonal") = False) Then
                    ds.Tables(tableName).Constraints.Add("pkPersonal", ds.Tables(tableName).Columns("Personal"), True)
                End If
            End If
        Catch ex As Exception
            If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                Throw
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns Nothing when the exception policy handles an error without a rethrow.
    ''' </summary>
    Public Shared Function GetTableDataSet(ByVal Sucursal As Integer, Optional ByVal criteria As String = "", Optional ByVal tableName As String = "Personal", Optional ByVal blnPrimaryKey As Boolean = True) As DataSet
        Try
            Dim ds As New DataSet
            GetTableDataSet(ds, Sucursal, criteria, tableName, blnPrimaryKey)
            Return CType(Utility.UnspecifyDataSet(ds), DataSet)
        Catch ex As Exception
            If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                Throw
            End If
            Return Nothing
        End Try
    End Function

    Public Shared Sub GetTableDataSet(ByRef ds As DataSet, ByVal sucursal As Integer, Optional ByVal criteria As String = "", Optional ByVal tableName As String = "Personal", Optional ByVal blnPrimaryKey As Boolean = True)
        Try
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPPersonalSelectDynamic")

            db.AddInParameter(dbCommand, "@Sucursal", DbType.Int32, SqlValidators.doDBNullIfNegative(sucursal))
            db.AddInParameter(dbCommand, "@WhereCondition", DbType.String, criteria)

            db.LoadDataSet(dbCommand, ds, tableName)
            If (blnPrimaryKey) Then
                If (ds.Tables(tableName).Constraints.Contains("pkPersonal") = False) Then
                    ds.Tables(tableName).Constraints.Add("pkPersonal", ds.Tables(tableName).Columns("Personal"), True)
                End If
            End If
        Catch ex As Exception
            If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                Throw
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Sends the code and fingerprint template text to the insert/update procedure; any exception
    ''' is swallowed and reported only as False, with no message.
    ''' </summary>
    Public Shared Function EnrolaPersonal(ByVal Personal As String, ByVal Template As String) As Boolean
        Try
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPPersonalInsertUpdate")

            db.AddInParameter(dbCommand, "@Personal", DbType.String, Personal)
            db.AddInParameter(dbCommand, "@FingerPrint", DbType.String, Template)

            db.ExecuteNonQuery(dbCommand)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Shared Function RegistraAsistencia(ByVal Personal As String, ByVal Sucursal As Integer, ByRef Mensaje As String) As Boolean
        Try
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPPersonalRegistraAsistencia")

            db.AddInParameter(dbCommand, "@Personal", DbType.String, Personal)
            db.AddInParameter(dbCommand, "@Sucursal", DbType.Int32, Sucursal)
            db.AddOutParameter(dbCommand, "@Mensaje", DbType.String, 200)
            db.ExecuteNonQuery(dbCommand)

            Mensaje = SqlValidators.doZeroStringIfDBNull(db.GetParameterValue(dbCommand, "@Mensaje"))

            Return True
        Catch ex As Exception
            Mensaje = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Loads the log rows for one branch into a table named by TableName (Personal) and returns the
    ''' DataSet as loaded, without UnspecifyDataSet or a key constraint, unlike the other reads.
    ''' </summary>
    Public Shared Function GetBitacora(ByVal Sucursal As Integer) As DataSet
        Try
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPPersonalBitacoraSelect")

            db.AddInParameter(dbCommand, "@Sucursal", DbType.Int32, Sucursal)

            Dim ds As New DataSet

            db.LoadDataSet(dbCommand, ds, TableName)

            Return ds

        Catch ex As Exception
            If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                Throw
            End If
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' On failure the exception message is shown in a modal MsgBox and the method returns False;
    ''' nothing is rethrown.
    ''' </summary>
    Public Shared Function AsignarFoto(ByVal personal As String, ByVal foto As Byte()) As Boolean
        Try
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPPersonalRegistraFoto")
            db.AddInParameter(dbCommand, "@Personal", DbType.String, personal)
            db.AddInParameter(dbCommand, "@Foto", DbType.Binary, foto)
            db.ExecuteNonQuery(dbCommand)
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function

    Public Shared Function RemoverFoto(ByVal person As String) As Boolean
        Try
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPPersonalRegistraFoto")
            db.AddInParameter(dbCommand, "@Personal", DbType.String, person)
            db.AddInParameter(dbCommand, "@Foto", DbType.Binary, DBNull.Value)
            db.ExecuteNonQuery(dbCommand)
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Here the staff key is an Integer and is sent as Int32, while the other methods send Personal
    ''' as a string.
    ''' </summary>
    Public Shared Function GetAsistenciasXFecha(ByVal fecha As Date, ByVal person As Integer) As DataSet
        Try

            Dim ds As New DataSet
            GetAsistenciasXFecha(ds, fecha, person)
            Return CType(Utility.UnspecifyDataSet(ds), DataSet)
        Catch ex As Exception
            If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                Throw
            End If
            Return Nothing
        End Try
    End Function

    Public Shared Sub GetAsistenciasXFecha(ByRef ds As DataSet, ByVal fecha As Date, ByVal person As Integer)
        Try
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPPersonalGetAsistenciaXFecha")

            db.AddInParameter(dbCommand, "@Fecha", DbType.Date, fecha)
            db.AddInParameter(dbCommand, "@Personal", DbType.Int32, person)

            db.LoadDataSet(dbCommand, ds, TableName)
            ' With person 0 no constraint is added, so the loaded rows may repeat a Personal value
            ' without error; for a specific person the constraint makes Personal unique.
            If person <> 0 Then
                If (ds.Tables(TableName).Constraints.Contains("pkPersonal") = False) Then
                    ds.Tables(TableName).Constraints.Add("pkPersonal", ds.Tables(TableName).Columns("Personal"), True)
                End If
            End If
        Catch ex As Exception
            If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                Throw
            End If
        End Try
    End Sub
End Class
End Namespace
