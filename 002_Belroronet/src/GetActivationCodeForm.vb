''' <summary>
''' The window the ribbon's ActivationCodeSettingBTN opens: the lock identifier (the USB key's
''' HID or the software lock's id) that the vendor issues an activation code for.
''' </summary>
Public Class GetActivationCodeForm
    Inherits DevExpress.XtraEditors.XtraForm

    Public Sub New()
        Text = "Activation code"
        StartPosition = FormStartPosition.CenterScreen
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False : MinimizeBox = False
        Size = New Size(360, 150)
        Dim lockId As String = "-"
        If AppVar.LockInfo IsNot Nothing AndAlso AppVar.LockInfo.HID <> 0 Then lockId = AppVar.LockInfo.HID.ToString()
        Dim info As New TextBox With {.Dock = DockStyle.Fill, .ReadOnly = True, .Multiline = True, .TextAlign = HorizontalAlignment.Center,
            .Text = "Lock ID:" & Environment.NewLine & lockId}
        Dim closeBtn As New Button With {.Text = "Close", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.Cancel}
        Controls.Add(info)
        Controls.Add(closeBtn)
        CancelButton = closeBtn
    End Sub

    Public Shared Sub CustomShow()
        Using frm As New GetActivationCodeForm
            frm.ShowDialog()
        End Using
    End Sub
End Class
