' Implements IPinpadIntegration by forwarding record creation, dataset save and report reads to
' the matching Common.Logistics helper. Save adds a fixed table name to the dataset it passes.
Imports Garnevik.PuntoVenta.Library.Common.Logistics

Namespace Logistics
Public Class LFirstData
    Implements IPinpadIntegration

    ''' <summary>
    ''' No branch or user is stored, so the caller supplies all four identifiers on every creation.
    ''' </summary>
    Public Function CreateRecord(PrimaryKey As Long, Sucursal As Integer, Usuario As Long, TipoTransaccion As Long) As DataSet Implements IPinpadIntegration.CreateRecord
        Return Common.Logistics.FirstData.CreateRecord(PrimaryKey, Sucursal, Usuario, TipoTransaccion)
    End Function

    Public Function Save(ByRef ds As DataSet) As Integer Implements IPinpadIntegration.Save
        Return Common.Logistics.FirstData.Save(ds, "FirstData")
    End Function

    Public Function GetReporte(PrimaryKey As Long) As DataSet Implements IPinpadIntegration.GetReporte
        Return Common.Logistics.FirstData.GetReporte(PrimaryKey)
    End Function
End Class
End Namespace
