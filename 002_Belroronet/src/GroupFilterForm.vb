''' <summary>
''' A modal filter dialog that reports OK or Cancel through DialogResult. Each of the two option
''' buttons enables only its own panel while it is checked. Shift+Enter is a keyboard shortcut for
''' OK.
''' </summary>
Public Class GroupFilterForm
    Public Sub New()
        InitializeComponent()
    End Sub

    Private GDt As New DataTable
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub GroupListOpt_CheckedChanged(sender As Object, e As EventArgs) Handles GroupListOpt.CheckedChanged
        Me.GroupListPNL.Enabled = GroupListOpt.Checked
    End Sub

    Private Sub GroupLikeOpt_CheckedChanged(sender As Object, e As EventArgs) Handles GroupLikeOpt.CheckedChanged
        GroupLikePNL.Enabled = GroupLikeOpt.Checked
    End Sub

    Private Sub Form_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        ' Plain Enter does nothing here. Shift+Enter runs the OK click handler, which sets OK and
        ' closes the form.
        If Asc(e.KeyChar) = Keys.Enter And My.Computer.Keyboard.ShiftKeyDown = True Then Me.InvokeOnClick(Me.OK_Button, New EventArgs)
    End Sub

End Class
