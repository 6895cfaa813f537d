' Performs the sales operations of IDataClass, IMovimiento, ICobranza, ILealtad and ICommand over
' the pos web service. Branch and price list are fixed at construction. The list query sends the
' branch, while the record and report reads send both values with the key and return the service's
' dataset unchanged. Calls keyed by sale ID send that ID alone.
Imports Garnevik.PuntoVenta.Library.proxy
Imports Garnevik.PuntoVenta.Library.Common.Utilities

Namespace Logistics
Public Class RVenta
    Implements IDataClass, IMovimiento, ICobranza, ILealtad, ICommand

    ''' <summary>
    ''' One proxy per instance; every sale call goes to the Url given on construction.
    ''' </summary>
    Private ws As pos
    Private _sucursal As Integer = 0
    Private _ListaPrecios As Integer

    Public Sub New(url As String, sucursal As Integer, ListaPrecios As Integer)
        Try
            ' A failure while creating the proxy is rethrown and leaves no instance.
            ws = New pos With {.Url = url}
            _sucursal = sucursal
            _ListaPrecios = ListaPrecios
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Public Function GetDataSet(FilterCriteria As String) As System.Data.DataSet Implements Design.IDataClass.GetDataSet
        Return ws.VentasGetDataSet(_sucursal, FilterCriteria)
    End Function

    Public Function GetRecord(PrimaryKey As String) As System.Data.DataSet Implements Design.IDataClass.GetRecord
        ' For New(url, 2, 5), GetRecord("10") sends ("10", 5, 2): price list before branch, the
        ' reverse of the constructor's order.
        Return ws.VentasGetRecord(PrimaryKey, _ListaPrecios, _sucursal)
    End Function

    Public Function SaveDataSet(ByRef ds As System.Data.DataSet) As Integer Implements Design.IDataClass.SaveDataSet
        Return ws.VentasSaveDataSet(ds)
    End Function

    Public Function SaveRecord(ByRef PrimaryKey As String, ByRef ds As DataSet) As Boolean Implements Design.IDataClass.SaveRecord
        Return ws.VentasSaveRecord(PrimaryKey, ds)
    End Function

    Public Function Validate(ID As Integer, ByRef Mensaje As String, Optional Sucursal As Integer = 0, Optional clv_usuario As Long = -1) As Boolean Implements IMovimiento.Validate
        ' Only ID and Mensaje are sent; the optional branch and user arguments are dropped.
        Return ws.VentasValidate(ID, Mensaje)
    End Function

    Public Function Process(ID As Integer, ByRef mensaje As String, ByRef HasToPrint As Boolean, Optional ByRef OtorgaPuntos As Boolean = False, Optional GeneraMov As String = "") As Common.Utilities.ProcessResult Implements IMovimiento.Process
        ' Returns the service's ProcessResult; mensaje, HasToPrint and OtorgaPuntos are ByRef so
        ' the caller can read them back after the call.
        Return ws.VentasProcesar(ID, mensaje, HasToPrint, OtorgaPuntos, GeneraMov)
    End Function

    Public Function GetFromOrigen(PrimaryKey As Integer) As Integer Implements IMovimiento.GetFromOrigen
        Return ws.VentasGetFromOrigen(PrimaryKey)
    End Function

    Public Function GetReporte(PrimaryKey As Integer) As DataSet Implements IMovimiento.GetReporte
        ' Same argument order as GetRecord: key, then price list, then branch.
        Return ws.VentasGetReporte(PrimaryKey, _ListaPrecios, _sucursal)
    End Function

    Public Function Cancel(ID As Integer, clv_usuario As Long, Motivo As String, ByRef mensaje As String) As Boolean Implements IMovimiento.Cancel
        ' The user key and reason are sent with the sale ID; mensaje carries the service's text
        ' back.
        Return ws.VentasCancelar(ID, clv_usuario, Motivo, mensaje)
    End Function

    Public Function GetKardex(PrimaryKey As Integer) As DataSet Implements IMovimiento.GetKardex
        Return ws.VentasGetKardex(PrimaryKey)
    End Function

    Public Sub CalculaPuntos(ID As Integer, ByRef PuntosOtorgados As Double, ByRef PuntosRedimidos As Double) Implements ILealtad.CalculaPuntos
        ' Points come back through the two ByRef Doubles filled by ws.CalculaPuntos.
        ws.CalculaPuntos(ID, PuntosOtorgados, PuntosRedimidos)
    End Sub

    Public Sub RegistraLealtad(ID As Integer, PuntosOtorgados As Double, PuntosRedimidos As Double, Saldo As Double) Implements ILealtad.RegistraLealtad
        ' Sends granted points, redeemed points and balance for the sale to the service; nothing
        ' is returned.
        ws.RegistraLealtad(ID, PuntosOtorgados, PuntosRedimidos, Saldo)
    End Sub

    Function ValidaMembresia(Cliente As String, ByRef strMessage As String) As Boolean Implements ILealtad.ValidaMembresia
        Return False
    End Function

    Function RecordExists(PrimaryKey As String) As Boolean Implements ILealtad.RecordExists
        Return False
    End Function

    Function ReactivaMembresia(Cliente As String, NewEmail As String, ByRef strMessage As String) As Boolean Implements ILealtad.ReactivaMembresia
        Return False
    End Function

    Function GetRemoteClient(cliente As String) As DataSet Implements ILealtad.GetRemoteClient
        Return Nothing
    End Function

    Function SaveLocalClient(cliente As String, dataset As DataSet) As Boolean Implements ILealtad.SaveLocalClient
        Return False
    End Function

    Function GetNotasCredito(Cliente As String) As DataSet Implements ICobranza.GetNotasCredito
        ' Credit notes are requested by customer key only, without this instance's branch.
        Return ws.VentasGetNotasCredito(Cliente)
    End Function

    Function ValidaFlete(PrimaryKey As Integer) As DataSet Implements ICobranza.ValidaFlete
        ' The interface's ValidaFlete maps to the proxy method named ValidateFlete; AutorizaFlete
        ' below records the name and reason for the same key.
        Return ws.ValidateFlete(PrimaryKey)
    End Function

    Sub AutorizaFlete(PrimaryKey As Integer, Nombre As String, Motivo As String) Implements ICobranza.AutorizaFlete
        ws.AutorizaFlete(PrimaryKey, Nombre, Motivo)
    End Sub

    Function Copiar(ID As Integer, ByRef Mensaje As String, ByRef NewID As Integer) As Boolean Implements ICommand.Copiar
        ' NewID is ByRef so the key of the copied sale returns alongside the success flag and
        ' Mensaje.
        Return ws.VentasCopiar(ID, Mensaje, NewID)
    End Function
End Class
End Namespace
