' Reads and saves the MaximosMinimos rows for one warehouse through IDataClass, either locally via
' Common.Inventory.MaximosMinimos or remotely through the pos web service.
' MaximosMinimosFactory.Create chooses LMaximosMinimos or RMaximosMinimos from OperationMode, and
' each keeps the warehouse code it was built with. Only the bulk path is wired: callers fetch rows
' with GetDataSet, edit them and write them back with SaveDataSet, while the single-record methods
' return Nothing or False.
Option Explicit On
Imports Garnevik.PuntoVenta.Library.Common
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.proxy
Namespace Inventory

    Public Class MaximosMinimosFactory

        ''' <summary>
        ''' url is checked only in remote mode, where "" or "   " throws. Other modes return
        ''' Nothing.
        ''' </summary>
        Public Shared Function Create(ByVal OperationMode As OperationMode, ByVal almacen As String, ByVal url As String) As IDataClass
            Select Case OperationMode
                Case Utilities.OperationMode.LocalMode
                    Return New LMaximosMinimos(almacen)
                Case Utilities.OperationMode.RemoteMode
                    If url.Trim = "" Then Throw New System.Exception("Para el modo remoto se debe de establecer una URL válida")
                    Return New RMaximosMinimos(url, almacen)
                Case Else
                    Return Nothing

            End Select
        End Function

    End Class

    Public Class LMaximosMinimos
        Implements IDataClass

        Private _Almacen As String
        Public Sub New(ByVal Almacen As String)
            Try
                _Almacen = Almacen
            Catch ex As Exception

            End Try
        End Sub

        Public Function GetDataSet(ByVal FilterCriteria As String) As DataSet Implements IDataClass.GetDataSet
            ' The warehouse filters the list alongside FilterCriteria. The last argument is False
            ' here, whereas the other local list calls in these files pass True.
            Return Common.Inventory.MaximosMinimos.GetTableDataSet(FilterCriteria, _Almacen, "MaximosMinimos", False)
        End Function

        Public Function GetRecord(ByVal PrimaryKey As String) As DataSet Implements IDataClass.GetRecord
            Return Nothing
        End Function

        Public Function SaveDataSet(ByRef ds As System.Data.DataSet) As Integer Implements IDataClass.SaveDataSet
            ' Uses the table name MaximosMinimos, matching the name GetDataSet loads into.
            Return Common.Inventory.MaximosMinimos.Save(ds, "MaximosMinimos")
        End Function

        Public Function SaveRecord(ByRef PrimaryKey As String, ByRef ds As System.Data.DataSet) As Boolean Implements IDataClass.SaveRecord
            Return False
        End Function
    End Class

    Public Class RMaximosMinimos
        Implements IDataClass

        Private ws As pos
        Private _Almacen As String
        Public Sub New(ByVal url As String, ByVal Almacen As String)
            Try
                ws = New pos
                ws.Url = url
                _Almacen = Almacen
            Catch ex As Exception

            End Try
        End Sub

        Public Function GetDataSet(ByVal FilterCriteria As String) As DataSet Implements IDataClass.GetDataSet
            Return ws.MaximosMinimosGetDataSet(FilterCriteria, _Almacen)
        End Function

        Public Function GetRecord(ByVal PrimaryKey As String) As DataSet Implements IDataClass.GetRecord
            Return Nothing
        End Function

        Public Function SaveDataSet(ByRef ds As System.Data.DataSet) As Integer Implements IDataClass.SaveDataSet
            ' The remote save sends only the DataSet; as in the local Save call, the warehouse is
            ' not passed.
            Return ws.MaximosMinimosSaveDataSet(ds)
        End Function

        Public Function SaveRecord(ByRef PrimaryKey As String, ByRef ds As System.Data.DataSet) As Boolean Implements IDataClass.SaveRecord
            Return False
        End Function
    End Class

End Namespace
