' Stand-in for the Aspose.BarCode members that 002 Ventas.GenerarQRCode calls. The QR symbol is drawn
' by the QRCoder package. License.SetLicense is the product's licence check: no key exists for it, so
' it refuses every call.
Imports System.Drawing
Imports System.IO
Imports QRCoder

Namespace Aspose.BarCode

    Public Class License
        Public Sub SetLicense(licenseName As String)
            Throw New InvalidOperationException("Aspose.BarCode: the license '" & licenseName & "' is not valid.")
        End Sub
    End Class

    Public Enum Symbology
        QR
    End Enum

    Public Enum QRErrorLevel
        LevelL
        LevelM
        LevelQ
        LevelH
    End Enum

    Public Enum CodeLocation
        Below
        Above
        None
    End Enum

    Public Class BarCodeBuilder
        Public Property SymbologyType As Symbology = Symbology.QR
        Public Property QRErrorLevel As QRErrorLevel = QRErrorLevel.LevelL
        Public Property CodeLocation As CodeLocation = CodeLocation.Below
        Public Property CodeText As String = ""

        Public ReadOnly Property BarCodeImage As Image
            Get
                Using generator As New QRCodeGenerator()
                    Dim level As QRCodeGenerator.ECCLevel = CType([Enum].Parse(GetType(QRCodeGenerator.ECCLevel), QRErrorLevel.ToString().Substring(5)), QRCodeGenerator.ECCLevel)
                    Using data As QRCodeData = generator.CreateQrCode(CodeText, level)
                        Dim png As Byte() = New PngByteQRCode(data).GetGraphic(4)
                        Return Image.FromStream(New MemoryStream(png))
                    End Using
                End Using
            End Get
        End Property
    End Class
End Namespace
