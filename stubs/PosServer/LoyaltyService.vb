' Stand-in for the loyalty web service behind 004 policies.loyalty: the web methods that 004 calls, declared
' with the SOAPAction and XML namespace of policies/loyalty.vb (the server does not reference 004), each doing
' the work through the 002 Clientes and Ventas methods named for it. Its database is the program's own, so the
' loyalty data (cards, points, their transactions) sits beside the branch's data (db/35_loyalty.sql).
Imports System.Web.Services.Protocols
Imports Garnevik.PuntoVenta.Library.Common.Logistics

Namespace PosServer

    Public Class LoyaltyService
        Public Const L As String = "http://pos.example/lealtad"

        <SoapDocumentMethod(L & "/GetSaldo", RequestNamespace:=L, ResponseNamespace:=L)>
        Public Function GetSaldo(Cliente As String, Sucursal As Long) As DataSet
            Return Clientes.GetSaldo(Cliente, Sucursal)
        End Function

        <SoapDocumentMethod(L & "/AltaCliente", RequestNamespace:=L, ResponseNamespace:=L)>
        Public Function AltaCliente(ds As DataSet, cliente As String, tarjeta As String, ByRef strMessage As String, Sucursal As Integer, ByRef Disponible As Integer) As Boolean
            Return Clientes.AltaClienteFrecuente(ds, cliente, tarjeta, strMessage, Sucursal, Disponible)
        End Function

        <SoapDocumentMethod(L & "/AplicacionPuntosValidacion", RequestNamespace:=L, ResponseNamespace:=L)>
        Public Function AplicacionPuntosValidacion(clv_venta As Integer, clv_usuario As Integer, ByRef strMessage As String) As Boolean
            Return Clientes.AplicacionPuntosValidacion(clv_venta, clv_usuario, strMessage)
        End Function

        <SoapDocumentMethod(L & "/RenovacionTarjeta", RequestNamespace:=L, ResponseNamespace:=L)>
        Public Function RenovacionTarjeta(cliente As String, tarjeta As String, ByRef strMessage As String, Sucursal As Integer, ByRef Disponible As Integer) As Boolean
            Return Clientes.RenovacionTarjeta(cliente, tarjeta, strMessage, Sucursal, Disponible)
        End Function

        <SoapDocumentMethod(L & "/EnviarEmail", RequestNamespace:=L, ResponseNamespace:=L)>
        Public Sub EnviarEmail(cliente As String, tarjeta As String)
            Clientes.EnviaEmail(cliente, tarjeta)
        End Sub

        <SoapDocumentMethod(L & "/GetRemoteClient", RequestNamespace:=L, ResponseNamespace:=L)>
        Public Function GetRemoteClient(cliente As String) As DataSet
            Return Clientes.GetRemoteClient(cliente)
        End Function

        <SoapDocumentMethod(L & "/ValidaDisponible", RequestNamespace:=L, ResponseNamespace:=L)>
        Public Function ValidaDisponible(Sucursal As Integer, ByRef Disponible As Integer) As Integer
            Return Clientes.ClienteValidaDisponible(Sucursal, Disponible)
        End Function

        <SoapDocumentMethod(L & "/RegistraTransaccion", RequestNamespace:=L, ResponseNamespace:=L)>
        Public Function RegistraTransaccion(BasedeDatosOriginal As String, Sucursal As Integer, Mov As String, MovID As String, ModuloID As Integer, Estatus As String, Cliente As String, Importe As Double, Puntos As Double, Tipo As String) As Boolean
            Return Ventas.RegistraTransaccion(BasedeDatosOriginal, Sucursal, Mov, MovID, ModuloID, Estatus, Cliente, Importe, Puntos, Tipo)
        End Function

        <SoapDocumentMethod(L & "/KardexLealtad", RequestNamespace:=L, ResponseNamespace:=L)>
        Public Function KardexLealtad(PrimaryKey As String) As DataSet
            Return Clientes.KardexLealtad(PrimaryKey)
        End Function
    End Class

End Namespace
