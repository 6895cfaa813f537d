' Adds IExistencias and ITradeIn to the partial Articulos proxy class.
Imports System.Data.SqlClient

Namespace proxy


  Partial Public Class Articulos

    Implements Library.IExistencias,
            Library.ITradeIn

    ''' <summary>
    ''' Shadows the base method only to bind it to IDataClass.GetRecord, and forwards the key
    ''' unchanged.
    ''' </summary>
    Public Overridable Shadows Function GetRecord(PrimaryKey As String) As DataSet Implements Library.IDataClass.GetRecord
      Return MyBase.GetRecord(PrimaryKey)
    End Function

  End Class


End Namespace
