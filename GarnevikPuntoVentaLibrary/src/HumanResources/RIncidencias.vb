Imports Garnevik.PuntoVenta.Library.Common
Imports Garnevik.PuntoVenta.Library.Common.HumanResources

Namespace HumanResources

    ''' <summary>
    ''' Remote counterpart of LIncidencias. SaveRecord, GetFromOrigen and GetKardex return the same
    ''' fixed values as the local class.
    ''' </summary>
    Public Class RIncidencias
        Implements IDataClass
        Implements IMovimiento
        Implements IVacaciones

        ''' <summary>
        ''' Built once in the constructor and used by every member except SaveRecord, GetFromOrigen
        ''' and GetKardex, which answer without calling the service.
        ''' </summary>
        Private ws As proxy.pos

        Sub New(ByVal url As String)
            Try
                ws = New proxy.pos With {.Url = url}
            Catch ex As Exception
                ' Any error creating the proxy goes to the caller unchanged, so no instance exists
                ' without ws.
                Throw
            End Try
        End Sub

        Public Function GetDataSet(ByVal FilterCriteria As String) As DataSet Implements IDataClass.GetDataSet
            Return ws.IncidenciasGetDataSet(FilterCriteria)
        End Function

        Public Function GetRecord(ByVal PrimaryKey As String) As DataSet Implements IDataClass.GetRecord
            Return ws.IncidenciasGetRecord(PrimaryKey)
        End Function

        Public Function SaveDataSet(ByRef ds As DataSet) As Integer Implements IDataClass.SaveDataSet
            Return ws.IncidenciasSaveDataSet(ds)
        End Function

        Public Function SaveRecord(ByRef PrimaryKey As String, ByRef ds As DataSet) As Boolean Implements IDataClass.SaveRecord
            ' Records are saved only through SaveDataSet or SaveVacaciones; this returns False
            ' without touching its arguments.
            Return False
        End Function

        Public Function Cancel(ByVal ID As Integer, ByVal clv_usuario As Long, ByVal Motivo As String, ByRef mensaje As String) As Boolean Implements IMovimiento.Cancel
            ' ID, user and reason go to the service as given, and its Boolean result is returned
            ' unchanged.
            Return ws.IncidenciasCancelar(ID, clv_usuario, Motivo, mensaje)
        End Function

        Public Function GetFromOrigen(ByVal PrimaryKey As Integer) As Integer Implements IMovimiento.GetFromOrigen
            ' Returns -1 for every key, with no service call.
            Return -1
        End Function

        Public Function GetKardex(ByVal PrimaryKey As Integer) As DataSet Implements IMovimiento.GetKardex
            ' Returns Nothing for every key, so callers must check before reading tables from the
            ' result.
            Return Nothing
        End Function

        Public Function GetReporte(ByVal PrimaryKey As Integer) As DataSet Implements IMovimiento.GetReporte
            ' GetReporte is answered by the vacation report service call for this key.
            Return ws.IncidenciasGetReporteVacaciones(PrimaryKey)
        End Function

        ''' <summary>
        ''' OtorgaPuntos is neither sent nor set, so it keeps the caller's value, and Observaciones
        ''' goes to the service empty unless given.
        ''' </summary>
        Public Function Process(ByVal ID As Integer, ByRef mensaje As String, ByRef HasToPrint As Boolean, Optional ByRef OtorgaPuntos As Boolean = False, Optional ByVal Observaciones As String = "") As Common.Utilities.ProcessResult Implements IMovimiento.Process
            ' As in the local class, the third argument is fixed at False and HasToPrint is left
            ' as passed.
            Return ws.IncidenciasProcesar(ID, mensaje, False, Observaciones)
        End Function

        ''' <summary>
        ''' Sucursal and clv_usuario are not sent to the service.
        ''' </summary>
        Public Function Validate(ByVal ID As Integer, ByRef Mensaje As String, Optional ByVal Sucursal As Integer = 0, Optional ByVal clv_usuario As Long = -1) As Boolean _
                                    Implements IMovimiento.Validate
            ' The outcome depends only on ID; for example, calls with Sucursal 5 and Sucursal 0
            ' for the same ID send identical requests.
            Return ws.IncidenciasValidate(ID, Mensaje)
        End Function

        'VAcaciones
        Public Function SaveVacaciones(ByRef ds As DataSet) As Integer Implements IVacaciones.SaveVacaciones
            ' Vacation data goes through its own service call rather than IncidenciasSaveDataSet,
            ' and the service's Integer is returned as is.
            Return ws.VacacionesSaveDataSet(ds)
        End Function

    End Class

    ''' <summary>
    ''' Remote personnel. The branch is sent with each listing request but not with GetRecord.
    ''' </summary>
    Public Class RPersonal
        Implements IDataCatalog
        Implements IAsistencia

        Private ws As proxy.pos
        ''' <summary>
        ''' Starts at 0 and is replaced by the constructor; only GetDataSet sends it.
        ''' </summary>
        Private _Sucursal As Integer = 0

        Public Sub New(ByVal sucursal As Integer, ByVal url As String)
            Try
                ws = New proxy.pos With {.Url = url}
                _Sucursal = sucursal
            Catch ex As Exception
                ' Proxy errors go to the caller unchanged; _Sucursal is set only once ws exists.
                Throw
            End Try
        End Sub

        Public Function GetDataSet(ByVal FilterCriteria As String) As DataSet Implements IDataCatalog.GetDataSet
            ' The branch comes first, then the filter text, so every listing request carries the
            ' branch given at construction.
            Return ws.GetPersonalDataSet(_Sucursal, FilterCriteria)
        End Function

        Public Function GetRecord(ByVal PrimaryKey As String) As DataSet Implements IDataCatalog.GetRecord
            ' The key goes to the service as text; unlike LPersonal, it is not converted with CInt
            ' here.
            Return ws.GetPersonalRecord(PrimaryKey)
        End Function

        Public Function GetAsistenciasXFecha(ByVal fecha As Date, ByVal person As Integer) As DataSet Implements IAsistencia.GetAsistenciasXFecha
            ' Date and person key go to the service unchanged; the branch is not sent here either.
            Return ws.GetAsistenciaPersonalXFecha(fecha, person)
        End Function

    End Class

End Namespace
