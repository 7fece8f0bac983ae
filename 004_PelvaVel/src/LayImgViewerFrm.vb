' Shows a dialog for browsing, one at a time, the .bmp files in one folder whose names start with
' a given prefix. CustomShow builds a new form, gives it the file list and loads the first image
' before showing it modally. ShowNextImg and ShowPrevImg move CurrentImgIndex, clamp it to the
' list and swap the picture, disposing of the image they replace.
Imports System.IO

''' <summary>
''' نمایش تصاویر توسط کاربر
''' </summary>
Public Class LayImgViewerFrm
    Private PicList() As String
    ''' <summary>
    ''' -1 means nothing is shown yet, so the first ShowNextImg call lands on index 0.
    ''' </summary>
    Private CurrentImgIndex As Integer = -1
    Private Sub CancelBtn_Click(sender As Object, e As EventArgs) Handles CancelBtn.Click
    End Sub

    Private Sub LayImgViewerFrm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
    Public Sub CustomShow(Path As String, FileInitial As String)
        Try
            Dim List() As String = IO.Directory.GetFiles(Path, FileInitial & "*.bmp", SearchOption.TopDirectoryOnly)
            If List.Length = 0 Then
                Exit Sub
            End If
            Using frm As New LayImgViewerFrm
                frm.PicList = List
                frm.ShowNextImg()
                frm.PrevBtn.Enabled = False
                frm.ShowDialog()
                ' Image.FromFile keeps the file open until the image is disposed.
                If frm.IMG.Image IsNot Nothing Then frm.IMG.Image.Dispose()
            End Using
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicFunctions.EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub
    Private Sub ShowNextImg()
        CurrentImgIndex += 1
        ' Clamps at the last file: with 3 files, index 2 stays 2 and Next is disabled.
        If CurrentImgIndex >= PicList.Length Then CurrentImgIndex = PicList.Length - 1
        Dim OldImg As System.Drawing.Image = IMG.Image
        IMG.Image = System.Drawing.Image.FromFile(PicList(CurrentImgIndex))
        If OldImg IsNot Nothing Then OldImg.Dispose()
        NextBtn.Enabled = Not (CurrentImgIndex = PicList.Length - 1)
    End Sub
    Private Sub ShowPrevImg()
        CurrentImgIndex -= 1
        If CurrentImgIndex < 0 Then CurrentImgIndex = 0
        Dim OldImg As System.Drawing.Image = IMG.Image
        IMG.Image = System.Drawing.Image.FromFile(PicList(CurrentImgIndex))
        If OldImg IsNot Nothing Then OldImg.Dispose()
        PrevBtn.Enabled = CurrentImgIndex > 0
    End Sub
End Class
