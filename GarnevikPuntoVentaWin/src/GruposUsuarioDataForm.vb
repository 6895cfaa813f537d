' Connects the inherited edit flow to the embedded user-group control, loading its data by the
' form's primary key and choosing the window title from application resources according to the
' edit mode.
Imports Garnevik.PuntoVenta.Library.Common.CoreData

Public Class GruposUsuarioDataForm
    Inherits DataForm

    Protected Overrides Sub StartEdition()
        Me.DataControl = Me.GruposUsuarioDataControl1

        With Me.GruposUsuarioDataControl1
            .SetDataSource(Me.PrimaryKey)

            Select Case Me.EditMode
                Case DataFormEditMode.AddNew

                    Me.Text = ControlApp.ControlApplication.AppResources.GetString("NewUserGroups")
                Case DataFormEditMode.Edit
                    ' Moves to the first row of the source loaded just above, so the record being
                    ' edited is current before binding.
                    .CurrencyManager.Position = 0

                    Me.Text = ControlApp.ControlApplication.AppResources.GetString("EditUserGroups")
            End Select

            .EditMode = Me.EditMode
            .SetBinding()

            .Select()

        End With

    End Sub

End Class
