' Runs two read-only stored procedures on the default configured database and returns each result
' in a new DataSet. GetRetrasos filters by a supplier string and fills a table named "retrasos".
' GetNovedades takes no input and fills "novedades". A failure goes to the "Exception Policy"
' handler, and the exception is rethrown only when that policy asks for it.
Imports System.Data.Common
Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports Microsoft.Practices.EnterpriseLibrary.Data.Sql
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling

Namespace Logistics
Public Class CRM
    Shared Function GetRetrasos(ByVal proveedor As String) As DataSet
        Try
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPGetRetrasos")
            db.AddInParameter(dbCommand, "@proveedor", DbType.AnsiString, CType(proveedor, String))

            Dim ds As DataSet = New DataSet()
            db.LoadDataSet(dbCommand, ds, "retrasos")
            Return ds
        Catch e As Exception
            ' When the policy handles the exception without requesting a rethrow, the caller gets
            ' Nothing, not an empty DataSet.
            If ExceptionPolicy.HandleException(e, "Exception Policy") Then
                Throw
            End If
            Return Nothing
        End Try
    End Function

    Shared Function GetNovedades() As DataSet
        Try
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPGetNovedades")

            Dim ds As DataSet = New DataSet()
            db.LoadDataSet(dbCommand, ds, "novedades")
            Return ds
        Catch e As Exception
            If ExceptionPolicy.HandleException(e, "Exception Policy") Then
                Throw
            End If
            Return Nothing
        End Try
    End Function

End Class
End Namespace
