''' <summary>
''' Prepares its data control for editing by loading data for the form's primary key, setting a
''' resource title by edit mode, then binding and focusing the control; the email command is passed
''' to the control.
''' </summary>
Public NotInheritable Class InventarioCiclicoDataForm

#Region " Methods "

    Protected Overrides Sub StartEdition()
        Me.DataControl = Me.InventarioCiclicoDataControl1

        With Me.InventarioCiclicoDataControl1

            .SetDataSource(Me.PrimaryKey)

            Select Case Me.EditMode
                Case DataFormEditMode.AddNew
                    Me.Text = ControlApp.ControlApplication.AppResources.GetString("NewCicleInventory")
                Case DataFormEditMode.Edit
                    ' Edit mode starts on the first row of the loaded data.
                    .CurrencyManager.Position = 0
                    Me.Text = ControlApp.ControlApplication.AppResources.GetString("EditCicleInventory")
            End Select

            .EditMode = Me.EditMode
            .SetBinding()
            .Select()

        End With
    End Sub

    Protected Overrides Sub OnOtherCommandClick(ByVal key As String)

        Select Case key
            Case Me.cmdEmail.Key
                Me.InventarioCiclicoDataControl1.OnEmailCommand()

        End Select

    End Sub

#End Region

End Class
