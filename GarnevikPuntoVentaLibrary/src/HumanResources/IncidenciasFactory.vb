' Chooses between local and web-service implementations of incident and personnel data according
' to the operation mode, and also holds the local implementations. Each factory returns a local
' class for Standalone, a remote class built with the URL for WebService, and Nothing for any
' other mode. The local classes keep no state beyond a branch number. They hand their work to
' shared helpers in Common.HumanResources, passing the fixed table names "Incidencias" and
' "Personal".
Imports Garnevik.PuntoVenta.Library.Common
Imports Garnevik.PuntoVenta.Library.Common.HumanResources

Namespace HumanResources

    Public Class IncidenciasFactory

        ''' <summary>
        ''' A URL that is empty or only whitespace throws before the remote object is built;
        ''' Standalone ignores url entirely.
        ''' </summary>
        Public Shared Function Create(ByVal OperationMode As Common.Utilities.OperationMode, ByVal url As String) As IDataClass
            Select Case OperationMode
                Case Common.Utilities.OperationMode.Standalone
                    Return New LIncidencias()
                Case Common.Utilities.OperationMode.WebService
                    If url.Trim = "" Then Throw New Exception("Para el modo remoto se debe de establecer una URL válida")
                    Return New RIncidencias(url)
                Case Else
                    Return Nothing
            End Select
        End Function

    End Class

    Public Class PersonalFactory

        ''' <summary>
        ''' Uses the same selection as IncidenciasFactory.Create. The branch number goes to
        ''' whichever implementation is chosen, and the URL check applies only to WebService.
        ''' </summary>
        Public Shared Function Create(ByVal OperationMode As Common.Utilities.OperationMode, ByVal url As String, ByVal sucursal As Integer) As IDataCatalog
            Select Case OperationMode
                Case Common.Utilities.OperationMode.Standalone
                    Return New LPersonal(sucursal)
                Case Common.Utilities.OperationMode.WebService
                    If url.Trim = "" Then Throw New Exception("Para el modo remoto se debe de establecer una URL válida")
                    Return New RPersonal(sucursal, url)
                Case Else
                    Return Nothing
            End Select
        End Function

     End Class

#Region "Clases de negocio"

    ''' <summary>
    ''' Local incident implementation; each method that reaches the data passes the fixed table name
    ''' "Incidencias" to the shared Incidencias or Vacaciones helpers.
    ''' </summary>
    Public Class LIncidencias
        Implements IDataClass
        Implements IMovimiento
        Implements IVacaciones

        Public Sub New()
        End Sub

        Public Function GetDataSet(ByVal FilterCriteria As String) As DataSet Implements IDataClass.GetDataSet
            Return Incidencias.GetTableDataSet(FilterCriteria, "Incidencias", False)
        End Function

        Public Function GetRecord(ByVal PrimaryKey As String) As DataSet Implements IDataClass.GetRecord
            Return Incidencias.GetRecord(PrimaryKey, "Incidencias", True)
        End Function

        Public Function SaveDataSet(ByRef ds As DataSet) As Integer Implements IDataClass.SaveDataSet
            Return Incidencias.Save(ds, "Incidencias")
        End Function

        Public Function SaveRecord(ByRef PrimaryKey As String, ByRef ds As DataSet) As Boolean Implements IDataClass.SaveRecord
            Return False
        End Function

        Public Function Cancel(ByVal ID As Integer, ByVal clv_usuario As Long, ByVal Motivo As String, ByRef mensaje As String) As Boolean Implements IMovimiento.Cancel
            Return Incidencias.Cancelar(ID, clv_usuario, Motivo, mensaje)
        End Function

        Public Function GetFromOrigen(ByVal PrimaryKey As Integer) As Integer Implements IMovimiento.GetFromOrigen
            Return -1
        End Function

        Public Function GetKardex(ByVal PrimaryKey As Integer) As DataSet Implements IMovimiento.GetKardex
            Return Nothing
        End Function

        Public Function GetReporte(ByVal PrimaryKey As Integer) As DataSet Implements IMovimiento.GetReporte
            ' The report for an incident key is the vacation report for that key.
            Return Incidencias.GetReporteVacaciones(PrimaryKey, "Incidencias", True)
        End Function

        Public Function Process(ByVal ID As Integer, ByRef mensaje As String, ByRef HasToPrint As Boolean, Optional ByRef OtorgaPuntos As Boolean = False, Optional ByVal Observaciones As String = "") As Common.Utilities.ProcessResult Implements IMovimiento.Process
            ' ID, mensaje and Observaciones are forwarded to IncidenciaProcesar with False as its
            ' third argument, and its ProcessResult is returned as is.
            Return Incidencias.IncidenciaProcesar(ID, mensaje, False, Observaciones)
        End Function

        Public Function Validate(ByVal ID As Integer, ByRef Mensaje As String, Optional ByVal Sucursal As Integer = 0, Optional ByVal clv_usuario As Long = -1) As Boolean _
                                    Implements IMovimiento.Validate
            Return Incidencias.Validate(ID, Mensaje)
        End Function

        Public Function SaveVacaciones(ByRef ds As DataSet) As Integer Implements IVacaciones.SaveVacaciones
            ' Vacation data is saved through the Vacaciones helper, under the same "Incidencias"
            ' table name.
            Return Common.HumanResources.Vacaciones.Save(ds, "Incidencias")
        End Function

    End Class

    Public Class LPersonal
        Implements IDataCatalog
        Implements IAsistencia

        ''' <summary>
        ''' Branch number fixed at construction; it scopes every list query made by GetDataSet.
        ''' </summary>
        Private _Sucursal As Integer = 0

        Public Sub New(ByVal Sucursal As Integer)
            _Sucursal = Sucursal
        End Sub

        Public Function GetDataSet(ByVal FilterCriteria As String) As DataSet Implements IDataCatalog.GetDataSet
            Return Personal.GetTableDataSet(_Sucursal, FilterCriteria, "Personal", True)
        End Function

        Public Function GetRecord(ByVal PrimaryKey As String) As DataSet Implements IDataCatalog.GetRecord
            Dim ds As DataSet = Personal.GetRecord(PrimaryKey, "Personal", True)
            ' The record DataSet is passed to the GetTableDataSet overload along with the key
            ' converted by CInt, so whatever that call adds comes back with the record. A key that
            ' is not numeric makes CInt throw.
            Personal.GetTableDataSet(ds, CInt(PrimaryKey), "", "Personal", True)
            Return ds
        End Function

        Public Function GetAsistenciasXFecha(ByVal fecha As Date, ByVal person As Integer) As DataSet Implements IAsistencia.GetAsistenciasXFecha
            ' Delegates the date and person key to the shared helper; the branch number plays no
            ' part here.
            Return Common.HumanResources.Personal.GetAsistenciasXFecha(fecha, person)
        End Function

    End Class

#End Region

End Namespace
