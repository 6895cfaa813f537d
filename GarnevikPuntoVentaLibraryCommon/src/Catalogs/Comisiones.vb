Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports System.Data.Common
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling

Namespace Catalogs
    ''' <summary>
    ''' Lookup catalog of sales commissions; Comision is the value, display text and key, and
    ''' Porcentaje the mark-up a sale line takes.
    ''' </summary>
    Public Class Comisiones
        Const cValueMember As String = "Comision"
        Const cDisplayMember As String = "Comision"
        Const cPrimaryKey As String = "Comision"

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
        ''' Loads the catalog into the caller's DataSet under tableName, keyed on Comision when asked.
        ''' </summary>
        Public Shared Sub GetTableDataSet(ByRef ds As DataSet, Optional ByVal criteria As String = "", Optional ByVal tableName As String = "Comisiones", Optional ByVal blnPrimaryKey As Boolean = True)
            Try
                Dim db As Database = DatabaseFactory.CreateDatabase()
                Dim cmd As DbCommand = db.GetStoredProcCommand("POSSPComisionesGet")
                db.LoadDataSet(cmd, ds, tableName)
                If blnPrimaryKey Then
                    If Not ds.Tables(tableName).Constraints.Contains("pkComision") Then
                        ds.Tables(tableName).Constraints.Add("pkComision", ds.Tables(tableName).Columns(cPrimaryKey), True)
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
