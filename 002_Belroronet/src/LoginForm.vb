' Shows a login dialog that checks a chosen user name and password against the user table,
' installs the resulting principal as the application's current user, and reports the outcome
' through the form's DialogResult. FirstLogin and LockLogin each create a form, show it modally
' and map its DialogResult: OK after authentication, Cancel, or Retry when the server box button
' asks for another database. In lock mode, the user, server and date fields are fixed to the
' current user, and the form cannot close until login succeeds. Option Compare Text makes this
' file's string comparisons case-insensitive.
Option Compare Text

Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Controls
Imports Belroro.net.PublicTools
Imports Belroro.net.PublicExtentions
Imports PelvaVel
Imports PelvaVel.myTools

Partial Friend Class LoginForm
    ''' <summary>
    ''' Set only by LockLogin before ShowDialog; Load reads it to disable fields, and FormClosing
    ''' reads it to refuse closing.
    ''' </summary>
    Private LockLoginOnly As Boolean
    ''' <summary>
    ''' Counts failures for this form instance only; each new dialog starts again at zero.
    ''' </summary>
    Private WrongPassCount As Integer = 0
    Friend WithEvents PictureBox1 As PictureBox
    ''' <summary>
    ''' False during Load, so the SelectedIndexChanged raised when FillBoxes sets SelectedIndex
    ''' saves the language without restarting; later user changes restart.
    ''' </summary>
    Private ResetApp As Boolean = False
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        EditorHelpers.CreateLanguagePrefixImageComboBox(
            LanguageComboBox.Properties, Nothing)
    End Sub
    Private Sub OKBTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKBTN.Click

        Try


            If UsersCmb.Text = "" Then
                MyMsg.MyMsgBox(My.Resources.ErrUserNotSelected, MsgBoxStyle.Exclamation, "", Nothing, "")
                UsersCmb.Focus()
                Exit Sub
            End If
            ' The password box is cleared right after building the principal, so it is empty
            ' whether or not authentication succeeds.
            Dim LPrincipal As New IPrincipal(UsersCmb.Text, PassWordBox.Text)
            PassWordBox.Text = ""
            If Not LPrincipal.Identity.IsAuthenticated Then
                WrongPassCount += 1
                MyMsg.MyMsgBox(My.Resources.UserOrPasswordNotValid, MsgBoxStyle.Critical, "", Nothing, "")
                ' On the third failure, Close ends a modal dialog with DialogResult Cancel, so
                ' FirstLogin returns Canceled; in lock mode FormClosing cancels that close and the
                ' form stays open.
                If WrongPassCount >= 3 Then Me.Close()
                PassWordBox.Focus()
                Exit Sub
            End If
            ' The principal is stored before DialogResult is set, so the callers'
            ' My.User.IsAuthenticated check sees it once ShowDialog returns.
            My.User.CurrentPrincipal = LPrincipal
            Me.Hide()
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
        End Try
    End Sub

    Private Sub LoginForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Any close, including the window's close button, is refused in lock mode until OKBTN has
        ' set DialogResult to OK.
        If LockLoginOnly And Me.DialogResult <> DialogResult.OK Then e.Cancel = True
    End Sub

    Private Sub LoginForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        FillBoxes()
        If LockLoginOnly Then
            UsersCmb.Text = CurrentUser.UName
            ServerNameBox.Enabled = False
            CancelBtn.Enabled = False
            UsersCmb.Enabled = False
            DateBox.Enabled = False

        End If
        Try

            If System.IO.File.Exists("belroro.net.lg") Then
                ' The loaded image is copied into a new Bitmap so that the file is released when
                ' the Using block disposes the original; the Disposed handler frees the copy.
                Using img = Image.FromFile("belroro.net.lg")
                    Me.BackgroundImage = New Bitmap(img)
                End Using
                Me.BackgroundImageLayout = ImageLayout.Stretch
            End If

        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
        End Try


    End Sub

    Private Sub FillBoxes()
        FillUserCmb()
        CatalogNameBox.EditValue = DefaultConnection.DatabaseName
        ServerNameBox.EditValue = DefaultConnection.ComputerServer
        DateBox.ShamsiDate = TodayDate
        DateBox.MiladiDate = TodayMiladiDate

        DBVersionLBL.Text = DatabaseVersion()
        ' LangInfFile is used directly as the list index, and setting it raises
        ' SelectedIndexChanged during Load.
        LanguageComboBox.SelectedIndex = LangInfFile
    End Sub

    Private Sub SaveLanguage()
        Try
            ' Any write error is swallowed, so a failed save leaves the previous language file
            ' unchanged without notice.
            IO.File.WriteAllText(IOTools.AppCurrentDir() & "Language.inf", LanguageComboBox.EditValue)
        Catch ex As Exception
        End Try
    End Sub
    Public Sub FillUserCmb()

        UsersCmb.Properties.Items.Clear()
        Dim catq = UsermanagerCls.UsersTable(0, False, True)

        For Each r In catq
            UsersCmb.Properties.Items.Add(r.UName)
        Next


    End Sub

    Private Sub LoginForm_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        If Me.BackgroundImage IsNot Nothing Then Me.BackgroundImage.Dispose()
    End Sub

    Private Sub LoginForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.Activate()
    End Sub

    Private Sub Form_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        ' Shift+Enter (character code 13) anywhere on the form acts like clicking OK.
        If Asc(e.KeyChar) = 13 And My.Computer.Keyboard.ShiftKeyDown Then
            MyBase.InvokeOnClick(OKBTN, New EventArgs())
        End If

    End Sub

    Private Sub ServerNameBox_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ServerNameBox.ButtonClick
        ' Retry makes FirstLogin return RequestToChangeDB; in lock mode, this box is disabled
        ' during Load.
        Me.DialogResult = DialogResult.Retry
        Me.Hide()
    End Sub
    Public Enum LoginResault
        Successful
        Canceled
        RequestToChangeDB
        Errors
    End Enum
    Public Shared Function FirstLogin() As LoginResault
        Try

            Dim frm As New LoginForm
            frm.CenterToScreen()
            frm.ShowDialog()
            Select Case frm.DialogResult
                Case DialogResult.OK
                    If My.User.IsAuthenticated = True Then
                        ' The user is looked up by the combo text before the form is disposed,
                        ' since that text comes from the form.
                        Dim curUser = UsermanagerCls.GetUser(0, frm.UsersCmb.Text)

                        frm.Dispose()

                        If AppVar.AppMode = AppMode.Emergency Then MyMsg.MyMsgBox(My.Resources.EmergencyMode, MsgBoxStyle.Exclamation, "", Nothing, "")
                        If AppVar.AppMode = AppMode.SuperAdmin Then MyMsg.MyMsgBox(My.Resources.SuperAdminMode, MsgBoxStyle.Exclamation, "", Nothing, "")

                        CurrentUser = curUser
                        UserLoginManager.FillPolicyTable()
                        Return LoginResault.Successful
                    End If
                Case DialogResult.Cancel
                    frm.Dispose()
                    Return LoginResault.Canceled
                Case DialogResult.Retry
                    frm.Dispose()
                    Return LoginResault.RequestToChangeDB
            End Select
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
            Return LoginResault.Errors
        End Try
    End Function
    ''' <summary>
    ''' Reuses the login form to re-authenticate the current user; the shown cases leave without
    ''' changing CurrentUser or the policy table.
    ''' </summary>
    Public Shared Sub LockLogin()
        Try
            Dim frm As New LoginForm
            frm.LockLoginOnly = True
            frm.CenterToScreen()
            frm.ShowDialog()
            Select Case frm.DialogResult
                Case DialogResult.OK
                    If My.User.IsAuthenticated = True Then
                        frm.Dispose()
                        Exit Sub
                    End If
                Case DialogResult.Cancel
                    Exit Sub
                Case DialogResult.Retry
                    Exit Sub
            End Select
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
        End Try
    End Sub


    Private Sub LanguageComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LanguageComboBox.SelectedIndexChanged
        SaveLanguage()
        ' The first call only sets ResetApp, so Application.Restart runs from the second selection
        ' change onward.
        If ResetApp Then Application.Restart()
        ResetApp = True
    End Sub

End Class
