' Saves each DataTable row's image bytes as a .jpg file in a folder, raising ProgressChanged with
' the zero-based row index before each row; any exception stops the loop and returns False.
Imports System.Data

Public Class EShopService
    Public ReadOnly _userName, _path As String
    Public Event ProgressChanged(ByVal position As Integer)

    Public Sub New()
    End Sub
    Public Sub New(path As String, userName As String)
        _userName = userName
        _path = path
    End Sub
    Public Function ConvertImageToFile(dt As DataTable) As Boolean
        Try
            Dim imageBytes As Byte()
            Dim code As Integer
            Dim i As Integer = 0
            For Each r As DataRow In dt.Rows
                RaiseEvent ProgressChanged(i)
                i += 1
                ' Null images skip the write.
                imageBytes = If(IsDBNull(r!Images), Nothing, r!Images)
                code = r!Fk_GoodSysCode
                If imageBytes IsNot Nothing Then
                    System.IO.File.WriteAllBytes(String.Format("{0}\{1}_{2}.jpg", _path, _userName, code), imageBytes)
                End If
            Next
            Return True
        Catch
            Return False
        End Try
    End Function

End Class
