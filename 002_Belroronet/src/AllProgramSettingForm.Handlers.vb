' Windows form handlers that write the program settings back and copy one user's settings and
' layouts to other users. The Save button writes every editor's value as a named setting through
' SqlSaveSetting, each with its own scope, and closes the form only if every write succeeds. The
' three copy handlers all take the source user from UsersFromCmb and the targets from the rows
' selected in ListBoxControl1. The load handler binds controls and fills the lists. The bank and
' check-in layout lists share the CheckInLays map, which links each bank to a layout.
Imports CommonTools
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports PelvaVel.MySetting
Imports PelvaVel.MyMsg

Partial Public Class AllProgramSettingForm
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub SaveBtn_Click(sender As Object, e As EventArgs) Handles SaveBtn.Click
        Try
            ' SaveBoxes runs first and for every user, before the admin check, so its values are
            ' stored even when the admin-only keys are skipped.
            SaveBoxes()
            ' Only members of the admin group write the keys in this block, including the cash
            ' accounts and the old database name. Other users still save everything below it.
            If AppVar.CurrentUser.UserGroupId = UserLoginManager.AdminGroupID Then
                SaveUserCash()
                SaveOldDBName()

                SqlSaveSetting("Program.Tajmiee", TajmieeBox.EditValue, SettingType.Combine)
                SqlSaveSetting("Program.Avarez", AvarezBOX.EditValue, SettingType.Combine)
                SqlSaveSetting("Program.Maliat", MaliatBOX.EditValue, SettingType.Combine)
                SqlSaveSetting("Program.ProgramTitle", ProgramTitleBox.EditValue, SettingType.Combine)
                SqlSaveSetting("Program.KharjCheckAddDay", KharjCheckAddDayBOX.EditValue, SettingType.Combine)
                ' Called after the admin keys above are written, so the common settings are saved
                ' once those values are in place.
                ProgramSetting.SaveCommonSetting()
            End If

            ' save it in user level

            Dim Numbers As String = CurBox.EditValue & ";" & PerBox.EditValue & ";" & FloatBox.EditValue
            ' The three number formats are stored as one string joined by semicolons, for example
            ' 2, 1 and 3 become "2;1;3". Anything that reads this key must split it in the same
            ' order: currency, percent, float.
            SqlSaveSetting("Style.NumberSetting", Numbers, SettingType.Combine)

            ' The bank account code is stored at User scope, while the card discount account code
            ' on the next line uses Combine scope.
            SqlSaveSetting("Program.BankAccountcode", BankAccountCode.ToString, SettingType.User)
            SqlSaveSetting("Program.CardTakhfifAccountcode", CatdTakhfifAccountCode.ToString, SettingType.Combine)

            ' The language is saved from the combo's display text, not its EditValue, and at
            ' Program scope, unlike the keys around it.
            SqlSaveSetting("Program.Language", LanguageCMB.Text, SettingType.Program)
            ' Surrounding spaces are trimmed before the currency sign and name are stored.
            SqlSaveSetting("Style.MainCurrencySign", MainCurrencySignBox.EditValue.ToString.Trim, SettingType.Combine)
            SqlSaveSetting("Style.MainCurrencyName", MainCurrencyNameBox.EditValue.ToString.Trim, SettingType.Combine)

            SqlSaveSetting("Program.CRMAutorizeCode", CRMAutorizeCodeBox.EditValue, SettingType.Combine)
            SqlSaveSetting("Program.CostFactor", InvoiceCostCrmCode.ToString, SettingType.Combine)
            SqlSaveSetting("Program.RatioCRM", RatioCRMBox.EditValue, SettingType.Combine)


            ' Each of the three currency blocks writes the same set of five keys: a sign held in a
            ' field, then name, base rate, second-part rate and the combo's sign text. The first
            ' key sits under the Program prefix and the rest under Style.
            SqlSaveSetting("Program.CurrencySign1", FirstCurrencySign, SettingType.Combine)
            SqlSaveSetting("Style.CurrencyName1", FirstCurrencyNameBox.EditValue, SettingType.Combine)
            SqlSaveSetting("Style.CurrencyBaseRate1", BaseRate1Box.EditValue, SettingType.Combine)
            SqlSaveSetting("Style.CurrencyPart2Rate1", FirstCurrencyRateBox.EditValue, SettingType.Combine)
            SqlSaveSetting("Style.CurrencySign1", FirstCurrencySignCMB.Text, SettingType.Combine)


            SqlSaveSetting("Program.WebSiteUser", WebSiteUserBOX.Text, SettingType.Combine)
            SqlSaveSetting("Program.WebSitePass", WebSitePassBOX.Text, SettingType.Combine)


            SqlSaveSetting("Program.CurrencySign2", SndCurrencySign, SettingType.Combine)
            SqlSaveSetting("Style.CurrencyName2", SndCurrencyNameBox.EditValue, SettingType.Combine)
            SqlSaveSetting("Style.CurrencyBaseRate2", BaseRate2Box.EditValue, SettingType.Combine)
            SqlSaveSetting("Style.CurrencyPart2Rate2", SndCurrencyRateBox.EditValue, SettingType.Combine)
            SqlSaveSetting("Style.CurrencySign2", SndCurrencySignCMB.Text, SettingType.Combine)


            SqlSaveSetting("Program.CurrencySign3", ThdCurrencySign, SettingType.Combine)
            SqlSaveSetting("Style.CurrencyName3", ThdCurrencyNameBox.EditValue, SettingType.Combine)
            SqlSaveSetting("Style.CurrencyBaseRate3", BaseRate3Box.EditValue, SettingType.Combine)
            SqlSaveSetting("Style.CurrencyPart2Rate3", ThdCurrencyRateBox.EditValue, SettingType.Combine)
            SqlSaveSetting("Style.CurrencySign3", ThdCurrencySignCMB.Text, SettingType.Combine)


            ' The startup schedule flags and the day counts are kept per user, while the SMS texts
            ' and times below are shared at Combine scope.
            SqlSaveSetting("Style.DocRateSelectTabStop", DocRateSelectCHK.Checked, SettingType.User)
            SqlSaveSetting("Style.CheckOutToScaduleOnStartupChk", CheckOutToScaduleOnStartupChk.Checked, SettingType.User)
            SqlSaveSetting("Style.CheckinToScaduleOnStartupChk", CheckInToScaduleOnStartupChk.Checked, SettingType.User)
            SqlSaveSetting("Style.GhestInToScaduleOnStartupChk", GhestInToScaduleOnStartupChk.Checked, SettingType.User)
            SqlSaveSetting("Style.CheckDaysToDate", CheckOutDaysToDateBox.Value, SettingType.User)
            SqlSaveSetting("Style.CheckInDaysToDateBox", CheckInDaysToDateBox.Value, SettingType.User)
            SqlSaveSetting("Style.GhestDaysToDateBox", GhestDaysToDateBox.Value, SettingType.User)


            SqlSaveSetting("Style.MandehHesabSMSTxt", MandehHesabSMSTxt.Text, SettingType.Combine)
            SqlSaveSetting("Style.WelComSMSTxt", WelComSMSTxt.Text, SettingType.Combine)
            SqlSaveSetting("Style.InvoiceSMSTxt", InvoiceSMSBox.Text, SettingType.Combine)
            SqlSaveSetting("Style.CheckinSmsTxt", CheckinSmsTxt.Text, SettingType.Combine)
            SqlSaveSetting("Style.GhestinSmsTxt", GhestSmsTxt.Text, SettingType.Combine)
            SqlSaveSetting("Style.DocSmsTxt", DocSmsTxt.Text, SettingType.Combine)
            SqlSaveSetting("Style.FreeSmsTxt", FreeSMSTXTBox.Text, SettingType.Combine)
            SqlSaveSetting("Style.BirthDaySmsTxt", BirthDaySmsTXT.Text, SettingType.Combine)
            SqlSaveSetting("Style.CheckSMSDayGap", CheckSMSDaysGapBox.Value, SettingType.Combine)
            SqlSaveSetting("Style.GhestSMSDayGap", GhestSMSDaysGapBox.Value, SettingType.Combine)
            SqlSaveSetting("Style.ScdPayTime", ScdPayTime.Time, SettingType.Combine)
            SqlSaveSetting("Style.ScdFollowTime", ScdFollowTime.Time, SettingType.Combine)
            SqlSaveSetting("Style.ScdPayMarjobeTime", ScdPayMarjobeTime.Time, SettingType.Combine)
            SqlSaveSetting("Style.ScdFollowMarjoBeTime", ScdFollowMarjoBeTime.Time, SettingType.Combine)
            SqlSaveSetting("Style.ScdPayDateCommentBOX", ScdPayDateCommentBOX.Text, SettingType.Combine)
            SqlSaveSetting("Style.ScdFollowDateCommentBOX", ScdFollowDateCommentBOX.Text, SettingType.Combine)

            ' The combo value is turned into a user through UserManagerCLS.GetUser, and that
            ' user's UID is stored as text rather than the combo value itself. The same is done
            ' for the other three receiver combos.
            SqlSaveSetting("Style.ScdSaleReceiverCmb", UserManagerCLS.GetUser(0, ScdSaleReceiverCmb.EditValue).UID.ToString, SettingType.Combine)
            SqlSaveSetting("Style.ScdSaleTitleBox", ScdSaleTitleBox.EditValue, SettingType.Combine)

            SqlSaveSetting("Style.ScdFollowSaleReceiverCmb", UserManagerCLS.GetUser(0, ScdFollowSaleReceiverCmb.EditValue).UID.ToString, SettingType.Combine)
            SqlSaveSetting("Style.ScdFollowSaleTitleBox", ScdFollowSaleTitleBox.EditValue, SettingType.Combine)


            SqlSaveSetting("Style.ScdMarjobeReceiverCmb", UserManagerCLS.GetUser(0, ScdMarjobeReceiverCmb.EditValue).UID.ToString, SettingType.Combine)
            SqlSaveSetting("Style.ScdMarjobeTitleBox", ScdMarjobeTitleBox.EditValue, SettingType.Combine)

            SqlSaveSetting("Style.ScdFollowMarjobeReceiverCmb", UserManagerCLS.GetUser(0, ScdFollowMarjobeReceiverCmb.EditValue).UID.ToString, SettingType.Combine)
            SqlSaveSetting("Style.ScdFollowMrjobeTitleBox", ScdFollowMrjobeTitleBox.EditValue, SettingType.Combine)


            SqlSaveSetting("Style.ScdPayDateMarjoBeCommentBOX", ScdPayDateMarjoBeCommentBOX.Text, SettingType.Combine)
            SqlSaveSetting("Style.ScdFollowDateMarjoBeCommentBOX", ScdFollowDateMarjoBeCommentBOX.Text, SettingType.Combine)
            ' These last steps run only when no earlier write threw. On an exception, the settings
            ' already written stay saved, the error is shown and the form stays open.
            AppVar.SetProgramTitle()
            ProgramSetting.SaveUserSetting()
            Close()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try

    End Sub

    Private Sub CopyShortcuts_Click(sender As Object, e As EventArgs) Handles CopyShortcuts.Click
        Try
            Dim FromUser As UserManagerCLS.Users = UsersFromCmb.SelectedItem.value
            ' A source whose UID equals its type's default value stops the copy before any target
            ' is touched.
            If FromUser.UID = Nothing Then Exit Sub
            For Each Index As Integer In ListBoxControl1.SelectedIndices
                Dim dest As UserManagerCLS.Users = ListBoxControl1.Items(Index).value
                ' A target that is the source user itself is skipped, so a user is never copied
                ' onto itself.
                If FromUser.UID = dest.UID Then Continue For
                ' The key ends in %, so it is a pattern and not a single key. The menu shortcuts
                ' are copied together with the side bar and tool bar entries.
                SqlCopySetting("Style.MenuShortcuts.%", FromUser.UID, dest.UID)
                SqlCopySetting("Style.UserMenuSideBar", FromUser.UID, dest.UID)
                SqlCopySetting("Style.UserMenuToolBar", FromUser.UID, dest.UID)
            Next
            ' The success message appears once, after all selected targets are processed, even if
            ' every one was skipped.
            MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try

    End Sub

    Private Sub DefaultLaysCopyBtn_Click(sender As Object, e As EventArgs) Handles DefaultLaysCopyBtn.Click
        Try
            Dim FromUser As UserManagerCLS.Users = UsersFromCmb.SelectedItem.value
            If FromUser.UID = Nothing Then Exit Sub
            For Each Index As Integer In ListBoxControl1.SelectedIndices
                Dim dest As UserManagerCLS.Users = ListBoxControl1.Items(Index).value
                If FromUser.UID = dest.UID Then Continue For
                ' Both the grid and the print default layouts are copied for each target, grid
                ' first.
                LayoutManagerForm.CopyDefaultGridLayout(FromUser.UID, dest.UID)
                PrintLayoutManagerForm.CopyDefaultPrintLayout(FromUser.UID, dest.UID)
            Next
            MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try

    End Sub

    Private Sub CopyFormLayoutBTN_Click(sender As Object, e As EventArgs) Handles CopyFormLayoutBTN.Click
        Try
            Dim FromUser As UserManagerCLS.Users = UsersFromCmb.SelectedItem.value
            If FromUser.UID = Nothing Then Exit Sub
            For Each Index As Integer In ListBoxControl1.SelectedIndices
                Dim dest As UserManagerCLS.Users = ListBoxControl1.Items(Index).value
                If FromUser.UID = dest.UID Then Continue For
                FormLayout.CopyFormLayoutFromUserToOtherUser(FromUser.UID, dest.UID)
            Next
            MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try

    End Sub

    Private Sub AllProgramSettingForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PublicTools.SetFormBounds(Me, MyBase.Name)
        ' The grid's Enabled property is bound to the check box's Checked state, so the cash
        ' account grid can only be edited while the option is ticked.
        UserCashAccGridControl.DataBindings.Add("enabled", UserCashChk, "checked")
        ' The stored currency signs are put into the rate labels before the user, database and
        ' price lists are filled.
        CurrencySign()

        FillUserCmb()
        SetDBNameList()
        SetGheimatCMB()
    End Sub

    Sub CurrencySign()
        ' When a sign has not been stored, the empty-string default leaves its label blank.
        Rate1LBL2.Text = SqlGetSetting("Style.CurrencySign1", "", SettingType.Combine, Nothing)
        Rate2LBL2.Text = SqlGetSetting("Style.CurrencySign2", "", SettingType.Combine, Nothing)
        Rate3LBL2.Text = SqlGetSetting("Style.CurrencySign3", "", SettingType.Combine, Nothing)
    End Sub

    Private Sub AllUserSettingCopyBtn_Click(sender As Object, e As EventArgs) Handles AllUserSettingCopyBtn.Click
        Try
            Dim FromUser As UserManagerCLS.Users = UsersFromCmb.SelectedItem.value
            If FromUser.UID = Nothing Then Exit Sub
            For Each Index As Integer In ListBoxControl1.SelectedIndices
                Dim dest As UserManagerCLS.Users = ListBoxControl1.Items(Index).value
                If FromUser.UID = dest.UID Then Continue For
                ' The Style.% pattern copies every Style setting of the source user to each
                ' target, which takes in the narrower shortcut and toolbar copy above.
                SqlCopySetting("Style.%", FromUser.UID, dest.UID)
            Next
            MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub GozarAzSaghfChk_CheckedChanged(sender As Object, e As EventArgs) Handles GozarAzSaghfChk.CheckedChanged
        ' The credit options panel is usable only while the over-limit check box is ticked.
        AshkhasCreditOptPNL.Enabled = GozarAzSaghfChk.Checked
    End Sub
    Private Sub UpdateRateLBLs()
        Try
            ' Each rate reads as "main currency name = foreign sign". A main name of "ABC " gives
            ' "ABC=" on all three left labels.
            Rate1LBL1.Text = $"{MainCurrencyNameBox.Text.Trim}="
            Rate2LBL1.Text = Rate1LBL1.Text
            Rate3LBL1.Text = Rate1LBL1.Text
            Rate1LBL2.Text = FirstCurrencySignCMB.Text
            Rate2LBL2.Text = SndCurrencySignCMB.Text
            Rate3LBL2.Text = ThdCurrencySignCMB.Text
        Catch ex As Exception
        End Try
    End Sub

    Private Sub MainCurrencySignBox_EditValueChanged(sender As Object, e As EventArgs) Handles MainCurrencySignBox.EditValueChanged
        ' Only edits to the sign box trigger a refresh, yet the refresh reads the name box and the
        ' three sign combos.
        UpdateRateLBLs()
    End Sub

    Private Sub BanksList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles BanksList.SelectedIndexChanged
        Try
            Dim BankValue = BanksList.SelectedValue
            ' The layout linked to the chosen bank is looked up in CheckInLays. If the lookup
            ' throws, the catch selects the first layout, when there is one.
            Dim V = CheckInLays(BankValue)
            CheckInLayoutList.SelectedValue = V
        Catch ex As Exception
            If CheckInLayoutList.Items.Count > 0 Then CheckInLayoutList.SelectedIndex = 0
        End Try

    End Sub
    Private Sub CheckInLayoutList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CheckInLayoutList.SelectedIndexChanged
        Try
            ' With no bank selected there is no key to store under, so the layout choice is not
            ' recorded.
            If BanksList.SelectedIndex < 0 Then Exit Sub
            ' The chosen layout is written under the current bank's key. If that write throws, the
            ' catch adds a new entry for the bank instead.
            CheckInLays(BanksList.SelectedValue) = CheckInLayoutList.SelectedValue
        Catch ex As Exception
            CheckInLays.Add(BanksList.SelectedValue, CheckInLayoutList.SelectedValue)
        End Try
    End Sub

End Class
