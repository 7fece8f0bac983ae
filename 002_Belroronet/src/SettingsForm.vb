' Runs one-off maintenance actions for the application by passing a command name, and for some a
' file or folder path, to My.Application.DoCommand. Path-based actions do nothing while their path
' box is empty. Long-running commands show a wait cursor that the Finally block always restores.
' Failures are reported through MyErrorMsgBox together with an EmailErrMsg text built from the
' exception and the current method. Option Compare Text makes this file's string = and <>
' comparisons case-insensitive.
Option Compare Text

Imports PelvaVel
Imports PelvaVel.myTools
Imports BelroroSetting
Imports DevExpress.XtraEditors.Controls

Public Class SettingsForm

    Private Sub SettingsForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

    End Sub

    Private Sub SettingsForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' SetConnection is only attempted when a default connection string exists, so a first run
        ' without one still opens the form.
        If BelroroSqlSetting.GetDefaultCnnString() IsNot Nothing Then
            SetConnection()
        End If
    End Sub

    Private Sub OkBtn_Click(sender As Object, e As EventArgs)
        Try
            Call MouseWait()
            My.Application.DoCommand("firsttime", Nothing)
            ' The success message is reached only when DoCommand returns without throwing.
            MyMsgBox(My.Resources.SuccecfulAction)
        Catch ex As Exception
            MyErrorMsgBox(ex, , , EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod()))
        Finally
            Call MouseUnWait()
        End Try
    End Sub

    Private Sub ConvertBtn_Click(sender As Object, e As EventArgs) Handles ConvertBtn.Click
        My.Application.DoCommand("convert6to7", Nothing)
    End Sub

    Private Sub IsakoBtn_Click(sender As Object, e As EventArgs) Handles IsakoBtn.Click
        ' An empty path returns before the wait cursor is set, so there is nothing to undo.
        If IsakoPath.Text = "" Then
            Exit Sub
        End If
        Try
            Call MouseWait()
            My.Application.DoCommand("irankhodro", IsakoPath.Text)
        Catch ex As Exception
            MyErrorMsgBox(ex, , , EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod()))
        Finally
            Call MouseUnWait()
        End Try
    End Sub

    Private Sub IsakoPath_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles IsakoPath.ButtonClick
        Try
            With OpenFileDialog1
                .DefaultExt = "mdb"
                .Filter = "Mdb files|*.mdb|All files|*.*"
                .Multiselect = False
                .Title = ""
                .CheckFileExists = True
                .FileName = ""
                .InitialDirectory = "c:\"
                ' The current path is pre-selected in the dialog so that reopening it starts from
                ' the last choice.
                If IsakoPath.Text <> "" Then .FileName = IsakoPath.Text
                .ShowDialog()
                ' The dialog's result is not checked; the box is only overwritten when FileName is
                ' non-empty.
                If .FileName <> "" Then IsakoPath.Text = .FileName
            End With
        Catch ex As Exception
            MyErrorMsgBox(ex, , , EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod()))
        End Try
    End Sub

    Private Sub SettingsForm_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Try
            ' Any exception from closing the splash screen is ignored, so the form still shows
            ' when there is no splash to close.
            My.Application.SplashScreen.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ButtonEdit1_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles ProgramUploadEditbox.ButtonClick
        Try
            If ProgramUploadEditbox.Text <> "" Then
                FolderBrowserDialog1.SelectedPath = ProgramUploadEditbox.Text
            Else
                FolderBrowserDialog1.SelectedPath = IOTools.AppCurrentDir & "private\Package"
            End If
            FolderBrowserDialog1.ShowDialog()
            ' The dialog's result is not checked, so after a cancel the box receives the starting
            ' path, which may be the default package folder.
            ProgramUploadEditbox.Text = FolderBrowserDialog1.SelectedPath

        Catch ex As Exception
            MyErrorMsgBox(ex, , , EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod()))
        End Try
    End Sub

    Private Sub Button2_Click_1(sender As Object, e As EventArgs) Handles Button2.Click
        If ProgramUploadEditbox.Text = "" Then
            Exit Sub
        End If
        Try
            Call MouseWait()
            My.Application.DoCommand("uploadfiles", ProgramUploadEditbox.Text)
        Catch ex As Exception
            MyErrorMsgBox(ex, , , EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod()))
        Finally
            Call MouseUnWait()
        End Try
    End Sub

    Private Sub EnteghalBtn_Click(sender As Object, e As EventArgs) Handles EnteghalBtn.Click
        Try
            ConvMainForm.CustomShow()
        Catch ex As Exception
            MyErrorMsgBox(ex, , , EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod()))
        Finally
            ' These connection flags are set whether or not CustomShow succeeded.
            DefaultConnection.SuspendUser = True
            DefaultConnection.SilentConnection = True
        End Try
    End Sub
End Class
