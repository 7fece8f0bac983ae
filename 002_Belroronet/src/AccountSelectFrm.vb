' Lets the user pick a group in SarFaslCmb and then an account in AccountsCMB, whose list is
' reloaded whenever the group changes. CustomShow is the entry point: it brings an already open
' instance to the front, or loads the groups from a stored procedure, fills the accounts once and
' shows a new MDI child. The two buttons pass the current selections, with 0 when empty, to other
' forms.
Imports PelvaVel
Imports PelvaVel.MySqlServer
Imports PelvaVel.myTools.DataTools

Public Class AccountSelectFrm
    Public Sub CustomShow()
        Try
            Dim newFrm = New AccountSelectFrm()
            ' A temporary instance is built so FindForm can match open forms against it; the loop
            ' acts on the first match only, closes the temporary form and returns, so only one
            ' copy stays open.
            Dim frms As Collection = GDI.FindForm(My.Application.OpenForms, newFrm, True)
            For Each frm As AccountSelectFrm In frms
                frm.WindowState = FormWindowState.Normal
                frm.Show()
                frm.Focus()
                newFrm.Close()
                Return
            Next

            Dim cmd = New CustomCommand("[STPListUpAccount]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
            Try
                newFrm.SarFaslCmb.Properties.DataSource = cmd.Fill()
            Finally
                cmd.Dispose()
            End Try

            ' Called directly so AccountsCMB is filled before the form is shown, using whatever
            ' group value is set at that point.
            newFrm.LookUpEdit1_EditValueChanged(Nothing, Nothing)

            newFrm.SarFaslCmb.Tag = New Customizer.LookUpEditCustomizer(newFrm.SarFaslCmb, "", True)
            newFrm.AccountsCMB.Tag = New Customizer.LookUpEditCustomizer(newFrm.AccountsCMB, "", True)

            newFrm.MdiParent = AppVar.MainMIDIForm
            newFrm.Show()
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub AccountSelectFrm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub LookUpEdit1_EditValueChanged(sender As Object, e As EventArgs) Handles SarFaslCmb.EditValueChanged
        MouseCursor.MouseWait(Nothing)
        Try
            Try
                ' A null group falls back to 0; errors are reported here, and the wait cursor is
                ' still cleared in Finally.
                AccountsCMB.Properties.DataSource = AccountCls.AccountsList(CInt(NullFilter(SarFaslCmb.EditValue, 0)), 0)
            Catch ex As Exception
                MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod(), ""))
            End Try

        Finally
            MouseCursor.MouseUnWait(Nothing)
        End Try
    End Sub

    Private Sub SarFaslCmb_KeyUp(sender As Object, e As KeyEventArgs) Handles SarFaslCmb.KeyUp
        ' Delete pressed with Shift, Ctrl or Alt clears the group, which raises EditValueChanged
        ' and reloads the accounts for 0.
        If e.KeyCode = Keys.Delete And (e.Shift Or e.Control Or e.Alt) Then
            SarFaslCmb.EditValue = DBNull.Value
        End If
    End Sub

    Private Sub CancelBtn_Click(sender As Object, e As EventArgs) Handles CancelBtn.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub AccountSelectFrm_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        SarFaslCmb.Focus()
    End Sub

    Private Sub UpAccountListBtn_Click(sender As Object, e As EventArgs) Handles UpAccountListBtn.Click
        UpAccountListForm.CustomShow(CInt(NullFilter(SarFaslCmb.EditValue, 0)))
    End Sub

    Private Sub OkBtn_Click(sender As Object, e As EventArgs) Handles DetailListBtn.Click
        AccountContextMenu.ShowAccountList(CInt(NullFilter(AccountsCMB.EditValue, 0)))
    End Sub
End Class
