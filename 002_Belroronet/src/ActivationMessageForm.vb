''' <summary>
''' Shown after login when the lock was found but is not active yet: each start uses one of the
''' runs left on it. The lock form's activation can be opened from here.
''' </summary>
Public Class ActivationMessageForm
    Inherits DevExpress.XtraEditors.XtraForm

    Public Shared Sub ShowFrom()
        Using frm As New ActivationMessageForm
            Dim message As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter,
                .Text = String.Format(My.Resources.ActivationMessageTxt, AppVar.LockInfo.ExpCounter)}
            Dim activateBtn As New Button With {.Dock = DockStyle.Bottom, .Text = My.Resources.ActivateBtnTxt, .DialogResult = DialogResult.Yes}
            Dim closeBtn As New Button With {.Dock = DockStyle.Bottom, .Text = My.Resources.CloseTxt, .DialogResult = DialogResult.Cancel}
            frm.Controls.AddRange(New Control() {message, activateBtn, closeBtn})
            frm.Text = My.Resources.DefaultTitle
            frm.CancelButton = closeBtn
            frm.StartPosition = FormStartPosition.CenterScreen
            frm.Size = New Size(420, 200)
            If frm.ShowDialog() = DialogResult.Yes Then ShowLockInfoForm.CustomShow(True)
        End Using
    End Sub
End Class
