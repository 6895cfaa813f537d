' Plain stand-in for the DigitalPersona fingerprint reader SDK (DPFP, DPFP.Gui, DPFP.Verification), a
' device. There is no reader: the enrollment and verification controls let the user present a finger
' by name (a prompt stands for the finger on the reader). The name, trimmed and without regard to
' case, makes the finger's FeatureSet and Template (a SHA-256 of the name); Verify says a feature set
' matches a template when both come from the same finger.
Imports System.Security.Cryptography
Imports System.Text

Namespace DPFP

    Public Class FeatureSet
        Friend ReadOnly Print As Byte()

        Friend Sub New(fingerName As String)
            Print = Template.PrintOf(fingerName)
        End Sub
    End Class

    Public Class Template
        Private Shared ReadOnly Header As Byte() = Encoding.ASCII.GetBytes("DPFPSTUB")
        Friend Print As Byte()

        Public Sub New()
        End Sub

        Friend Sub New(fingerName As String)
            Print = PrintOf(fingerName)
        End Sub

        Friend Shared Function PrintOf(fingerName As String) As Byte()
            Using sha As SHA256 = SHA256.Create()
                Return sha.ComputeHash(Encoding.UTF8.GetBytes(fingerName.Trim().ToUpperInvariant()))
            End Using
        End Function

        Public Sub Serialize(ByRef bytes As Byte())
            If Print Is Nothing Then Throw New InvalidOperationException("The template is empty.")
            bytes = Header.Concat(Print).ToArray()
        End Sub

        Public Sub DeSerialize(bytes As Byte())
            If bytes Is Nothing OrElse bytes.Length <> Header.Length + 32 OrElse Not bytes.Take(Header.Length).SequenceEqual(Header) Then
                Throw New ArgumentException("The data is not a fingerprint template.")
            End If
            Print = bytes.Skip(Header.Length).ToArray()
        End Sub
    End Class

End Namespace

Namespace DPFP.Verification

    Public Class Verification
        Public Class Result
            Public Property Verified As Boolean
        End Class

        Public Sub Verify(featureSet As Global.DPFP.FeatureSet, template As Global.DPFP.Template, ByRef result As Result)
            If result Is Nothing Then result = New Result
            result.Verified = featureSet IsNot Nothing AndAlso template IsNot Nothing AndAlso template.Print IsNot Nothing AndAlso featureSet.Print.SequenceEqual(template.Print)
        End Sub
    End Class

End Namespace

Namespace DPFP.Gui

    Public Enum EventHandlerStatus
        Success
        Failure
    End Enum

    Friend Module Reader
        ''' <summary>Stands for a finger on the reader: asks for the finger's name, "" when none is given.</summary>
        Friend Function AskFinger() As String
            Return Microsoft.VisualBasic.Interaction.InputBox("Nombre del dedo que se presenta al lector:", "Lector de huellas").Trim()
        End Function
    End Module

End Namespace

Namespace DPFP.Gui.Enrollment

    Public Class EnrollmentControl
        Inherits Windows.Forms.UserControl

        Private ReadOnly mFinger As New Windows.Forms.ComboBox With {.DropDownStyle = Windows.Forms.ComboBoxStyle.DropDownList, .Width = 120}
        Private ReadOnly mPresent As New Windows.Forms.Button With {.Text = "Presentar dedo", .AutoSize = True}
        Private ReadOnly mStatus As New Windows.Forms.Label With {.AutoSize = True}

        Public Property EnrolledFingerMask As Integer
        Public Property MaxEnrollFingerCount As Integer = 10
        Public Property ReaderSerialNumber As String = ""

        Public Event OnEnroll(Control As Object, FingerMask As Integer, Template As Global.DPFP.Template, ByRef EventHandlerStatus As EventHandlerStatus)

        Public Sub New()
            For n = 1 To 10
                mFinger.Items.Add("Dedo " & n)
            Next
            mFinger.SelectedIndex = 0
            Dim panel As New Windows.Forms.FlowLayoutPanel With {.Dock = Windows.Forms.DockStyle.Fill}
            panel.Controls.AddRange({mFinger, mPresent, mStatus})
            Controls.Add(panel)
            AddHandler mPresent.Click, AddressOf Present
        End Sub

        ''' <summary>Enrolls the named finger at the chosen position, unless the mask holds it already or is full.</summary>
        Private Sub Present(sender As Object, e As EventArgs)
            Dim mask = 1 << mFinger.SelectedIndex
            Dim enrolled = Convert.ToString(EnrolledFingerMask, 2).Count(Function(c) c = "1"c)
            If (EnrolledFingerMask And mask) <> 0 OrElse enrolled >= MaxEnrollFingerCount Then
                mStatus.Text = "Dedo ya enrolado o limite alcanzado"
                Return
            End If
            Dim finger = AskFinger()
            If finger = "" Then Return
            Dim status = EventHandlerStatus.Success
            RaiseEvent OnEnroll(Me, mask, New Global.DPFP.Template(finger), status)
            If status = EventHandlerStatus.Success Then EnrolledFingerMask = EnrolledFingerMask Or mask
            mStatus.Text = If(status = EventHandlerStatus.Success, "Huella enrolada", "Huella rechazada")
        End Sub
    End Class

End Namespace

Namespace DPFP.Gui.Verification

    Public Class VerificationControl
        Inherits Windows.Forms.UserControl

        Private ReadOnly mPresent As New Windows.Forms.Button With {.Text = "Huella", .Dock = Windows.Forms.DockStyle.Fill}

        Public Property Active As Boolean = True
        Public Property ReaderSerialNumber As String = ""

        Public Event OnComplete(Control As Object, FeatureSet As Global.DPFP.FeatureSet, ByRef EventHandlerStatus As EventHandlerStatus)

        Public Sub New()
            Controls.Add(mPresent)
            AddHandler mPresent.Click, AddressOf Present
        End Sub

        ''' <summary>With the control active, a named finger becomes a feature set handed to OnComplete.</summary>
        Private Sub Present(sender As Object, e As EventArgs)
            If Not Active Then Return
            Dim finger = AskFinger()
            If finger = "" Then Return
            Dim status = EventHandlerStatus.Success
            RaiseEvent OnComplete(Me, New Global.DPFP.FeatureSet(finger), status)
            mPresent.BackColor = If(status = EventHandlerStatus.Success, Color.LightGreen, Color.LightPink)
        End Sub
    End Class

End Namespace
