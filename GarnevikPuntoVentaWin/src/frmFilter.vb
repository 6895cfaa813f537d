''' <summary>
''' Edits a Janus GridEX grid's filter in a modal dialog: the filter editor is bound to the grid,
''' and its condition goes to the grid's root table only when the dialog closes with OK.
''' </summary>
Public NotInheritable Class frmFilter

#Region " Windows Form Designer generated code "

    Friend Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Public Overloads Function ShowDialog(ByVal grid As Janus.Windows.GridEX.GridEX, ByVal parent As Form) As DialogResult
        Me.FilterEditor1.SourceControl = grid
        MyBase.ShowDialog(parent)
        ' Any other result, such as Cancel, leaves the grid's existing filter unchanged.
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            grid.RootTable.FilterCondition = Me.FilterEditor1.FilterCondition
        End If
        Return Me.DialogResult
    End Function

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        ControlApp.MainForm.VisualStyleManager1.AddControl(Me, True)
    End Sub

End Class
