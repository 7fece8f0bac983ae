Imports System.IO
Imports System.Drawing.Imaging

Public Class Convertors
    Public Shared Function ArrayByteToImage(ArrayByte() As Byte)

        ' The stream stays open while the returned image uses it, as Image.FromStream requires.
        Dim ms As New MemoryStream(ArrayByte)
        Return Image.FromStream(ms)

    End Function

    Public Shared Function Base64StringToImage(base64String As String) As Image
        ' The stream is never disposed, so it stays open while the returned image uses it, as
        ' Image.FromStream requires.
        Dim ms As MemoryStream = Nothing
        Try
            Dim bytes() As Byte = Convert.FromBase64String(base64String)
            ms = New MemoryStream(bytes)
            Dim Img = Image.FromStream(ms)
            Threading.Thread.Sleep(1000)
            Return Img
        Catch ex As Exception
            Throw ex
        Finally
            If ms IsNot Nothing Then
            End If
        End Try
    End Function

    Public Shared Function ImageToBase64String(image As Image) As String
        Dim ImgStr As String = ""
        Dim ms As New MemoryStream()
        Try
            ' RawFormat keeps the image's own encoding, so the Base64 text holds the same file
            ' format as the source. Images made in memory have no file format and are saved as PNG.
            image.Save(ms, If(image.RawFormat.Guid = ImageFormat.MemoryBmp.Guid, ImageFormat.Png, image.RawFormat))
            Dim imageBytes() As Byte = ms.ToArray()
            ImgStr = Convert.ToBase64String(imageBytes)
            Return ImgStr
        Catch ex As Exception
            Throw ex
        Finally
            If ms IsNot Nothing Then
            End If
        End Try
    End Function

    ''' <summary>
    ''' Any download or network failure returns an empty string instead of throwing, so callers must
    ''' check for it.
    ''' </summary>
    Public Async Function ConvertImageLinkToBase64String(imageUrl As String) As Task(Of String)
        Dim _Byte As Byte()
        Dim _Base64String As String
        Dim _Ex As Exception

        Using Http As New System.Net.Http.HttpClient
            Try
                _Byte = Await Http.GetByteArrayAsync(imageUrl)
                _Base64String = Convert.ToBase64String(_Byte)
                Return _Base64String
            Catch ex As Exception
                _Ex = ex
                Return ""
            End Try
        End Using

    End Function

End Class
