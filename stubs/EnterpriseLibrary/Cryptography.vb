' Stand-in for Enterprise Library's Cryptography block: an unsalted hash provider, so that equal
' passwords give equal hashes (Base64 of the hash of the UTF-16 text).
Imports System.Security.Cryptography
Imports System.Text

Namespace Microsoft.Practices.EnterpriseLibrary.Security.Cryptography
    Public NotInheritable Class Cryptographer
        Private Sub New()
        End Sub

        Public Shared Function CreateHash(hashInstance As String, plaintext As String) As String
            If hashInstance <> "SHA1Managed" Then Throw New ArgumentException("Unknown hash provider: " & hashInstance)
            Using provider As New SHA1Managed()
                Return Convert.ToBase64String(provider.ComputeHash(Encoding.Unicode.GetBytes(plaintext)))
            End Using
        End Function
    End Class
End Namespace
