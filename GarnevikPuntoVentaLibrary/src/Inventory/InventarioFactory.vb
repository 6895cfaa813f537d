' Provides inventory documents behind IDataClass and IMovimiento, served either by the local
' Common.Inventory.Inventarios and DetalleInventario classes or by the pos web service.
' InventarioFactory.Create chooses LInventario or RInventario from OperationMode, and both keep
' the branch from construction for listing and cancelling. Each method forwards to a single
' backend call, except the local record and report loaders, which make a second call to add detail
' rows. Callers load with GetDataSet or GetRecord, save with SaveDataSet or SaveRecord, and move
' the document through Validate, Process and Cancel.
Option Explicit On
Imports Garnevik.PuntoVenta.Library.Common
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.Common.Inventory
Imports Garnevik.PuntoVenta.Library.proxy

Namespace Inventory

    Public Class InventarioFactory

        ''' <summary>
        ''' Local mode ignores url. In remote mode a url of "" or "   " trims to empty and throws,
        ''' and any OperationMode outside the two cases returns Nothing, so callers must check the
        ''' result.
        ''' </summary>
        Public Shared Function Create(ByVal OperationMode As Utilities.OperationMode, ByVal Sucursal As Integer, ByVal url As String) As IDataClass
            Select Case OperationMode
                Case Utilities.OperationMode.LocalMode
                    Return New LInventario(Sucursal)
                Case Utilities.OperationMode.RemoteMode
                    If url.Trim = "" Then Throw New System.Exception("Para el modo remoto se debe de establecer una URL válida")
                    Return New RInventario(url, Sucursal)
                Case Else
                    Return Nothing
            End Select
        End Function

    End Class

    Public Class LInventario
        Implements IDataClass, IMovimiento
        ''' <summary>
        ''' This branch is used by GetDataSet and Cancel, while Validate takes its branch from its
        ''' own argument instead.
        ''' </summary>
        Private _sucursal As Integer = 0
        Public Sub New(ByVal sucursal As Integer)
            _sucursal = sucursal
        End Sub

        Public Function GetDataSet(ByVal FilterCriteria As String) As DataSet Implements IDataClass.GetDataSet
            Return Common.Inventory.Inventarios.GetTableDataSet(_sucursal, FilterCriteria, "Inventarios", True)
        End Function

        Public Function GetRecord(ByVal PrimaryKey As String) As DataSet Implements IDataClass.GetRecord
            ' PrimaryKey arrives as text and goes through CInt, so "15" becomes 15, while
            ' non-numeric text throws before any lookup.
            Dim ds As DataSet = Common.Inventory.Inventarios.GetRecord(CInt(PrimaryKey), "Inventarios", True)
            ' The header DataSet is handed to the detail loader with the table name
            ' DetalleInventario, and that same DataSet object is returned.
            Common.Inventory.DetalleInventario.GetTableDataSet(ds, CInt(PrimaryKey), "DetalleInventario")
            Return ds
        End Function

        Public Function SaveDataSet(ByRef ds As System.Data.DataSet) As Integer Implements IDataClass.SaveDataSet
            Return Common.Inventory.Inventarios.Save(ds, "Inventarios")
        End Function

        Public Function SaveRecord(ByRef PrimaryKey As String, ByRef ds As System.Data.DataSet) As Boolean Implements IDataClass.SaveRecord
            Return Common.Inventory.Inventarios.SaveRecord(PrimaryKey, ds)
        End Function

        ''' <summary>
        ''' The branch comes from the constructor, not from the caller. mensaje is ByRef, so it can
        ''' carry text back to the caller.
        ''' </summary>
        Public Function Cancel(ByVal ID As Integer, ByVal clv_usuario As Long, ByVal Motivo As String, ByRef mensaje As String) As Boolean Implements IMovimiento.Cancel
            Return Common.Inventory.Inventarios.Cancelar(ID, clv_usuario, Motivo, mensaje, _sucursal)
        End Function

        Public Function GetFromOrigen(ByVal PrimaryKey As Integer) As Integer Implements IMovimiento.GetFromOrigen
            Return Common.Inventory.Inventarios.GetFromOrigen(PrimaryKey)
        End Function

        Public Function GetKardex(ByVal PrimaryKey As Integer) As DataSet Implements IMovimiento.GetKardex
            Return Common.Inventory.Inventarios.GetKardex(PrimaryKey)
        End Function

        Public Function GetReporte(ByVal PrimaryKey As Integer) As DataSet Implements IMovimiento.GetReporte
            'El reporte necesita la información del detalle!
            Dim ds As DataSet = Common.Inventory.Inventarios.GetRecord(PrimaryKey, "Inventarios", True)
            ' This is the same two-step load as GetRecord, but the key is already an Integer, so
            ' no conversion is needed.
            Common.Inventory.DetalleInventario.GetTableDataSet(ds, PrimaryKey, "DetalleInventario")
            Return ds
        End Function

        ''' <summary>
        ''' Only ID, mensaje and HasToPrint are forwarded. OtorgaPuntos and GeneraMov are accepted
        ''' for the interface but are not read here.
        ''' </summary>
        Public Function Process(ByVal ID As Integer, ByRef mensaje As String, ByRef HasToPrint As Boolean, Optional ByRef OtorgaPuntos As Boolean = False, Optional ByVal GeneraMov As String = "") As Utilities.ProcessResult Implements IMovimiento.Process
            Return Common.Inventory.Inventarios.Procesar(ID, mensaje, HasToPrint)
        End Function

        ''' <summary>
        ''' The forwarded order is ID, Sucursal, clv_usuario, Mensaje. If the caller omits Sucursal,
        ''' 0 is passed rather than the branch held in _sucursal, and clv_usuario defaults to -1.
        ''' </summary>
        Public Function Validate(ByVal ID As Integer, ByRef Mensaje As String, Optional ByVal Sucursal As Integer = 0, Optional ByVal clv_usuario As Long = -1) As Boolean Implements IMovimiento.Validate
            Return Common.Inventory.Inventarios.Validate(ID, Sucursal, clv_usuario, Mensaje)
        End Function
    End Class

    Public Class RInventario
        Implements IDataClass, IMovimiento
        Private ws As pos
        Private _sucursal As Integer = 0

        Public Sub New(ByVal url As String, ByVal sucursal As Integer)
            Try
                ws = New pos
                ws.Url = url
                _sucursal = sucursal
            Catch ex As Exception

            End Try
        End Sub

        Public Function GetDataSet(ByVal FilterCriteria As String) As DataSet Implements IDataClass.GetDataSet
            Return ws.InventariosGetDataSet(_sucursal, FilterCriteria)
        End Function

        Public Function GetRecord(ByVal PrimaryKey As String) As DataSet Implements IDataClass.GetRecord
            ' This makes one service call with the converted key, with no separate detail load on
            ' this side, unlike LInventario.GetRecord.
            Return ws.InventariosGetRecord(CInt(PrimaryKey))
        End Function

        Public Function SaveDataSet(ByRef ds As System.Data.DataSet) As Integer Implements IDataClass.SaveDataSet
            Return ws.InventariosSaveDataSet(ds)
        End Function

        Public Function SaveRecord(ByRef PrimaryKey As String, ByRef ds As System.Data.DataSet) As Boolean Implements IDataClass.SaveRecord
            Return ws.InventariosSaveRecord(PrimaryKey, ds)
        End Function

        Public Function Cancel(ByVal ID As Integer, ByVal clv_usuario As Long, ByVal Motivo As String, ByRef mensaje As String) As Boolean Implements IMovimiento.Cancel
            Return ws.InventariosCancelar(ID, clv_usuario, Motivo, mensaje, _sucursal)
        End Function

        Public Function GetFromOrigen(ByVal PrimaryKey As Integer) As Integer Implements IMovimiento.GetFromOrigen
            Return ws.InventariosGetFromOrigen(PrimaryKey)
        End Function

        Public Function GetKardex(ByVal PrimaryKey As Integer) As DataSet Implements IMovimiento.GetKardex
            Return ws.InventariosGetKardex(PrimaryKey)
        End Function

        Public Function GetReporte(ByVal PrimaryKey As Integer) As DataSet Implements IMovimiento.GetReporte
            ' This calls a dedicated report method on the service, whereas the local version
            ' reuses the record-plus-detail load.
            Return ws.InventariosGetReporte(PrimaryKey)
        End Function

        Public Function Process(ByVal ID As Integer, ByRef mensaje As String, ByRef HasToPrint As Boolean, Optional ByRef OtorgaPuntos As Boolean = False, Optional ByVal GeneraMov As String = "") As Utilities.ProcessResult Implements IMovimiento.Process
            ' As in LInventario, OtorgaPuntos and GeneraMov are not forwarded.
            Return ws.InventariosProcesar(ID, mensaje, HasToPrint)
        End Function

        Public Function Validate(ByVal ID As Integer, ByRef Mensaje As String, Optional ByVal Sucursal As Integer = 0, Optional ByVal clv_usuario As Long = -1) As Boolean Implements IMovimiento.Validate
            Return ws.InventariosValidate(ID, Sucursal, clv_usuario, Mensaje)
        End Function

    End Class

End Namespace
