''' <summary>
''' Prepares the agent data control when editing starts: binds it to the PrimaryKey record, sets the
''' window title by mode, then applies bindings and gives it focus.
''' </summary>
Public NotInheritable Class AgentesDataForm
    Inherits DataForm

    Protected Overrides Sub StartEdition()
        DataControl = AgentesDataControl1
        With AgentesDataControl1
            .SetDataSource(PrimaryKey)
            Select Case EditMode
                Case DataFormEditMode.AddNew
                    Text = ControlApp.ControlApplication.AppResources.GetString("NewAgents")
                Case DataFormEditMode.Edit
                    ' Edit mode moves the currency manager to the first bound row.
                    .CurrencyManager.Position = 0
                    Text = ControlApp.ControlApplication.AppResources.GetString("EditAgents")
            End Select
            .EditMode = EditMode
            .SetBinding()
            .Select()
        End With
    End Sub
End Class
