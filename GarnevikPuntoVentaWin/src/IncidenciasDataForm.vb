''' <summary>
''' Loads one record into its data control by primary key, titles the form from resources according
''' to edit mode, then sets the mode, binds and focuses the control.
''' </summary>
Public NotInheritable Class IncidenciasDataForm
    Protected Overrides Sub StartEdition()

        Me.DataControl = Me.IncidenciasDataControl1

        With Me.IncidenciasDataControl1

            .SetDataSource(Me.PrimaryKey)

            Select Case Me.EditMode
                Case Garnevik.PuntoVenta.Win.DataFormEditMode.AddNew
                    Me.Text = ControlApp.ControlApplication.AppResources.GetString("NewIncidencia")
                Case Garnevik.PuntoVenta.Win.DataFormEditMode.Edit
                    .CurrencyManager.Position = 0
                    Me.Text = ControlApp.ControlApplication.AppResources.GetString("EditIncidencias")
                    ' Printing is turned on here only in Edit mode; AddNew leaves the print
                    ' command as it was.
                    Me.mCanPrint = True
                    Me.cmdPrint.Enabled = Janus.Windows.UI.InheritableBoolean.True
            End Select

            .EditMode = Me.EditMode
            .SetBinding()
            .Select()

        End With

    End Sub
End Class
