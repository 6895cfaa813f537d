Imports Garnevik.PuntoVenta.Library.Common
Imports Garnevik.PuntoVenta.Library.Common.HumanResources

Namespace HumanResources 

    ''' <summary>
    ''' Callers receive IDataClass and do not see whether they got LJornadas, which works through
    ''' the shared Jornadas and DetalleJornada helpers, or RJornadas, which goes through the service
    ''' proxy.
    ''' </summary>
    Public Class JornadasFactory

        ''' <summary>
        ''' Same mode selection as the other factories: blank URL throws in WebService mode, unknown
        ''' modes return Nothing.
        ''' </summary>
        Public Shared Function Create(ByVal OperationMode As Common.Utilities.OperationMode, ByVal url As String) As IDataClass
            Select Case OperationMode
                Case Common.Utilities.OperationMode.Standalone
                    ' Standalone ignores url entirely, so it may be blank or any text in this
                    ' mode.
                    Return New LJornadas()
                Case Common.Utilities.OperationMode.WebService
                    ' url must not be Nothing here, since Trim on Nothing throws before the blank
                    ' check runs; text made only of spaces counts as blank.
                    If url.Trim = "" Then Throw New Exception("Para el modo remoto se debe de establecer una URL válida")
                    Return New RJornadas(url)
                Case Else
                    Return Nothing
            End Select
        End Function

    End Class

    Public Class LJornadas
        Implements IDataClass

        Public Sub New()

        End Sub

        Public Function GetDataSet(ByVal FilterCriteria As String) As DataSet Implements IDataClass.GetDataSet
            Return Jornadas.GetTableDataSet(FilterCriteria, "Jornada", True)
        End Function

        Public Function GetRecord(ByVal PrimaryKey As String) As DataSet Implements IDataClass.GetRecord
            ' The record DataSet holds the Jornada row plus its DetalleJornada rows for the same
            ' key.
            Dim ds As DataSet = Jornadas.GetRecord(PrimaryKey, "Jornada", True)
            ' This adds the detail rows into ds in place, so it has to run after
            ' Jornadas.GetRecord has created ds.
            DetalleJornada.GetTableDataSet(ds, PrimaryKey, "DetalleJornada")
            Return ds
        End Function

        ''' <summary>
        ''' The header table is saved before the detail table. The value returned is
        ''' DetalleJornada.Save's.
        ''' </summary>
        Public Function SaveDataSet(ByRef ds As DataSet) As Integer Implements IDataClass.SaveDataSet
            Dim id As Integer
            id = Jornadas.Save(ds, "Jornada")
            Return DetalleJornada.Save(ds, "DetalleJornada")
        End Function

        ''' <summary>
        ''' Saving goes only through SaveDataSet; this returns False and leaves PrimaryKey and ds
        ''' untouched.
        ''' </summary>
        Public Function SaveRecord(ByRef PrimaryKey As String, ByRef ds As DataSet) As Boolean Implements IDataClass.SaveRecord
            Return False
        End Function

    End Class

    Public Class RJornadas
        Implements IDataClass

        ''' <summary>
        ''' Created once in the constructor and shared by every call, each of which is one service
        ''' request.
        ''' </summary>
        Private ws As proxy.pos

        Sub New(ByVal url As String)
            Try
                ws = New proxy.pos With {.Url = url}
            Catch ex As Exception
                ' Any error while creating the proxy reaches the factory's caller unchanged, and
                ' no half-built object is returned.
                Throw
            End Try
        End Sub

        Public Function GetDataSet(ByVal FilterCriteria As String) As DataSet Implements IDataClass.GetDataSet
            ' FilterCriteria goes to the service as given; no table name is chosen here, unlike
            ' LJornadas.
            Return ws.JornadasGetDataSet(FilterCriteria)
        End Function

        Public Function GetRecord(ByVal PrimaryKey As String) As DataSet Implements IDataClass.GetRecord
            Return ws.JornadasGetRecord(PrimaryKey)
        End Function

        Public Function SaveDataSet(ByRef ds As DataSet) As Integer Implements IDataClass.SaveDataSet
            ' The service saves header and detail in one call.
            Return ws.JornadasSaveDataSet(ds)
        End Function

        Public Function SaveRecord(ByRef PrimaryKey As String, ByRef ds As DataSet) As Boolean Implements IDataClass.SaveRecord
            ' Same fixed result as LJornadas.SaveRecord, with no service call made.
            Return False
        End Function


    End Class

End Namespace
