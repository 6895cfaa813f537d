' Reads and saves user groups through either local data classes or the web service, with
' GrupoUsuarioFactory choosing by operation mode. Both classes offer the same four calls: a
' filtered list, one group with its permissions and reports, a save of a DataSet, and a save of
' one record.
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.Common.Configuration

Namespace Configuration
Public Class GrupoUsuarioFactory
    ''' <summary>
    ''' A blank url in Web mode throws, and modes other than Local and Web return Nothing.
    ''' </summary>
    Public Shared Function Create(ByVal OperationMode As OperationMode, ByVal url As String) As IDataClass
        Select Case OperationMode
            Case Common.Utilities.OperationMode.Local
                Return New LGrupoUsuario()
            Case Common.Utilities.OperationMode.Web
                If url.Trim() = "" Then Throw New Exception("Para el modo remoto se debe de establecer una URL válida")

                Return New RGrupoUsuario(url)
            Case Else
                Return Nothing
        End Select
    End Function
End Class


#Region "Local"
Public Class LGrupoUsuario
    Implements IDataClass

    Public Function GetDataSet(ByVal FilterCriteria As String) As DataSet _
            Implements IDataClass.GetDataSet
        Return GruposUsuario.GetTableDataSet(FilterCriteria, "GruposUsuario", True)
    End Function

    Public Function GetRecord(ByVal PrimaryKey As String) As DataSet _
            Implements IDataClass.GetRecord
        ' The group record must be read first, because its DataSet is the one the permission and
        ' report tables are added to. CLng makes a non-numeric key throw, but only after the group
        ' has already been read.
        Dim ds As DataSet

        'obtiene el grupo de usuario
        ds = GruposUsuario.GetRecord(PrimaryKey, "GruposUsuario", True)

        'permisos
        PermisosXGrupoUsuario.GetTableDataSet(ds, CLng(PrimaryKey), "PermisosXGrupoUsuario", False)

        'reportes
        ReportesXGrupoUsuario.GetTableDataSet(ds, CLng(PrimaryKey), "ReportesXGrupoUsuario", False)

        Return ds
    End Function

    Public Function SaveDataSet(ByRef ds As DataSet) As Integer _
            Implements IDataClass.SaveDataSet
        ' Only the GruposUsuario table is named for this save.
        Return GruposUsuario.Save(ds, "GruposUsuario")
    End Function

    Public Function SaveRecord(ByRef PrimaryKey As String, ByRef ds As DataSet) As Boolean _
            Implements IDataClass.SaveRecord
        ' PrimaryKey is passed ByRef, so any change the callee makes to it reaches the caller.
        Return GruposUsuario.SaveRecord(PrimaryKey, ds)
    End Function
End Class
#End Region

#Region "Remote"
''' <summary>
''' User groups read and saved through the web service at the given URL.
''' </summary>
Public Class RGrupoUsuario
    Implements IDataClass

    Private ws As proxy.pos

    Public Sub New(ByVal url As String)
        Try
            ' Errors while setting up the proxy are rethrown, so the factory's caller sees them.
            ws = New proxy.pos With {.Url = url}
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Public Function GetDataSet(ByVal FilterCriteria As String) As DataSet _
            Implements IDataClass.GetDataSet
        ' Each method here is a single service call with the same arguments as its local
        ' counterpart.
        Return ws.GruposUsuarioGetDataSet(FilterCriteria)
    End Function

    Public Function GetRecord(ByVal PrimaryKey As String) As DataSet _
            Implements IDataClass.GetRecord
        Return ws.GruposUsuarioGetRecord(PrimaryKey)
    End Function

    Public Function SaveDataSet(ByRef ds As DataSet) As Integer _
            Implements IDataClass.SaveDataSet
        Return ws.GruposUsuarioSaveDataSet(ds)
    End Function

    Public Function SaveRecord(ByRef PrimaryKey As String, ByRef ds As DataSet) As Boolean _
            Implements IDataClass.SaveRecord
        Return ws.GruposUsuarioSaveRecord(PrimaryKey, ds)
    End Function
End Class
#End Region

End Namespace
