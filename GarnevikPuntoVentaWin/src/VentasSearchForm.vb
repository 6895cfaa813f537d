''' <summary>
''' Picks one of the sales movements the caller hands in (credit notes of a customer); Total is the
''' Total column of the picked movement.
''' </summary>
Public Class VentasSearchForm

    Private mTotal As Decimal

    Public ReadOnly Property Total() As Decimal
        Get
            Return mTotal
        End Get
    End Property

    Protected Overrides Function GetSelectedItem() As Boolean
        If Not MyBase.GetSelectedItem() Then Return False
        mTotal = CDec(GridEX.SelectedItems(0).GetRow().Cells("Total").Value)
        Return True
    End Function

End Class
