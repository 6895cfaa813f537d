''' <summary>
''' Edits a Jornada record through its embedded data control: the data source is loaded for the
''' primary key, Edit mode moves to the first row and sets a localized title, then the control is
''' bound and focused.
''' </summary>
Public NotInheritable Class JornadaDataForm
    Inherits DataForm

    Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
    End Sub

    Protected Overrides Sub StartEdition()
        DataControl = JornadaDataControl1
        With JornadaDataControl1
            .SetDataSource(PrimaryKey)
            Select Case EditMode
                Case DataFormEditMode.Edit
                    ' Only Edit mode moves to the first row and changes the title; other modes
                    ' keep the control's default position and the form's current title.
                    .CurrencyManager.Position = 0
                    Text = ControlApp.ControlApplication.AppResources.GetString("EditJornadas")
            End Select
            .EditMode = EditMode
            .SetBinding()
            ' Focus moves to the control only after binding.
            .Select()
        End With
    End Sub

End Class
