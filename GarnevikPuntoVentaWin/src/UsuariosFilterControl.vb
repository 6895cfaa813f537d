' Fills this filter control's user-group combo with the group table, fetched with the filter
' "1=1", after the base combos load.
Imports Garnevik.PuntoVenta.Library
Imports Garnevik.PuntoVenta.Library.Common
Imports Garnevik.PuntoVenta.Library.Catalogs


Public NotInheritable Class UsuariosFilterControl

    Public Overrides Sub LoadCombos()
        MyBase.LoadCombos()

        ' The factory builds the group data object from the saved operation mode and web service
        ' URL.
        Dim data As IDataClass = Library.Configuration.GrupoUsuarioFactory.Create(My.Settings.OperationMode, My.Settings.WebServiceURL)

        With ControlApplication.Catalogos
            ' The table name, value column and display column all come from one configuration
            ' entry.
            LoadCombo(cmbGruposUsuario, data.GetDataSet("1=1").Tables(Library.Common.Configuration.GruposUsuario.TableName), _
                      Library.Common.Configuration.GruposUsuario.ValueMember, Library.Common.Configuration.GruposUsuario.DisplayMember)

        End With
    End Sub

End Class
