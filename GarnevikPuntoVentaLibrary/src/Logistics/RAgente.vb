' Gives remote access to agent records and postal codes. Each call goes to a pos web-service proxy
' whose Url is set at construction, and the list query sends the branch number the instance holds.
Imports Garnevik.PuntoVenta.Library.proxy

Namespace Logistics
Public Class RAgente
    Implements IDataClass, IPostalCode

    ''' <summary>
    ''' Created once per instance and reused by every call, so all requests go to the same Url.
    ''' </summary>
    Private ws As pos
    Private _sucursal As Integer = 0

    Public Sub New(url As String, sucursal As Integer)
        Try
            ' An exception while building the proxy is rethrown unchanged, so a failed
            ' construction yields no instance.
            ws = New pos With {.Url = url}
            _sucursal = sucursal
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Public Function GetDataSet(FilterCriteria As String) As System.Data.DataSet Implements Design.IDataClass.GetDataSet
        ' For New(url, 4), GetDataSet("x") calls ws.AgentesGetDataSet(4, "x"). GetRecord sends
        ' only the key, without the branch.
        Return ws.AgentesGetDataSet(_sucursal, FilterCriteria)
    End Function

    Public Function GetRecord(PrimaryKey As String) As System.Data.DataSet Implements Design.IDataClass.GetRecord
        Return ws.AgentesGetRecord(PrimaryKey)
    End Function

    Public Function SaveDataSet(ByRef ds As System.Data.DataSet) As Integer Implements Design.IDataClass.SaveDataSet
        Return ws.AgentesSaveDataSet(ds)
    End Function

    Public Function SaveRecord(ByRef PrimaryKey As String, ByRef ds As DataSet) As Boolean Implements Design.IDataClass.SaveRecord
        Return False
    End Function

    Function GetCodigoPostal(CodigoPostal As String) As DataSet Implements IPostalCode.GetCodigoPostal
        ' Postal codes come from the service, not from the local Utility helper used by LCliente.
        Return ws.GetCodigoPostal(CodigoPostal)
    End Function

End Class
End Namespace
