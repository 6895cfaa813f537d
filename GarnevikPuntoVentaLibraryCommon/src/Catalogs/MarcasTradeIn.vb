Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports System.Data.Common
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling

Namespace Catalogs
    ''' <summary>
    ''' Lookup catalog of the brands taken in trade; the Marca column is the key.
    ''' </summary>
    Public Class MarcasTradeIn
        Const cPrimaryKey As String = "Marca"

        ''' <summary>
        ''' Loads the catalog into the caller's DataSet under tableName, keyed on Marca when asked.
        ''' </summary>
        Public Shared Sub GetTableDataSet(ByRef ds As DataSet, Optional ByVal criteria As String = "", Optional ByVal tableName As String = "MarcasTradeIn", Optional ByVal blnPrimaryKey As Boolean = True)
            Try
                Dim db As Database = DatabaseFactory.CreateDatabase()
                Dim cmd As DbCommand = db.GetStoredProcCommand("POSSPMarcasTradeInGet")
                db.LoadDataSet(cmd, ds, tableName)
                If blnPrimaryKey Then
                    If Not ds.Tables(tableName).Constraints.Contains("pkMarca") Then
                        ds.Tables(tableName).Constraints.Add("pkMarca", ds.Tables(tableName).Columns(cPrimaryKey), True)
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
