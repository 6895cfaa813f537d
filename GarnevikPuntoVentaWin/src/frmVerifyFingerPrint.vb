' Dialog that checks a captured fingerprint against templates stored in a caller-supplied DataSet.
' The caller sets dsFingerPrint, TipoTableName and PrimaryKeyName before capture completes. On the
' first matching row the form copies that row's key into PrimaryKey and closes with OK. Otherwise
' it shows a mismatch message and stays open, and Cancel closes it with Cancel.
Imports DPFP
Imports Garnevik.PuntoVenta.Library

Public NotInheritable Class frmVerifyFingerPrint

#Region " Constructor "
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub
#End Region

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Public PrimaryKeyName As String = String.Empty
    Public Property dsFingerPrint As DataSet
    Public TipoTableName As String = String.Empty
    Public PrimaryKey As String = String.Empty

    Private Sub VerificationControl1_OnComplete(ByVal Control As Object, ByVal FeatureSet As FeatureSet, ByRef EventHandlerStatus As Gui.EventHandlerStatus) Handles VerificationControl1.OnComplete
        ' Rows are tried in table order and the handler returns at the first match, so if two rows
        ' match, the earlier one wins.
        For Each drFingerPrint As DataRow In dsFingerPrint.Tables(TipoTableName).Rows
            If Not IsDBNull(drFingerPrint("fingerprint")) Then
                Dim Verificator As New DPFP.Verification.Verification
                Dim Result As New DPFP.Verification.Verification.Result

                Dim bytes1() As Byte = Nothing
                ' Templates are stored as Base64 text; rows with DBNull in this column are
                ' skipped.
                bytes1 = System.Convert.FromBase64String(CType(drFingerPrint.Item("fingerprint"), String))

                Dim Template As New DPFP.Template
                Template.DeSerialize(bytes1)


                Verificator.Verify(FeatureSet, Template, Result)

                If Result.Verified Then
                    PrimaryKey = drFingerPrint.Item(PrimaryKeyName)

                    EventHandlerStatus = Gui.EventHandlerStatus.Success
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                    Return
                End If
            End If
        Next
        ' Reached only when no row verified, including when the table is empty.
        lblResult.ForeColor = Color.Red
        lblResult.Text = "La huella digital no coincide con lo que se tiene registrado en sistema"

        EventHandlerStatus = Gui.EventHandlerStatus.Failure

    End Sub
End Class
