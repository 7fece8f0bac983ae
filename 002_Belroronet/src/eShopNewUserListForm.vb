' Lists new online-shop users in a grid and lets the operator link a user to a person account,
' suspend a user, or reactivate one. CustomShow opens the form once as an MDI child, restores the
' grid layout and loads the list through GetData. Each action handler first checks that exactly
' one row is selected with SelectionIsValid, then calls eShopUserService behind a loading overlay.
' Each handler's Finally block calls GetData again, so the grid is reloaded even when the action
' is cancelled or fails. With Option Compare Text, string equality in this file ignores case.
Option Compare Text
Imports DevExpress.XtraEditors.Repository
Public Class eShopNewUserListForm
    ''' <summary>
    ''' Builds a new instance and checks the open forms for one that matches it. If a match exists,
    ''' the new instance is closed and the existing form gets focus. Otherwise the new form is
    ''' shown, sized, maximized, given its grid layout and filled with data.
    ''' </summary>
    Public Shared Function CustomShow() As Boolean
        Try
            Dim curFrm As New eShopNewUserListForm()
            Dim MyForm As Form
            MyForm = PelvaVel.GDI.FindForm(My.Application.OpenForms, curFrm, False)
            If Not MyForm Is Nothing Then
                curFrm.Close()
                MyForm.Focus()
                ' Leaving here skips the layout restore and the reload, so the existing form keeps
                ' its grid state and rows.
                Exit Function
            Else
                curFrm.MdiParent = AppVar.MainMIDIForm
                curFrm.Show()
            End If
            PublicTools.SetFormBounds(curFrm, curFrm.Name)
            MainForm.MaximizeChild(curFrm)
            ' The key "eShopNewUserList" selects this grid's stored layout; the default layout is
            ' restored on every new open.
            Dim Mgr As New GridInfosManager("eShopNewUserList", Nothing)
            curFrm.UserGridLayoutManagerCTRL.GridInfoObject = Mgr.DefaultGridInfo()

            curFrm.UserGridLayoutManagerCTRL.RestoreDefaultLayout()
            curFrm.GetData()
            curFrm.FormLoadSetting()
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Function
    Private Sub FormLoadSetting()
        Try

        Catch ex As Exception

        End Try
    End Sub

    Private Sub RefreshBtn_Click(sender As Object, e As EventArgs) Handles RefreshBtn.Click
        GetData()
    End Sub
    ''' <summary>
    ''' Builds the lookup editor passed to the input box: each person account shows its Title and
    ''' returns its AccountSysCode. The Insert key closes the dropdown.
    ''' </summary>
    Private Function PersonListCmb() As RepositoryItemGridLookUpEdit
        Dim cmb As New RepositoryItemGridLookUpEdit()
        cmb.Appearance.BackColor = System.Drawing.Color.Yellow
        cmb.Appearance.Options.UseBackColor = True
        cmb.Appearance.Options.UseTextOptions = True
        cmb.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        cmb.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        cmb.DisplayMember = "Title"
        cmb.ValueMember = "AccountSysCode"
        cmb.Name = "personPer"
        cmb.NullText = ""
        cmb.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        cmb.DataSource = AccountCls.AccountsList(AccountCls.CSTAcountCode0.Person, 0)
        Return cmb
    End Function
    ''' <summary>
    ''' Returns True only for exactly one selected row. For none or several rows it shows the
    ''' matching error first.
    ''' </summary>
    Public Function SelectionIsValid() As Boolean
        Dim SelectedRowsCount As Integer = UserGridView.SelectedRowsCount
        If SelectedRowsCount > 1 Then
            PelvaVel.MyMsg.MyErrorMsgBox(My.Resources.eShop_JustSelectOneRowErr, Nothing, "")
            Return False
        ElseIf SelectedRowsCount = 0 Then
            PelvaVel.MyMsg.MyErrorMsgBox(My.Resources.eShop_NotSelectedRowErr, Nothing, "")
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Shows an overlay, fetches the new-user list and numbers the rows from 1 before binding, so
    ''' three items get row values 1, 2 and 3. Two shop-specific exceptions show their own message;
    ''' the token failure also shows the inner exception's message.
    ''' </summary>
    Private Async Sub GetData()
        Dim wi = Loading.Show(Me)
        Try
            Dim eShopApi As IEShopApi = New EShopApi()
            Dim data = Await eShopApi.GetNewUserList()

            Dim _index As Integer = 1
            For Each item In data
                item.row = _index
                _index += 1
            Next
            UserGrid.DataSource = data
        Catch ex As eShopNotValidApiExecption
            PelvaVel.MyMsg.MyErrorMsgBox(ex.Message, Nothing, "")
        Catch ex As eShopNotGetTokenExecption
            PelvaVel.MyMsg.MyErrorMsgBox(ex.Message, ex.InnerException.Message, "")
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        Finally
            ' Runs on success and on every caught error, so the overlay never stays open.
            Loading.Close(wi)
        End Try
    End Sub

    ''' <summary>
    ''' Suggests an account code from the user's phone and lets the operator change it with the
    ''' person lookup. A result of zero or less cancels. Because Exit Sub inside Try still runs
    ''' Finally, even a cancel reloads the grid.
    ''' </summary>
    Private Async Sub SetAccountSysCodeBtn_Click(sender As Object, e As EventArgs) Handles SetAccountSysCodeBtn.Click
        Dim wi As DevExpress.XtraSplashScreen.IOverlaySplashScreenHandle
        Try
            If SelectionIsValid() = False Then Exit Sub
            Dim entity As UserViewModel = UserGridView.GetRow(UserGridView.GetSelectedRows()(0))

            Dim accountSysCode As Integer = eShopUserService.GetSuggestionAccountSysCodeByMobile(entity.phone)
            accountSysCode = PelvaVel.MyInput.MyInputBox(My.Resources.PersonCommentTXT, accountSysCode, 0, Nothing, PersonListCmb())
            If accountSysCode <= 0 Then Exit Sub
            ' The overlay starts only after the input dialogs, so earlier exits reach Finally with
            ' wi still unassigned.
            wi = Loading.Show(Me)
            Dim userService As New eShopUserService(accountSysCode)
            userService.user = entity
            Dim result As Boolean = Await userService.SetUserAccountSysCode()
            If result Then PelvaVel.MyMsg.MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        Finally
            Loading.Close(wi)
            GetData()
        End Try
    End Sub

    ''' <summary>
    ''' Refuses users who are already suspended, then asks for a comment. The string "exit" passed
    ''' to MyInputBox is then compared to the result as the cancel value. Under Option Compare Text,
    ''' a typed comment of "EXIT" also cancels.
    ''' </summary>
    Private Async Sub SuspendUserBtn_Click(sender As Object, e As EventArgs) Handles SuspendUserBtn.Click
        Dim wi As DevExpress.XtraSplashScreen.IOverlaySplashScreenHandle
        Try
            If SelectionIsValid() = False Then Exit Sub
            Dim entity As UserViewModel = UserGridView.GetRow(UserGridView.GetSelectedRows()(0))
            If entity.isSuspend Then
                PelvaVel.MyMsg.MyMsgBox(My.Resources.eShop_UserIsSuspendAlreadyMsg, MsgBoxStyle.Information, "", Nothing, "")
                Exit Sub
            End If
            Dim suspendComment As String = PelvaVel.MyInput.MyInputBox(My.Resources.eShop_SuspendUserMessageTest, "", "exit", Nothing, Nothing)
            If suspendComment = "exit" Then Exit Sub
            wi = Loading.Show(Me)
            Dim userService As New eShopUserService()
            userService.user = entity
            Dim result As Boolean = Await userService.ModifySuspend(True, suspendComment)
            If result Then
                PelvaVel.MyMsg.MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
            Else
                PelvaVel.MyMsg.MyErrorMsgBox(My.Resources.FailedAction, Nothing, "")
            End If
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        Finally
            Loading.Close(wi)
            GetData()
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the suspend handler: it refuses users who are already active, then calls
    ''' ModifySuspend with False and an empty comment, with no prompt.
    ''' </summary>
    Private Async Sub ActiveUserBtn_Click(sender As Object, e As EventArgs) Handles ActiveUserBtn.Click
        Dim wi As DevExpress.XtraSplashScreen.IOverlaySplashScreenHandle
        Try
            If SelectionIsValid() = False Then Exit Sub
            Dim entity As UserViewModel = UserGridView.GetRow(UserGridView.GetSelectedRows()(0))
            If Not entity.isSuspend Then
                PelvaVel.MyMsg.MyMsgBox(My.Resources.eShop_UserIsActiveAlreadyMsg, MsgBoxStyle.Information, "", Nothing, "")
                Exit Sub
            End If
            wi = Loading.Show(Me)
            Dim userService As New eShopUserService()
            userService.user = entity
            Dim result As Boolean = Await userService.ModifySuspend(False, "")
            If result Then
                PelvaVel.MyMsg.MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
            Else
                PelvaVel.MyMsg.MyErrorMsgBox(My.Resources.FailedAction, Nothing, "")
            End If
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        Finally
            Loading.Close(wi)
            GetData()
        End Try
    End Sub
End Class
