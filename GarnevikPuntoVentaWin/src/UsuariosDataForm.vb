' Runs the same setup for the users control: it loads data by primary key, titles the window per
' edit mode, then binds the control and gives it focus.
Imports Garnevik.PuntoVenta.Library.Common.CoreData

Public Class UsuariosDataForm
    Inherits DataForm

    Protected Overrides Sub StartEdition()
        Me.DataControl = Me.UsuariosDataControl1

        With Me.UsuariosDataControl1
            .SetDataSource(Me.PrimaryKey)

            Select Case Me.EditMode
                Case DataFormEditMode.AddNew

                    Me.Text = ControlApp.ControlApplication.AppResources.GetString("NewUsers")
                Case DataFormEditMode.Edit
                    ' This must come after SetDataSource, which fills the source; add mode leaves
                    ' the position unchanged.
                    .CurrencyManager.Position = 0

                    Me.Text = ControlApp.ControlApplication.AppResources.GetString("EditUseres")
            End Select

            .EditMode = Me.EditMode
            .SetBinding()

            .Select()

        End With

    End Sub

End Class
