''' <summary>
''' The print preview of a view's or a grid's document, shown beside its owner.
''' </summary>
Public Class frmPrintPreview
    Inherits System.Windows.Forms.PrintPreviewDialog

    Public Overloads Sub Show(ByVal document As System.Drawing.Printing.PrintDocument, ByVal owner As System.Windows.Forms.IWin32Window)
        Me.Document = document
        MyBase.Show(owner)
    End Sub

End Class
