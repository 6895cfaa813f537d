Imports Garnevik.PuntoVenta.Library.Common.Catalogs

''' <summary>
''' Filter panel of the incidents: employee, concept, status, issue dates and remarks; the fields
''' are set up in the designer file.
''' </summary>
Public NotInheritable Class IncidenciasFilterControl
    Inherits FilterControl

    Public Overrides Sub LoadCombos()
        MyBase.LoadCombos()

        With ControlApp.ControlApplication.Catalogos
            ControlApp.LoadCombo(cmbConcepto, .GetCatalog(CatalogoEnum.ConceptosAsistencia), Conceptos.ValueMember, Conceptos.DisplayMember)
            ControlApp.LoadCombo(cmbEstatus, .GetCatalog(CatalogoEnum.Estatus), Estatus.ValueMember, Estatus.DisplayMember)
        End With
    End Sub

End Class
