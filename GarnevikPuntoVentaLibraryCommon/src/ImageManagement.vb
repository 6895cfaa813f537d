Imports System.IO
Imports System.Drawing

''' <summary>
''' Class to manage image format from db
''' </summary>
''' <remarks></remarks>
Public Class ImageManagement

    ''' <summary>
    ''' Gets bitmap from byte
    ''' </summary>
    ''' <param name="foto">Byte</param>
    ''' <returns>Bitmap</returns>
    ''' <remarks></remarks>
    Public Shared Function GetImageFromByte(foto As Byte()) As Bitmap

        ' Null or non-image bytes return Nothing instead of throwing.
        Try
            Dim data As Byte() = foto
            Dim ms As New MemoryStream(data)
            ' The stream stays open: a Bitmap built from a stream needs it for the bitmap's
            ' lifetime.
            Return New Bitmap(CType(ms, Stream))
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Gets bitmap and byte of image from path
    ''' </summary>
    ''' <param name="path">Path of image</param>
    ''' <param name="foto">Byte of image</param>
    ''' <returns>Bitmap</returns>
    ''' <remarks></remarks>
    Public Shared Function GetImageFromPath(path As String, ByRef foto As Byte()) As Bitmap

        Try
            Dim fs As New FileStream(path, FileMode.Open, FileAccess.Read)
            Dim file As New FileInfo(path)
            Dim numBytes As Long = Convert.ToInt32(file.Length)

            Dim data As Byte() = New Byte(numBytes - 1) {}

            fs.Read(data, 0, numBytes)
            fs.Close()

            ' foto is assigned only after the read; earlier failures leave the caller's array
            ' unchanged.
            foto = data

            Dim ms As New MemoryStream(data)
            Return New Bitmap(CType(ms, Stream))
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Returns bitmap from base64 string.
    ''' </summary>
    ''' <param name="sigdata">Base64 image</param>
    ''' <returns>bitmap</returns>
    ''' <remarks></remarks>
    Public Shared Function GetImageFromBase64(sigdata As String) As Bitmap

        ' Decoding sits outside any Try, so malformed base64 throws a FormatException.
        Return GetImageFromByte(Convert.FromBase64String(sigdata))

    End Function

End Class
