' Shows a dialog listing the items of a status strip and a tool strip, split by an entry holding
' Nothing, and removes whichever item the user confirms from both strips and from the list.
Imports PelvaVel.MyMsg
Imports PelvaVel.MyObjects

Public Class MenuManagerFrm
    Dim VarSideBar As StatusStrip
    Dim VarToolBar As ToolStrip

    Public Shared Sub CustomShow(ByVal SideBar As StatusStrip, ByVal ToolBar As ToolStrip)
        Try
            Dim Frm As New MenuManagerFrm
            Frm.VarSideBar = SideBar
            Frm.VarToolBar = ToolBar

            Frm.FillList(SideBar)
            Frm.Lists.Items.Add(New ComboItem(Nothing, "--------------"))
            Frm.FillList(ToolBar)

            Frm.ShowDialog()
            Frm.Dispose()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try

    End Sub

    Public Sub FillList(ByVal Menu As Object)
        ' Late-bound: Menu only needs an items collection whose elements expose text.
        For Each item In Menu.items
            Lists.Items.Add(New ComboItem(item, item.text))
        Next
    End Sub

    Private Sub OKBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OKBtn.Click
        ' Skips the separator entry, whose value is Nothing.
        If Lists.SelectedItem Is Nothing OrElse Lists.SelectedItem.value Is Nothing Then Exit Sub
        VarSideBar.Items.Remove(Lists.SelectedItem.value)
        VarToolBar.Items.Remove(Lists.SelectedItem.value)
        Lists.Items.Remove(Lists.SelectedItem)
    End Sub
End Class
