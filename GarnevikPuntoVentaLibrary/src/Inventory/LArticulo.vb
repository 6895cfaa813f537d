' Exposes articles for lookup through IDataClass, IExistencias and ITradeIn. LArticulo calls
' Common.Inventory.Articulos directly, and RArticulo calls the matching pos web service methods.
' Both capture warehouse, price list, category, branch and a Total value at construction and use
' them to shape the list and single-record queries. The stock, kardex and trade-in lookups take
' their article, branch and warehouse as arguments instead, so they are not bound to the
' constructor values.
Option Explicit On
Imports Garnevik.PuntoVenta.Library.Common
Imports Garnevik.PuntoVenta.Library.Common.Utilities

Namespace Inventory

    Public Class LArticulo
        Implements IDataClass,
                   IExistencias, ITradeIn
        Private _Almacen As String
        Private _ListaPrecios As Integer
        Private _Categoria As String
        Private _Sucursal As Integer
        Private _Total As Double
        Public Sub New(ByVal Almacen As String, ByVal ListaPrecios As Integer, ByVal Categoria As String, ByVal Sucursal As Integer, ByVal Total As Double)
            Try
                _Almacen = Almacen
                _ListaPrecios = ListaPrecios
                _Categoria = Categoria
                _Sucursal = Sucursal
                _Total = Total
            Catch ex As Exception

            End Try
        End Sub
        ''' <summary>
        ''' The list query uses only the stored warehouse and price list; category, branch and Total
        ''' are not applied.
        ''' </summary>
        Public Function GetDataSet(ByVal Criteria As String) As DataSet Implements IDataClass.GetDataSet
            Return Common.Inventory.Articulos.GetTableDataSet(Criteria, _Almacen, _ListaPrecios, "Articulos", True)
        End Function
        ''' <summary>
        ''' All five stored values are passed along with the key, which is not converted and stays
        ''' text.
        ''' </summary>
        Public Function GetRecord(ByVal PrimaryKey As String) As DataSet Implements IDataClass.GetRecord
            Return Common.Inventory.Articulos.GetRecord(PrimaryKey, _Categoria, _ListaPrecios, _Sucursal, _Almacen, _Total, "Articulos", True)
        End Function

        Public Function SaveDataSet(ByRef ds As System.Data.DataSet) As Integer Implements IDataClass.SaveDataSet
            Return Nothing
        End Function

        Public Function SaveRecord(ByRef PrimaryKey As String, ByRef ds As System.Data.DataSet) As Boolean Implements IDataClass.SaveRecord
            Return Nothing
        End Function

        ''' <summary>
        ''' The Sucursal argument is used rather than the stored _Sucursal, so the caller chooses
        ''' the branch on each call.
        ''' </summary>
        Public Function GetExistencias(ByVal Articulo As String, ByVal Sucursal As Integer, Cantidad As Integer) As System.Data.DataSet Implements IExistencias.GetExistencias
            Return Common.Inventory.Articulos.GetExistencias(Articulo, Sucursal, Cantidad)
        End Function

        ''' <summary>
        ''' The warehouse comes from the argument, which may differ from the one given to the
        ''' constructor.
        ''' </summary>
        Public Function GetKardex(ByVal Articulo As String, ByVal Almacen As String) As System.Data.DataSet Implements IExistencias.GetKardex
            Return Common.Inventory.Articulos.GetKardex(Articulo, Almacen)
        End Function

        ''' <summary>
        ''' Trade-in data is looked up by the given article and branch, independent of the stored
        ''' values.
        ''' </summary>
        Public Function GetTradeIn(ByVal Articulo As String, ByVal Sucursal As Integer) As System.Data.DataSet Implements ITradeIn.GetTradeIn
            Return Common.Inventory.Articulos.GetTradeIn(Articulo, Sucursal)
        End Function
    End Class

    Public Class RArticulo
        Implements IDataClass,
                   IExistencias, ITradeIn
        ''' <summary>
        ''' The type is written as proxy.pos because this file does not import the proxy namespace.
        ''' </summary>
        Private ws As proxy.pos
        Private _Almacen As String
        Private _ListaPrecios As Integer
        Private _Categoria As String
        Private _Sucursal As Integer
        Private _Total As Double
        ''' <summary>
        ''' The url comes first, followed by the same values that LArticulo takes.
        ''' </summary>
        Public Sub New(ByVal url As String, ByVal Almacen As String, ByVal ListaPrecios As Integer, ByVal Categoria As String, ByVal Sucursal As Integer, ByVal Total As Double)
            Try
                ws = New proxy.pos
                ws.Url = url
                _Almacen = Almacen
                _ListaPrecios = ListaPrecios
                _Categoria = Categoria
                _Sucursal = Sucursal
                _Total = Total
            Catch ex As Exception

            End Try
        End Sub
        Public Function GetDataSet(ByVal Criteria As String) As DataSet Implements IDataClass.GetDataSet
            Return ws.ArticulosGetDataSet(Criteria, _Almacen, _ListaPrecios)
        End Function
        Public Function GetRecord(ByVal PrimaryKey As String) As DataSet Implements IDataClass.GetRecord
            Return ws.ArticulosGetRecord(PrimaryKey, _Categoria, _ListaPrecios, _Sucursal, _Almacen, _Total)
        End Function


        Public Function SaveDataSet(ByRef ds As System.Data.DataSet) As Integer Implements IDataClass.SaveDataSet
            Return Nothing
        End Function

        Public Function SaveRecord(ByRef PrimaryKey As String, ByRef ds As System.Data.DataSet) As Boolean Implements IDataClass.SaveRecord
            Return Nothing
        End Function

        ''' <summary>
        ''' Forwards the per-call article, branch and quantity unchanged.
        ''' </summary>
        Public Function GetExistencias(ByVal Articulo As String, ByVal Sucursal As Integer, Cantidad As Integer) As System.Data.DataSet Implements IExistencias.GetExistencias
            Return ws.ArticulosGetExistencias(Articulo, Sucursal, Cantidad)
        End Function

        Public Function GetKardex(ByVal Articulo As String, ByVal Almacen As String) As System.Data.DataSet Implements IExistencias.GetKardex
            Return ws.ArticulosGetKardex(Articulo, Almacen)
        End Function

        Public Function GetTradeIn(ByVal Articulo As String, ByVal Sucursal As Integer) As System.Data.DataSet Implements ITradeIn.GetTradeIn
            Return ws.ArticulosGetTradeIn(Articulo, Sucursal)
        End Function
    End Class

End Namespace
