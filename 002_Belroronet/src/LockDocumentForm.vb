' Locks or unlocks a range of documents chosen by Shamsi date range and code range. Both buttons
' send the same four box values to EditDocLock and differ only in the lock flag. EditDocLock
' passes them to DocumentCls.SetDocLock, and errors are shown through MyErrorMsgBox.
Imports PelvaVel

Public Class LockDocumentForm

    Private Sub SabtBtn_Click(sender As Object, e As EventArgs) Handles SabtBtn.Click

        Try
            EditDocLock(True, FromDateBox.ShamsiDate, ToDateBox.ShamsiDate, FromCodeBox.EditValue, ToCodeBox.EditValue)
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try

    End Sub

    Private Sub EditDocLock(Lock As Boolean, FromDate As String, ToDate As String, FromCode As Integer, ToCode As Integer)
        Try
            ' The success message runs only if SetDocLock returns without throwing.
            DocumentCls.SetDocLock(Lock, FromDate, ToDate, FromCode, ToCode)

            MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")

        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub


    Private Sub LockDocumentForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            ' Same call as SabtBtn_Click, but with False as the lock flag.
            EditDocLock(False, FromDateBox.ShamsiDate, ToDateBox.ShamsiDate, FromCodeBox.EditValue, ToCodeBox.EditValue)
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try

    End Sub
    Public Sub CustomShow()
        ' Shows a new instance rather than this one; Using disposes it after the dialog closes.
        Using LockDocument As New LockDocumentForm
            LockDocument.CenterToScreen()
            LockDocument.ShowDialog()
        End Using
    End Sub

End Class
