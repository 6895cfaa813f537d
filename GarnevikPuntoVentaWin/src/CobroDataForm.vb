''' <summary>
''' Hosts one data control for a record: StartEdition loads it by the form's primary key, positions
''' it, binds and focuses it, and one extra command re-checks the last transaction.
''' </summary>
Public NotInheritable Class CobroDataForm

#Region " Properties "

    ''' <summary>
    ''' Write-only: the value is passed straight to the embedded control, and the form keeps no copy
    ''' of it.
    ''' </summary>
    Public WriteOnly Property SaldoPuntos() As Double
        Set(ByVal Value As Double)
            Me.CobroDataControl1.SaldoPuntos = Value
        End Set
    End Property

#End Region

#Region " Methods "

    Protected Overrides Sub OnOtherCommandClick(ByVal key As String)

        Select Case key
            Case cmdFirstData.Key
                Me.CobroDataControl1.CheckLastTransaction()
        End Select

    End Sub

    Protected Overrides Sub StartEdition()
        Me.DataControl = Me.CobroDataControl1

        With Me.CobroDataControl1

            .SetDataSource(Me.PrimaryKey)

            Select Case Me.EditMode
                Case DataFormEditMode.AddNew
                    Me.Text = "Cobro Movimiento"
                Case DataFormEditMode.Edit
                    .CurrencyManager.Position = 0
                    Me.Text = "Cobro Movimiento"
            End Select

            .EditMode = Me.EditMode
            .SetBinding()
            .Select()

        End With
    End Sub

#End Region

End Class
