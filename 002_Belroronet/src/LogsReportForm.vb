' Opens the logs report as a child of the main MDI window, or focuses an already open one instead.
' A new window has its bounds, maximized state, default grid layout and data source applied. Its
' delete button asks for confirmation before running a delete-logs command, with a loading
' indicator shown the whole time.
Imports System.Reflection
Imports QuaneRel
Imports BelroroSetting
Imports PelvaVel
Imports PelvaVel.MySqlServer
Public Class LogsReportForm


    Shared Function CustomShow() As Boolean
        Try

            Dim F As New LogsReportForm
            Dim findedF As Form = PelvaVel.GDI.FindForm(My.Application.OpenForms, F, False)
            If findedF IsNot Nothing Then
                ' The new instance is closed, and the open one keeps its current layout.
                F.Close()
                findedF.Focus()
                Return True
            Else
                F.MdiParent = AppVar.MainMIDIForm
                F.Show()
            End If

            PublicTools.SetFormBounds(F, F.Name)
            MainForm.MaximizeChild(F)

            ' Default grid info for "LogsReport" is assigned before the two restore calls that
            ' follow.
            F.LogGridLayoutManagerCTRL.GridInfoObject = New GridInfosManager("LogsReport", Nothing).DefaultGridInfo()

            F.LogGridLayoutManagerCTRL.RestoreDefaultLayout()
            F.LogGridLayoutManagerCTRL.RestoreDataSource()

            F.FormLoadSetting()
            Return True
        Catch ex As Exception
            ' After the error box, the function reaches its end and returns the default False.
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
        End Try
    End Function
    Private Sub FormLoadSetting()
        Try
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DeleteLogBtn_Click(sender As Object, e As EventArgs) Handles DeleteLogBtn.Click
        ' The indicator is shown before the prompt, so Finally closes it and disposes the command
        ' even when the user answers No.
        Dim wait = Loading.Show(Me)
        Dim cmd As New CustomCommand("Delete logs", Nothing, CommandType.Text, Nothing, False, False, 0)
        Try
            ' DefaultButton2 makes No the default, so pressing Enter does not delete.
            If MyMsgBox(My.Resources.DeleteAllRowsConfirmMsg, MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "", Nothing, "") = MsgBoxResult.Yes Then
                cmd.Execute(False)
                MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
        Finally
            Loading.Close(wait)
            cmd.Dispose()
        End Try
    End Sub

End Class
