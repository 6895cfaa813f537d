' Provides customer, associate, search and membership operations over the pos web service, sending
' each call through a proxy built from the given Url. The branch kept from construction goes with
' the list and record reads, while Search and Exists send their own Sucursal argument instead.
' Results and ByRef outputs are whatever the service returns.
Imports Garnevik.PuntoVenta.Library.proxy
Namespace Logistics
Public Class RCliente
    Implements IDataClass, IPostalCode, IAsociado, ISearchable, ILealtad

    Private ws As pos
    ''' <summary>
    ''' Set once at construction. GetDataSet and GetRecord send it; no other call does.
    ''' </summary>
    Private _sucursal As Integer = 0

    Public Sub New(url As String, Sucursal As Integer)
        Try
            ' An exception while building the proxy is rethrown unchanged, so no half-built
            ' instance results.
            ws = New pos With {.Url = url}
            _sucursal = Sucursal
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Public Function GetDataSet(FilterCriteria As String) As System.Data.DataSet Implements Design.IDataClass.GetDataSet
        ' Assigning to the function name sets its return value, the same as Return in the other
        ' methods.
        GetDataSet = ws.ClientesGetDataSet(_sucursal, FilterCriteria)
    End Function

    Public Function GetRecord(PrimaryKey As String) As System.Data.DataSet Implements Design.IDataClass.GetRecord
        ' Unlike LCliente.GetRecord, no address table is added here; the dataset is exactly what
        ' the service sends.
        GetRecord = ws.ClientesGetRecord(PrimaryKey, _sucursal)
    End Function

    Public Function SaveDataSet(ByRef ds As System.Data.DataSet) As Integer Implements Design.IDataClass.SaveDataSet
        ' The whole dataset, with every table it holds, goes to the service in one call, and the
        ' service's Integer is returned.
        SaveDataSet = ws.ClientesSaveDataSet(ds)
    End Function

    Public Function SaveRecord(ByRef PrimaryKey As String, ByRef ds As DataSet) As Boolean Implements Design.IDataClass.SaveRecord
        SaveRecord = ws.ClientesSaveRecord(PrimaryKey, ds)
    End Function

    Public Function GetCodigoPostal(CodigoPostal As String) As DataSet Implements IPostalCode.GetCodigoPostal
        Return ws.GetCodigoPostal(CodigoPostal)
    End Function

    Public Function RecordExists(PrimaryKey As String) As Boolean Implements ILealtad.RecordExists
        ' The service alone decides whether the customer key exists.
        RecordExists = ws.ClientesRecordExists(PrimaryKey)
    End Function

    Public Sub CalculaPuntos(ID As Integer, ByRef PuntosOtorgados As Double, ByRef PuntosRedimidos As Double) Implements ILealtad.CalculaPuntos
    End Sub

    Public Sub RegistraLealtad(ID As Integer, PuntosOtorgados As Double, PuntosRedimidos As Double, Saldo As Double) Implements ILealtad.RegistraLealtad
    End Sub

    Public Function ValidaMembresia(Cliente As String, ByRef strMessage As String) As Boolean Implements ILealtad.ValidaMembresia
        ' strMessage is ByRef so the service's explanation reaches the caller along with the
        ' Boolean.
        ValidaMembresia = ws.ClientesValidaMembresia(Cliente, strMessage)
    End Function

    Public Function ReactivaMembresia(Cliente As String, NewEmail As String, ByRef strMessage As String) As Boolean Implements ILealtad.ReactivaMembresia
        ReactivaMembresia = ws.ClientesReactivaMembresia(Cliente, NewEmail, strMessage)
    End Function

    Public Function GetRemoteClient(cliente As String) As DataSet Implements ILealtad.GetRemoteClient
        Return Nothing
    End Function

    Public Function SaveLocalClient(cliente As String, dataset As DataSet) As Boolean Implements ILealtad.SaveLocalClient
        ' The customer key and the caller's dataset are sent together and the service's Boolean is
        ' returned.
        Return ws.ClientesSaveLocalClient(cliente, dataset)
    End Function

    Function GetAsociado(PrimaryKey As String) As DataSet Implements IAsociado.GetAsociado
        Return ws.AsociadosGetRecord(PrimaryKey)
    End Function

    Function EnrolaAsociadio(ByRef ds As DataSet) As Integer Implements IAsociado.EnrolaAsociadio
        ' ds is ByRef to match IAsociado; the service's Integer result is returned as is.
        Return ws.EnrolaAsociadio(ds)
    End Function

    Function Search(Criteria As String, Optional Sucursal As Integer = 0) As DataSet Implements ISearchable.Search
        ' On New(url, 3), Search("x") sends branch 0, because the optional argument defaults to 0
        ' and _sucursal is not used.
        Return ws.ClientesSearch(Criteria, Sucursal)
    End Function

    Function Exists(Criteria As String, ByRef ID As String, ByRef Mensaje As String, Optional Sucursal As Integer = 0) As Boolean Implements ISearchable.Exists
        ' Unlike LCliente.Exists, the Sucursal argument is sent along with Criteria; ID and
        ' Mensaje are ByRef to receive the results.
        Return ws.ClientesExists(Criteria, ID, Mensaje, Sucursal)
    End Function
End Class
End Namespace
