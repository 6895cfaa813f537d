Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports System.Data.Common
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling

Namespace Catalogs
    ''' <summary>
    ''' Lookup catalog of customer categories; the Categoria column is value, display text and key.
    ''' </summary>
    Public Class CategoriasCliente
        ''' <summary>
        ''' As in the other catalogs, the Categoria column is value, display text and key, so a
        ''' selected value is the category text itself.
        ''' </summary>
        Const cValueMember As String = "Categoria"
        Const cDisplayMember As String = "Categoria"
        Const cPrimaryKey As String = "Categoria"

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

        ''' <summary>
        ''' Loads the catalog into the caller's DataSet under tableName, keyed on Categoria when asked.
        ''' </summary>
        Public Shared Sub GetTableDataSet(ByRef ds As DataSet, Optional ByVal criteria As String = "", Optional ByVal tableName As String = "CategoriasCliente", Optional ByVal blnPrimaryKey As Boolean = True)
            Try
                Dim db As Database = DatabaseFactory.CreateDatabase()
                ' No parameters are sent, so the table holds everything the procedure returns.
                Dim cmd As DbCommand = db.GetStoredProcCommand("POSSPCategoriasClienteGet")
                db.LoadDataSet(cmd, ds, tableName)
                If blnPrimaryKey Then
                    ' The constraint is named pkCategoriaCliente and is checked before adding, so
                    ' repeated loads into one DataSet do not throw a duplicate-name error.
                    If Not ds.Tables(tableName).Constraints.Contains("pkCategoriaCliente") Then
                        ' Adding the primary key fails if the loaded Categoria column already
                        ' holds duplicate or null values; that error goes to the Catch.
                        ds.Tables(tableName).Constraints.Add("pkCategoriaCliente", ds.Tables(tableName).Columns(cPrimaryKey), True)
                    End If
                End If
            Catch ex As Exception
                ' When the policy returns False the error is absorbed, and the caller cannot tell
                ' a failed load from a good one.
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                    Throw
                End If
            End Try
        End Sub
    End Class
End Namespace
