' Provides cyclic inventory counts behind IDataClass and IMovimiento, read and processed either
' through the local Common.Inventory.InventariosCiclicos classes or through the pos web service.
' InventariosCiclicosFactory.Create picks the implementation from OperationMode, and each instance
' keeps a branch and a warehouse code from construction. The warehouse code is used only when
' loading a single record with its detail, while the branch also scopes listing. Compared with
' LInventario and RInventario, several IMovimiento parameters are ignored, and GetFromOrigen and
' GetKardex return fixed values.
Option Explicit On
Imports Garnevik.PuntoVenta.Library.Common
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.proxy
Namespace Inventory

    Public Class InventariosCiclicosFactory

        ''' <summary>
        ''' Note the argument order: url comes before sucursal and Almacen here, and the remote
        ''' constructor takes url last. A blank url in remote mode throws, and unknown modes return
        ''' Nothing.
        ''' </summary>
        Public Shared Function Create(ByVal OperationMode As Utilities.OperationMode, ByVal url As String, ByVal sucursal As Integer, ByVal Almacen As String) As IDataClass
            Select Case OperationMode
                Case Utilities.OperationMode.LocalMode
                    Return New LInventariosCiclicos(sucursal, Almacen)
                Case Utilities.OperationMode.RemoteMode
                    If url.Trim = "" Then Throw New System.Exception("Para el modo remoto se debe de establecer una URL válida")
                    Return New RInventariosCiclicos(sucursal, Almacen, url)
                Case Else
                    Return Nothing
            End Select
        End Function

    End Class

    Public Class LInventariosCiclicos
        Implements IDataClass, IMovimiento

        ''' <summary>
        ''' The branch scopes both the list query and the detail load, while Almacen is used only by
        ''' the detail load.
        ''' </summary>
        Private _Sucursal As Int32 = 0
        Private _Almacen As String = String.Empty

        Public Sub New(ByVal Sucursal As Integer, ByVal Almacen As String)
            _Sucursal = Sucursal
            _Almacen = Almacen
        End Sub

        Public Function GetDataSet(ByVal FilterCriteria As String) As DataSet Implements IDataClass.GetDataSet
            Return Common.Inventory.InventariosCiclicos.GetTableDataSet(_Sucursal, FilterCriteria, "InventariosCiclico", True)
        End Function

        Public Function GetRecord(ByVal PrimaryKey As String) As DataSet Implements IDataClass.GetRecord
            Dim ds As DataSet = Common.Inventory.InventariosCiclicos.GetRecord(CInt(PrimaryKey), "InventariosCiclico", True)
            ' The detail loader receives the header DataSet together with the key, the stored
            ' branch and the stored warehouse, under the table name DetalleInventarioCiclico.
            Common.Inventory.DetalleInventarioCiclico.GetTableDataSet(ds, CInt(PrimaryKey), _Sucursal, _Almacen, "DetalleInventarioCiclico")
            Return ds
        End Function

        Public Function SaveDataSet(ByRef ds As System.Data.DataSet) As Integer Implements IDataClass.SaveDataSet
            Return Nothing
        End Function

        Public Function SaveRecord(ByRef PrimaryKey As String, ByRef ds As System.Data.DataSet) As Boolean Implements IDataClass.SaveRecord
            Return Common.Inventory.InventariosCiclicos.SaveRecord(PrimaryKey, ds)
        End Function

        Public Function Cancel(ByVal ID As Integer, ByVal clv_usuario As Long, ByVal Motivo As String, ByRef mensaje As String) As Boolean Implements IMovimiento.Cancel
            ' Only ID and mensaje reach the backend; clv_usuario and Motivo are not used by this
            ' implementation.
            Return Common.Inventory.InventariosCiclicos.Cancelar(ID, mensaje)
        End Function

        Public Function GetFromOrigen(ByVal PrimaryKey As Integer) As Integer Implements IMovimiento.GetFromOrigen
            ' Returns -1 for every key, and no origin lookup is made.
            Return -1
        End Function

        Public Function GetKardex(ByVal PrimaryKey As Integer) As DataSet Implements IMovimiento.GetKardex
            Return Nothing
        End Function

        Public Function GetReporte(ByVal PrimaryKey As Integer) As DataSet Implements IMovimiento.GetReporte
            ' Unlike GetRecord, this makes a single call with the table name InventariosCiclico
            ' and no branch or warehouse.
            Return Common.Inventory.InventariosCiclicos.GetReporte(PrimaryKey, "InventariosCiclico", True)
        End Function

        Public Function Process(ByVal ID As Integer, ByRef mensaje As String, ByRef HasToPrint As Boolean, Optional ByRef OtorgaPuntos As Boolean = False, Optional ByVal GeneraMov As String = "") As Utilities.ProcessResult Implements IMovimiento.Process
            ' Processing goes to IncidenciaProcesar with only ID and mensaje. HasToPrint is never
            ' assigned, so it keeps whatever value the caller passed in.
            Return Common.Inventory.InventariosCiclicos.IncidenciaProcesar(ID, mensaje)
        End Function

        Public Function Validate(ByVal ID As Integer, ByRef Mensaje As String, Optional ByVal Sucursal As Integer = 0, Optional ByVal clv_usuario As Long = -1) As Boolean Implements IMovimiento.Validate
            ' Sucursal and clv_usuario are ignored, so only ID and Mensaje are forwarded.
            Return Common.Inventory.InventariosCiclicos.Validate(ID, Mensaje)
        End Function
    End Class

    Public Class RInventariosCiclicos
        Implements IDataClass, IMovimiento

        Private ws As pos
        Private _Sucursal As Int32 = 0
        Private _Almacen As String = String.Empty

        Public Sub New(ByVal Sucursal As Integer, ByVal Almacen As String, ByVal url As String)
            Try
                ws = New pos
                ws.Url = url
                _Sucursal = Sucursal
                _Almacen = Almacen
            Catch ex As Exception

            End Try
        End Sub

        Public Function GetDataSet(ByVal FilterCriteria As String) As DataSet Implements IDataClass.GetDataSet

            Return ws.InventarioCiclicoGetTableDataSet(_Sucursal, FilterCriteria)
        End Function

        Public Function GetRecord(ByVal PrimaryKey As String) As DataSet Implements IDataClass.GetRecord

            ' Branch and warehouse travel with the key in one service call, matching what the
            ' local version passes to its detail loader.
            Return ws.InventarioCiclicoGetRecord(CInt(PrimaryKey), _Sucursal, _Almacen)
        End Function

        Public Function SaveDataSet(ByRef ds As System.Data.DataSet) As Integer Implements IDataClass.SaveDataSet
            Return ws.InventarioCiclicoSave(ds)
        End Function

        Public Function SaveRecord(ByRef PrimaryKey As String, ByRef ds As System.Data.DataSet) As Boolean Implements IDataClass.SaveRecord
            Return ws.InventarioCiclicoSaveRecord(PrimaryKey, ds)
        End Function

        Public Function Cancel(ByVal ID As Integer, ByVal clv_usuario As Long, ByVal Motivo As String, ByRef mensaje As String) As Boolean Implements IMovimiento.Cancel
            ' clv_usuario and Motivo are dropped, as in LInventariosCiclicos.Cancel.
            Return ws.InventarioCiclicoCancelar(ID, mensaje)
        End Function

        Public Function GetFromOrigen(ByVal PrimaryKey As Integer) As Integer Implements IMovimiento.GetFromOrigen
            Return -1
        End Function

        Public Function GetKardex(ByVal PrimaryKey As Integer) As DataSet Implements IMovimiento.GetKardex
            Return Nothing
        End Function

        Public Function GetReporte(ByVal PrimaryKey As Integer) As DataSet Implements IMovimiento.GetReporte
            Return ws.InventarioCiclicoGetReporte(PrimaryKey)
        End Function

        Public Function Process(ByVal ID As Integer, ByRef mensaje As String, ByRef HasToPrint As Boolean, Optional ByRef OtorgaPuntos As Boolean = False, Optional ByVal GeneraMov As String = "") As Utilities.ProcessResult Implements IMovimiento.Process
            ' This uses the same reduced forwarding as the local Process, so HasToPrint is left
            ' untouched.
            Return ws.InventarioCiclicoProcesar(ID, mensaje)
        End Function

        Public Function Validate(ByVal ID As Integer, ByRef Mensaje As String, Optional ByVal Sucursal As Integer = 0, Optional ByVal clv_usuario As Long = -1) As Boolean Implements IMovimiento.Validate
            Return ws.InventarioCiclicoValidate(ID, Mensaje)
        End Function
    End Class

End Namespace
