Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports System.Data.Common
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling

Namespace Catalogs
    ''' <summary>
    ''' Lookup catalog of staff departments; the Departamento column is the key.
    ''' </summary>
    Public Class DepartamentosPersonal
        Const cPrimaryKey As String = "Departamento"

        ''' <summary>
        ''' Loads the catalog into the caller's DataSet under tableName, keyed on Departamento when asked.
        ''' </summary>
        Public Shared Sub GetTableDataSet(ByRef ds As DataSet, Optional ByVal criteria As String = "", Optional ByVal tableName As String = "DepartamentosPersonal", Optional ByVal blnPrimaryKey As Boolean = True)
            Try
                Dim db As Database = DatabaseFactory.CreateDatabase()
                Dim cmd As DbCommand = db.GetStoredProcCommand("POSSPDepartamentosPersonalGet")
                db.LoadDataSet(cmd, ds, tableName)
                If blnPrimaryKey Then
                    If Not ds.Tables(tableName).Constraints.Contains("pkDepartamento") Then
                        ds.Tables(tableName).Constraints.Add("pkDepartamento", ds.Tables(tableName).Columns(cPrimaryKey), True)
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
