Imports Garnevik.PuntoVenta.Library
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.HumanResources

Namespace Library
    Public Class HumanResourcesFactoryTests

        ' IncidenciasDataControl saves an incident; IncidenciasGridEXView authorises it (validate, then process).
        <Fact>
        Public Sub IncidentIsSavedAndAuthorised()
            Dim incidencias As IDataClass = IncidenciasFactory.Create(Modo.Local, "")
            Dim ds As DataSet = incidencias.GetRecord("-1")
            Dim observaciones As String = Guid.NewGuid().ToString("N")
            Dim fila As DataRow = ds.Tables("Incidencias").NewRow()
            fila("ID") = -1
            fila("Sucursal") = 1
            fila("Personal") = 1
            fila("Concepto") = "Permiso personal"
            fila("Mov") = "Falta"
            fila("FechaEmision") = #1/15/2024#
            fila("Observaciones") = observaciones
            ds.Tables("Incidencias").Rows.Add(fila)
            incidencias.SaveDataSet(ds)
            Dim id As Integer = incidencias.GetDataSet("Observaciones = '" & observaciones & "'").Tables(0).Rows(0)("ID")

            Dim mensaje As String = ""
            Assert.True(CType(incidencias, IMovimiento).Validate(id, mensaje, 0, -1L), mensaje)
            Assert.Equal(ProcessResult.OK, CType(incidencias, IMovimiento).Process(id, mensaje, False, False, "Autorizada"))
            Assert.Equal("PROCESAR", incidencias.GetRecord(id).Tables("Incidencias").Rows(0)("Estatus"))
            Assert.False(CType(incidencias, IMovimiento).Validate(id, mensaje, 0, -1L))
        End Sub
    End Class
End Namespace
