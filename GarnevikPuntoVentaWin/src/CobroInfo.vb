''' <summary>
''' Holds one payment: an amount, a payment-method string and a reference, all set by the
''' constructor.
''' </summary>
Public Class CobroInfo
    Public Importe As Double = 0.0
    Public FormaCobro As String = String.Empty
    Public Referencia As String = String.Empty

    Sub New(ByVal importe As Double, ByVal formacobro As String, ByVal referencia As String)
        Me.Importe = importe
        Me.FormaCobro = formacobro
        Me.Referencia = referencia
    End Sub

End Class
