''' <summary>
''' The About window the ribbon's AboutBTN opens: the program's name and version.
''' </summary>
Public Class AboutFrm
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Builds the whole window in code as a centered, fixed-size dialog.
    ''' </summary>
    Public Sub New()
        Text = "About"
        StartPosition = FormStartPosition.CenterScreen
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False : MinimizeBox = False
        Size = New Size(360, 150)
        Dim info As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter,
            .Text = My.Application.Info.Title & Environment.NewLine & My.Application.Info.Version.ToString()}
        Dim okBtn As New Button With {.Text = "OK", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}
        ' The label goes in before the button, so the button docks to the bottom first and the
        ' label fills the rest.
        Controls.Add(info)
        Controls.Add(okBtn)
        AcceptButton = okBtn
    End Sub

    Public Shared Sub CustomShow()
        ' Using disposes the form after ShowDialog returns, because closing a modal form does not
        ' dispose it.
        Using frm As New AboutFrm
            frm.ShowDialog()
        End Using
    End Sub
End Class
