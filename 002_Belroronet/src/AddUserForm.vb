Option Compare Text

Imports System.Text
Imports System.Security.Cryptography
Imports PelvaVel

''' <summary>
''' A dialog that edits one user record's name, group, security level, disabled flag and password,
''' then passes the record to UsermanagerCls.SaveUser. CustomShow creates the form, fills the group
''' list and assigns CurrentUser before showing it, so the Load handler can copy the record into the
''' controls and select its group. AddBtn validates the input, hashes the password and writes the
''' values back into CurrentUser. PassChanged is set by edits to either password box and decides the
''' flag SaveUser receives.
''' </summary>
Friend Class AddUserForm

    Public CurrentUser As UsermanagerCls.Users
    ''' <summary>
    ''' Returns True only when the dialog closed with DialogResult OK; an exception is reported and
    ''' yields False, and the form is disposed in every case. PasswordOnly disables UserPanel so its
    ''' controls cannot be edited.
    ''' </summary>
    Public Shared Function CustomShow(ByVal User As UsermanagerCls.Users, Optional ByVal PasswordOnly As Boolean = False) As Boolean
        Dim CF As New AddUserForm

        Try
            CF.FillGroups()
            CF.CurrentUser = User
            If PasswordOnly Then CF.UserPanel.Enabled = False
            CF.ShowDialog()
            Return (CF.DialogResult = Windows.Forms.DialogResult.OK)

        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            Return False
        Finally
            CF.Dispose()
        End Try
    End Function
    Private Sub FillGroups()
        With GroupsCMB
            For Each item In UsermanagerCls.GroupsTable()
                ' The emergency group is left out of the list, so a user already in that group
                ' gets no selected group on Load.
                If item.GroupId <> UserLoginManager.EmergencyGroupID Then _
                    GroupsCMB.Properties.Items.Add(New MyObjects.ComboItem(item.GroupId, item.GroupName))
            Next
        End With
    End Sub
    Dim PassChanged As Boolean
    Sub New()
        InitializeComponent()
    End Sub

    Private Sub AddBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddBtn.Click


        Try
            Dim strEncrypted As Byte()
            Dim md5 As New MD5CryptoServiceProvider
            ' Checks run in order: name, then group, then matching passwords; the first failure
            ' shows a message, focuses that control and leaves without saving.
            If UserNameBox.Text.Trim = String.Empty Then
                MyMsg.MyErrorMsgBox(My.Resources.ErrNamKarbar, Nothing, "")
                UserNameBox.Focus()
                Exit Sub
            ElseIf GroupsCMB.EditValue Is Nothing Then
                MyMsg.MyErrorMsgBox(My.Resources.ErrGroohentekhabnashode, Nothing, "")
                GroupsCMB.Focus()
                Exit Sub
            ElseIf NewPassWordBox.Text = ConfirmPassWordBox.Text Then
                ' The hash is taken over the ASCII bytes of the text returned by
                ' IPrincipal.CorrectionPassword, not the raw box text.
                strEncrypted = md5.ComputeHash(System.Text.Encoding.ASCII.GetBytes(IPrincipal.CorrectionPassword(NewPassWordBox.Text)))
                DialogResult = Windows.Forms.DialogResult.OK
            Else
                MyMsg.MyMsgBox(My.Resources.ErrConfirmPassWord, MsgBoxStyle.Exclamation, "", Nothing, "")
                ConfirmPassWordBox.Focus()
                Exit Sub
            End If
            ' The hash bytes are turned into a string with ASCII before being stored in PassWord.
            Dim Str_Encrypted As String = System.Text.Encoding.ASCII.GetString(strEncrypted)
            CurrentUser.UName = UserNameBox.Text.Trim
            CurrentUser.UserGroupId = CType(CType(GroupsCMB.EditValue, MyObjects.ComboItem).Value, Integer)
            CurrentUser.SecureLevel = SecureLevelBox.Value
            CurrentUser.PassWord = Str_Encrypted
            ' The second argument is True only when neither password box was modified and the user
            ' already exists; editing UID 5 without touching the password passes True, while a new
            ' user with UID 0 passes False.
            UsermanagerCls.SaveUser(CurrentUser, Not PassChanged And CurrentUser.UID > 0, DisableChk.Checked)
            Close()
            DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            MyMsg.MyMsgBox(ex.ToString, MsgBoxStyle.Critical, "", My.Resources.ErrTilte, "")
        End Try
    End Sub

    Private Sub AddUserForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UserNameBox.Text = CurrentUser.UName
        SecureLevelBox.Value = CurrentUser.SecureLevel
        DisableChk.Checked = CurrentUser.Disable
        For i As Integer = 0 To GroupsCMB.Properties.Items.Count - 1
            If GroupsCMB.Properties.Items.Item(i).value = CurrentUser.UserGroupId Then
                GroupsCMB.SelectedIndex = i
                Exit For
            End If
        Next
        ' Both boxes get the stored value, so they match unless one is edited.
        NewPassWordBox.Text = CurrentUser.PassWord
        ConfirmPassWordBox.Text = CurrentUser.PassWord
        ' The admin account's group and disabled state cannot be changed here.
        If CurrentUser.UID = UserLoginManager.AdminUserID Then
            GroupsCMB.Enabled = False
            DisableChk.Enabled = False
        End If
    End Sub

    Private Sub GroupsCMB_EditValueChanged(sender As Object, e As EventArgs) Handles GroupsCMB.EditValueChanged
        Dim i As Integer = CInt(CType(GroupsCMB.SelectedItem, MyObjects.ComboItem).Value)
        ' The admin and emergency groups force security level 3 and lock the box; other groups
        ' unlock it but keep the current value.
        If i = UserLoginManager.AdminGroupID Or i = UserLoginManager.EmergencyGroupID Then
            SecureLevelBox.Value = 3
            SecureLevelBox.Enabled = False
        Else
            SecureLevelBox.Enabled = True
        End If
    End Sub

    Private Sub CancelBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelBtn.Click
        Close()
    End Sub

    Private Sub NewPassWordBox_Modified(sender As Object, e As EventArgs) Handles NewPassWordBox.Modified, ConfirmPassWordBox.Modified
        PassChanged = True
    End Sub

    Private Sub Form_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Shift+Enter (character code 13) triggers the Add button as if clicked.
        If Asc(e.KeyChar) = 13 And My.Computer.Keyboard.ShiftKeyDown Then
            Me.InvokeOnClick(AddBtn, New EventArgs)
        End If
    End Sub
End Class
