Imports System.Data.Common
Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling


Namespace Inventory

    ''' <summary>
    ''' Data access for items: lookups with prices and stock filters, plus stock, kardex and
    ''' trade-in reads, each through a stored procedure on the default database.
    ''' </summary>
    Public Class Articulos

#Region "Definitions"
        ''' <summary>
        ''' Reads item data through stored procedures on the configuration's default database, one
        ''' procedure per kind of read. Each read comes as a pair: a function that creates a new
        ''' DataSet, fills it through its Sub overload and returns it through
        ''' Utilities.Utility.UnspecifyDataSet, and a Sub that fills a DataSet the caller supplies,
        ''' so several reads can share one DataSet. The two lookups take a table name, run under the
        ''' "Exception Policy" handler and can key their table on Articulo. The stock, kardex and
        ''' trade-in reads use fixed table names and let errors through. The constants back the
        ''' shared read-only properties.
        ''' </summary>
        Private Const cValueMember As String = "Articulo"
        ''' <summary>
        ''' Only DisplayMember reads this; no query here uses it.
        ''' </summary>
        Private Const cDisplayMember As String = "Descripcion"
        ''' <summary>
        ''' Default for the tableName parameter of both lookups; the fixed-table reads never use it.
        ''' </summary>
        Private Const cTableName As String = "Articulos"
        Private Const cReportName As String = "crArticulos.rpt"
        Private Const cPrimaryKey As String = "Articulo"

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

        ''' <summary>
        ''' After a lookup with blnPrimaryKey set, this column is the table's primary key, so a
        ''' caller can look rows up by it with Rows.Find.
        ''' </summary>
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
        ''' All six values go to POSSPArticulosSelect as given. Nothing here checks them.
        ''' </summary>
        Public Shared Function GetRecord(ByVal PrimaryKey As String, _
                                         ByVal Categoria As String, _
                                         ByVal ListaPrecios As Int32, _
                                         ByVal Sucursal As Int32, _
                                         ByVal Almacen As String, _
                                         ByVal Total As Double, _
                                         Optional ByVal tableName As String = cTableName, Optional ByVal blnPrimaryKey As Boolean = True) As DataSet

            ' A failure the Sub overload handles without rethrowing never reaches this catch, so
            ' the caller still gets a DataSet that may be empty or partly filled.
            Try
                Dim ds As New DataSet()
                GetRecord(ds, PrimaryKey, Categoria, ListaPrecios, Sucursal, Almacen, Total, tableName, blnPrimaryKey)
				Return Utilities.Utility.UnspecifyDataSet(ds)

            Catch ex As Exception
                ' HandleException returns True when the policy asks for a rethrow. An exception
                ' the Sub already rethrew passes through the policy a second time here.
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                    Throw
                Else
                    ' Nothing is returned only when this second pass, or a failure in
                    ' UnspecifyDataSet, says not to rethrow.
                    Return Nothing
                End If
            End Try

        End Function

        Public Shared Sub GetRecord(ByRef ds As DataSet, _
                                        ByVal PrimaryKey As String, _
                                            ByVal Categoria As String, _
                                            ByVal ListaPrecios As Int32, _
                                            ByVal Sucursal As Int32, _
                                            ByVal Almacen As String, _
                                            ByVal Total As Double, _
                                         Optional ByVal tableName As String = cTableName, Optional ByVal blnPrimaryKey As Boolean = True)


            Try


                ' With no name given, the factory uses the default database from configuration.
                Dim db As Database = DatabaseFactory.CreateDatabase()

                Dim Command As DbCommand = db.GetStoredProcCommand("POSSPArticulosSelect")

                ' The parameter name is built from the key constant, giving "@Articulo".
                db.AddInParameter(Command, "@" & cPrimaryKey, DbType.String, PrimaryKey)
                db.AddInParameter(Command, "@Categoria", DbType.String, Categoria)
                db.AddInParameter(Command, "@ListaPrecios", DbType.Int32, ListaPrecios)
                db.AddInParameter(Command, "@Sucursal", DbType.Int32, Sucursal)
                db.AddInParameter(Command, "@Almacen", DbType.String, Almacen)
                db.AddInParameter(Command, "@Total", DbType.Double, Total)

				' If ds already holds a table by this name, the rows go into it. Once that table
				' has its key from an earlier call, a row with the same Articulo updates the
				' existing row instead of adding a second one.
				db.LoadDataSet(Command, ds, tableName)
				' With blnPrimaryKey False the table keeps no key, and a repeated load appends
				' duplicate rows.
				If (blnPrimaryKey) Then
                ' Added once per DataSet. It needs each Articulo to appear only once in the
                ' result. A repeated item makes the Add throw, which reaches the catch below.
                If Not ds.Tables(tableName).Constraints.Contains("pkArticulo") Then
                        ' Passing True makes this unique constraint the table's primary key, not
                        ' just a uniqueness rule.
                        ds.Tables(tableName).Constraints.Add("pkArticulo", ds.Tables(tableName).Columns(cPrimaryKey), True)
                    End If
                End If


            Catch ex As Exception
                ' When the policy does not ask for a rethrow, the Sub returns normally and the
                ' caller cannot tell the load failed.
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw

            End Try

        End Sub

        Public Shared Function GetTableDataSet(ByVal Criteria As String, _
                                               ByVal Almacen As String, _
                                               ByVal ListaPrecios As Int32, _
                                               Optional ByVal tableName As String = cTableName, _
                                               Optional ByVal blnPrimaryKey As Boolean = True) As DataSet

            ' Same wrapper as the GetRecord function: a handled failure can still yield an empty
            ' DataSet, and a rethrown one meets the policy twice.
            Try
                Dim ds As New DataSet()
                GetTableDataSet(ds, Criteria, Almacen, ListaPrecios, tableName, blnPrimaryKey)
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
        ''' Criteria is passed as given, without the doDBNullIfZeroString step Jornadas uses, so an
        ''' empty string reaches the procedure as an empty string.
        ''' </summary>
        Public Shared Sub GetTableDataSet(ByRef ds As DataSet, _
                                            ByVal Criteria As String, _
                                            ByVal Almacen As String, _
                                            ByVal ListaPrecios As Int32, _
                                            Optional ByVal tableName As String = cTableName, _
                                            Optional ByVal blnPrimaryKey As Boolean = True)


            Try


                Dim db As Database = DatabaseFactory.CreateDatabase()
                ' Unlike POSSPArticulosSelect, this procedure takes a Criteria string and no item,
                ' category, branch or total.
                Dim Command As DbCommand = db.GetStoredProcCommand("POSSPArticulosSelectDynamic")

                db.AddInParameter(Command, "@Criteria", DbType.String, Criteria)
                db.AddInParameter(Command, "@Almacen", DbType.String, Almacen)
                db.AddInParameter(Command, "@ListaPrecios", DbType.Int32, ListaPrecios)

                ' Both lookups use the same key name, so loading them into one DataSet under the
                ' same tableName reuses a single key.
                db.LoadDataSet(Command, ds, tableName)
                If (blnPrimaryKey) Then
                    If Not ds.Tables(tableName).Constraints.Contains("pkArticulo") Then
                        ds.Tables(tableName).Constraints.Add("pkArticulo", ds.Tables(tableName).Columns(cPrimaryKey), True)
                    End If
                End If


            Catch ex As Exception
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw

            End Try

        End Sub

        ''' <summary>
        ''' Unlike the lookups above, this has no Try block. Errors bypass the exception policy and
        ''' reach the caller directly.
        ''' </summary>
        Public Shared Function GetExistencias(ByVal Articulo As String, _
                                              ByVal Sucursal As Int32, _
                                              ByVal Cantidad As Int32) As DataSet

            ' Exceptions from the Sub overload propagate unchanged, and no DataSet is returned.
            Dim ds As New DataSet()
            GetExistencias(ds, Articulo, Sucursal, Cantidad)
            Return Utilities.Utility.UnspecifyDataSet(ds)

        End Function

        ''' <summary>
        ''' Always loads into a table named "Existencias", whatever table names the caller uses
        ''' elsewhere. No key is set, so loading twice into the same DataSet appends the rows again.
        ''' </summary>
        Public Shared Sub GetExistencias(ByRef ds As DataSet, _
                                         ByVal Articulo As String, _
                                         ByVal Sucursal As Int32, _
                                         ByVal Cantidad As Int32)


            ' No Try block here, so a missing connection or a failing procedure throws straight to
            ' the caller.
            Dim db As Database = DatabaseFactory.CreateDatabase()

            Dim Command As DbCommand = db.GetStoredProcCommand("POSSPArticulosExistencias")

            ' Articulo is sent as AnsiString here and in the kardex and trade-in reads, but as
            ' String in GetRecord.
            db.AddInParameter(Command, "@Articulo", DbType.AnsiString, Articulo)
            db.AddInParameter(Command, "@Sucursal", DbType.Int32, Sucursal)
            ' Cantidad goes to the procedure as given; a zero or negative value is not checked
            ' here.
            db.AddInParameter(Command, "@Cantidad", DbType.Int32, Cantidad)

            ' Because the table name is fixed, a second call into the same DataSet adds rows to
            ' the existing "Existencias" table.
            db.LoadDataSet(Command, ds, "Existencias")


        End Sub

        Public Shared Function GetKardex(ByVal Articulo As String, _
                                         ByVal Almacen As String) As DataSet

            Dim ds As New DataSet()
            ' The caller's DataSet is never touched; a new one is created for each call.
            GetKardex(ds, Articulo, Almacen)
            Return Utilities.Utility.UnspecifyDataSet(ds)

        End Function

        ''' <summary>
        ''' Same pattern as GetExistencias: no exception policy, a fixed table "Kardex", no key, and
        ''' Almacen sent as AnsiString.
        ''' </summary>
        Public Shared Sub GetKardex(ByRef ds As DataSet, _
                                         ByVal Articulo As String, _
                                         ByVal Almacen As String)

            Dim db As Database = DatabaseFactory.CreateDatabase()

            Dim Command As DbCommand = db.GetStoredProcCommand("POSSPArticulosKardex")

            db.AddInParameter(Command, "@Articulo", DbType.AnsiString, Articulo)
            ' Unlike GetRecord, Almacen is sent here as AnsiString.
            db.AddInParameter(Command, "@Almacen", DbType.AnsiString, Almacen)

            ' Repeated calls into one DataSet add rows for each item to the same "Kardex" table,
            ' mixing items unless the caller clears it first.
            db.LoadDataSet(Command, ds, "Kardex")


        End Sub

        Public Shared Function GetTradeIn(ByVal Articulo As String, _
                                         ByVal Sucursal As Int32) As DataSet

            Dim ds As New DataSet()
            ' As with GetExistencias and GetKardex, errors go straight to the caller without the
            ' exception policy.
            GetTradeIn(ds, Articulo, Sucursal)
            Return Utilities.Utility.UnspecifyDataSet(ds)

        End Function


        ''' <summary>
        ''' Same pattern again, filling a fixed table "TradeIn" with no key.
        ''' </summary>
        Public Shared Sub GetTradeIn(ByRef ds As DataSet, _
                                         ByVal Articulo As String, _
                                         ByVal Sucursal As Int32)

            Dim db As Database = DatabaseFactory.CreateDatabase()

            Dim Command As DbCommand = db.GetStoredProcCommand("POSSPArticulosTradeIn")

            db.AddInParameter(Command, "@Articulo", DbType.AnsiString, Articulo)
            ' Only the item and the branch are sent; this read takes no warehouse or price list.
            db.AddInParameter(Command, "@Sucursal", DbType.Int32, Sucursal)

            ' Filled by DataAdapter rules, so columns come from the procedure's first result set
            ' as returned.
            db.LoadDataSet(Command, ds, "TradeIn")


        End Sub

#End Region

    End Class
End Namespace
