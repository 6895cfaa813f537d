Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports System.Data.Common
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling

Namespace Catalogs
    ''' <summary>
    ''' Lookup catalog of the concepts of one module (criteria holds the module code, such as VTAS
    ''' or ASIS); the Concepto column is value, display text and key.
    ''' </summary>
    Public Class Conceptos
        Const cValueMember As String = "Concepto"
        Const cDisplayMember As String = "Concepto"
        Const cPrimaryKey As String = "Concepto"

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
        ''' Loads the catalog into the caller's DataSet under tableName, keyed on Concepto when asked.
        ''' </summary>
        Public Shared Sub GetTableDataSet(ByRef ds As DataSet, Optional ByVal criteria As String = "", Optional ByVal tableName As String = "Conceptos", Optional ByVal blnPrimaryKey As Boolean = True)
            Try
                Dim db As Database = DatabaseFactory.CreateDatabase()
                Dim cmd As DbCommand = db.GetStoredProcCommand("POSSPConceptosGet")
                db.AddInParameter(cmd, "@Modulo", DbType.String, criteria)
                db.LoadDataSet(cmd, ds, tableName)
                If blnPrimaryKey Then
                    ' One constraint name per table, as the catalog loads twice into one DataSet.
                    If Not ds.Tables(tableName).Constraints.Contains("pk" & tableName) Then
                        ds.Tables(tableName).Constraints.Add("pk" & tableName, ds.Tables(tableName).Columns(cPrimaryKey), True)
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
