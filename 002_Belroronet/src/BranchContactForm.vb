' Loads an account's branch contacts through a stored procedure and shows them in a modal grid;
' the shared loader also works on its own.
Imports DevExpress.Utils.Frames
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraPrinting
Imports PelvaVel

Public Class BranchContactForm
    Public Shared Sub CustomShow(Optional PersonCode As Integer = Nothing)
        Dim frm As New BranchContactForm
        Try
            ' Nothing for an Integer is 0, so a code of 0 skips loading and showing.
            If PersonCode = Nothing Then
                Exit Try
            End If
            frm.BranchContactGrid.DataSource = BranchContactList(PersonCode)

            frm.ShowDialog()
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, , , PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
        ' Reached after success, early exit or a caught error, so the form is always released.
        frm.Dispose()
    End Sub
    Public Shared Function BranchContactList(AccountsysCode As Integer) As DataTable

        Dim cmd As New MySqlServer.CustomCommand("[STPBranchListContacts]")
        Try
            cmd.Parameters("@UserID", AppVar.CurrentUser.SecureLevel, "@AccountSysCode", AccountsysCode)
            BranchContactList = cmd.Fill()
        Finally
            cmd.Dispose()
        End Try
    End Function
    Private Sub CancelBtn_Click(sender As Object, e As EventArgs) Handles CancelBtn.Click
        Me.Close()
    End Sub
End Class
